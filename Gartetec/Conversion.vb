''' <summary>
''' Converts a quantity between two units of the same kind (length, surface, volume, weight). Each
''' function gives 0 when either unit is not of its kind, so that callers can try the kinds one
''' after the other and keep the first nonzero result.
''' </summary>
Public Module Conversion

    ''' <summary>
    ''' How many feet (square feet, cubic feet, pounds) one unit of each kind is worth.
    ''' </summary>
    Private ReadOnly facteursLong As New Dictionary(Of String, Double) From {
        {"P.L.", 1.0}, {"Po.", 1.0 / 12}, {"M.", 1 / 0.3048}}
    Private ReadOnly facteursSurf As New Dictionary(Of String, Double) From {
        {"P.C.", 1.0}, {"Po. C.", 1.0 / 144}, {"Verg. ca.", 9.0}, {"M. ca.", 1 / 0.09290304}}
    Private ReadOnly facteursVol As New Dictionary(Of String, Double) From {
        {"P. cu.", 1.0}, {"Po. cu.", 1.0 / 1728}, {"Verg. cu.", 27.0}, {"M. cu.", 1 / 0.028316846592}}
    Private ReadOnly facteursPoids As New Dictionary(Of String, Double) From {
        {"lbs", 1.0}, {"Ton. métr.", 1 / 0.00045359237}}

    Public Function convertitLong(ByVal valeur As Double, ByVal unitesDe As String, ByVal unitesVers As String) As Double
        Return convertit(facteursLong, valeur, unitesDe, unitesVers)
    End Function

    Public Function convertitSurf(ByVal valeur As Double, ByVal unitesDe As String, ByVal unitesVers As String) As Double
        Return convertit(facteursSurf, valeur, unitesDe, unitesVers)
    End Function

    Public Function convertitVol(ByVal valeur As Double, ByVal unitesDe As String, ByVal unitesVers As String) As Double
        Return convertit(facteursVol, valeur, unitesDe, unitesVers)
    End Function

    Public Function convertitPoids(ByVal valeur As Double, ByVal unitesDe As String, ByVal unitesVers As String) As Double
        Return convertit(facteursPoids, valeur, unitesDe, unitesVers)
    End Function

    Private Function convertit(ByVal facteurs As Dictionary(Of String, Double), ByVal valeur As Double, ByVal unitesDe As String, ByVal unitesVers As String) As Double
        If unitesDe Is Nothing OrElse unitesVers Is Nothing OrElse Not facteurs.ContainsKey(unitesDe) OrElse Not facteurs.ContainsKey(unitesVers) Then
            Return 0
        End If
        Return valeur * facteurs(unitesDe) / facteurs(unitesVers)
    End Function

End Module
