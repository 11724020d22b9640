''' <summary>
''' A plain holder of five Double fields, with no behaviour.
''' </summary>
Public Class longLargHaut

    Public longueur As Double
    Public largeur As Double
    Public hauteur As Double
    Public mursInt As Double

    Public decalage As Double


End Class
