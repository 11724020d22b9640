Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

''' <summary>
''' One wall of a room's plan, from debut to fin (feet). The lengths, the angle and the line
''' coefficients are kept up to date by calculeAngle; the wall's box (listePoints, in the wall's own
''' frame where it runs along X from 0 to longueur) and worldMatrix by calculeMatrices.
''' </summary>
Public Class Mur
    ''' <summary>
    ''' Thickness of the drawn wall, in feet. A click within it selects the wall.
    ''' </summary>
    Private Const EPAISSEUR As Double = 0.5

    Public debut As Vector2double
    Public fin As Vector2double
    Public nom As String
    Public murExterieur As Boolean
    Public supprime As Boolean
    Public murInsono As Boolean
    Public murIntNC As Boolean
    Public selectionne As Boolean
    Public enConstruction As Boolean
    Public locked As Boolean
    Public textScale As Single

    ''' <summary>
    ''' Angle of the wall in radians, from 0 to 2π, counter-clockwise from the X axis.
    ''' </summary>
    Public angle As Double
    Public longueur As Double
    ''' <summary>
    ''' The length in decimal feet (converted to metres by the callers), and split in whole feet
    ''' (longueurPi) and inches (longueurPo).
    ''' </summary>
    Public longueurM As Double
    Public longueurPi As Double
    Public longueurPo As Double

    ''' <summary>
    ''' The wall's line as coeffA * x + coeffB * y + coeffC = 0, with (coeffA, coeffB) the normal
    ''' at angle - π/2, so that the expression over the norm is the signed distance of a point
    ''' along that normal.
    ''' </summary>
    Public coeffA As Double
    Public coeffB As Double
    Public coeffC As Double

    Public worldMatrix As Matrix
    Public listePoints(3) As CustomVertex.PositionColored

    Private device As Device
    Private vertexBuffer As VertexBuffer

    Public Sub New(ByVal debut As Vector2double, ByVal fin As Vector2double, ByVal nom As String, ByVal murExterieur As Boolean, ByVal supprime As Boolean, ByVal murInsono As Boolean, ByVal murIntNC As Boolean, ByVal device As Device, ByVal textScale As Single)
        Me.debut = debut
        Me.fin = fin
        Me.nom = nom
        Me.murExterieur = murExterieur
        Me.supprime = supprime
        Me.murInsono = murInsono
        Me.murIntNC = murIntNC
        Me.textScale = textScale
        calculeAngle()
        calculeMatrices()
        If device IsNot Nothing Then
            createPointers(device)
        End If
    End Sub

    Public Sub calculeAngle()
        Dim dx As Double = fin.x - debut.x
        Dim dy As Double = fin.y - debut.y
        longueur = Math.Sqrt(dx * dx + dy * dy)
        longueurM = longueur
        longueurPi = Math.Floor(longueur)
        longueurPo = (longueur - longueurPi) * 12
        angle = Math.Atan2(dy, dx)
        If angle < 0 Then angle += 2 * Math.PI
        coeffA = dy
        coeffB = -dx
        coeffC = dx * debut.y - dy * debut.x
    End Sub

    ''' <summary>
    ''' Rebuilds the wall's box and the matrix that takes it from its own frame to the plan: a
    ''' rotation by angle, then a move to debut.
    ''' </summary>
    Public Sub calculeMatrices()
        calculeAngle()
        Dim couleur As Integer = couleurMur(False)
        listePoints(0) = New CustomVertex.PositionColored(0, CSng(-EPAISSEUR / 2), 0, couleur)
        listePoints(1) = New CustomVertex.PositionColored(CSng(longueur), CSng(-EPAISSEUR / 2), 0, couleur)
        listePoints(2) = New CustomVertex.PositionColored(0, CSng(EPAISSEUR / 2), 0, couleur)
        listePoints(3) = New CustomVertex.PositionColored(CSng(longueur), CSng(EPAISSEUR / 2), 0, couleur)
        worldMatrix = Matrix.Multiply(Matrix.RotationZ(CSng(angle)), Matrix.Translation(CSng(debut.x), CSng(debut.y), 0))
        If vertexBuffer IsNot Nothing Then
            vertexBuffer.SetData(listePoints, 0, LockFlags.None)
        End If
    End Sub

    Public Sub modifiePointFin(ByVal point As Vector2double)
        fin = New Vector2double(point.x, point.y)
        calculeMatrices()
    End Sub

    Public Sub modifiePointDebut(ByVal point As Vector2double)
        debut = New Vector2double(point.x, point.y)
        calculeMatrices()
    End Sub

    ''' <summary>
    ''' Brings a wall being drawn onto the nearest multiple of 45° when it is within 5° of it,
    ''' keeping its length.
    ''' </summary>
    Public Sub snap()
        Dim pas As Double = Math.PI / 4
        Dim angleProche As Double = Math.Round(angle / pas) * pas
        If Math.Abs(angle - angleProche) < 5 * Math.PI / 180 Then
            modifiePointFin(New Vector2double(debut.x + longueur * Math.Round(Math.Cos(angleProche), 10), debut.y + longueur * Math.Round(Math.Sin(angleProche), 10)))
        End If
    End Sub

    Public Sub createPointers(ByVal device As Device)
        cleanPointers()
        Me.device = device
        vertexBuffer = New VertexBuffer(GetType(CustomVertex.PositionColored), 4, device, Usage.WriteOnly, CustomVertex.PositionColored.Format, Pool.Managed)
        vertexBuffer.SetData(listePoints, 0, LockFlags.None)
    End Sub

    Public Sub cleanPointers()
        If vertexBuffer IsNot Nothing Then
            vertexBuffer.Dispose()
            vertexBuffer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Draws the wall's box on the device given to createPointers, in black for a black-and-white
    ''' picture, else in the colour of its kind.
    ''' </summary>
    Public Sub drawMur(ByVal noirEtBlanc As Boolean)
        If device Is Nothing Or vertexBuffer Is Nothing Then Exit Sub
        Dim couleur As Integer = couleurMur(noirEtBlanc)
        For i As Integer = 0 To 3
            listePoints(i).Color = couleur
        Next
        vertexBuffer.SetData(listePoints, 0, LockFlags.None)
        device.Transform.World = worldMatrix
        device.VertexFormat = CustomVertex.PositionColored.Format
        device.SetStreamSource(0, vertexBuffer, 0)
        device.DrawPrimitives(PrimitiveType.TriangleStrip, 0, 2)
    End Sub

    Private Function couleurMur(ByVal noirEtBlanc As Boolean) As Integer
        If noirEtBlanc Then Return Color.Black.ToArgb
        If selectionne Then Return Color.Red.ToArgb
        If enConstruction Then Return Color.Gray.ToArgb
        If murExterieur Then Return Color.Blue.ToArgb
        If murInsono Then Return Color.Green.ToArgb
        If murIntNC Then Return Color.Orange.ToArgb
        Return Color.Black.ToArgb
    End Function
End Class
