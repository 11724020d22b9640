''' <summary>
''' A point (or a displacement) of a room's plan, in feet. A class, so a wall's ends can be moved
''' in place (mur.debut.x += ...) and copies are made with New where edits must not reach them.
''' </summary>
Public Class Vector2double
    Public x As Double
    Public y As Double

    Public Sub New(ByVal x As Double, ByVal y As Double)
        Me.x = x
        Me.y = y
    End Sub
End Class
