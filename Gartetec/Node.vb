' Cout holds a cost split into three Double components, Mat, MD and Div. It exposes their sum as
' Total and supports component-wise arithmetic and equality at two-decimal precision. Node is a
' plain data record holding identifiers, two Cout values, surface and adjustment figures, lists
' and a dirty flag, with no behaviour of its own.
Imports Infragistics.Win.UltraWinTree
Imports Gartetec.EditorFunctions
Imports Gartetec.DatabaseFunctions
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Public Class Cout
    Public Mat As Double = 0
    Public MD As Double = 0
    Public Div As Double = 0
    Public ReadOnly Property Total() As Double
        Get
            Return Mat + MD + Div
        End Get
    End Property
    ''' <summary>
    ''' Copies the three Double values into a new instance, so later changes to the copy leave the
    ''' original untouched.
    ''' </summary>
    Public Function Clone() As Cout
        Clone = New Cout
        Clone.Mat = Me.Mat
        Clone.MD = Me.MD
        Clone.Div = Me.Div
    End Function
    ''' <summary>
    ''' Each operator builds a new Cout and never changes its operands, for example (5,2,1) minus
    ''' (3,2,0) gives (2,0,1).
    ''' </summary>
    Public Shared Operator -(ByVal a As Cout, ByVal b As Cout) As Cout
        Return New Cout() With {.Mat = a.Mat - b.Mat, .MD = a.MD - b.MD, .Div = a.Div - b.Div}
    End Operator
    Public Shared Operator +(ByVal a As Cout, ByVal b As Cout) As Cout
        Return New Cout() With {.Mat = b.Mat + a.Mat, .MD = b.MD + a.MD, .Div = b.Div + a.Div}
    End Operator
    ''' <summary>
    ''' Each component is rounded to two decimals before comparing, so Mat values 1.004 and 1.001
    ''' both become 1.00 and count as equal.
    ''' </summary>
    Public Shared Operator =(ByVal a As Cout, ByVal b As Cout) As Boolean
        Return Math.Round(a.Mat, 2) = Math.Round(b.Mat, 2) AndAlso Math.Round(a.MD, 2) = Math.Round(b.MD, 2) AndAlso Math.Round(a.Div, 2) = Math.Round(b.Div, 2)
    End Operator
    ''' <summary>
    ''' Uses the same rounding as the equality operator, so it is always the exact opposite of it.
    ''' </summary>
    Public Shared Operator <>(ByVal a As Cout, ByVal b As Cout) As Boolean
        Return Math.Round(a.Mat, 2) <> Math.Round(b.Mat, 2) OrElse Math.Round(a.MD, 2) <> Math.Round(b.MD, 2) OrElse Math.Round(a.Div, 2) <> Math.Round(b.Div, 2)
    End Operator

End Class

Public Class Node
    Public NoPiece As String
    Public NoParent As String
    Public Nom As String
    Public Type As String
    ''' <summary>
    ''' Both cost fields start as all-zero Cout instances, so Total reads 0 until values are set.
    ''' </summary>
    Public CoutNoeud As New Cout
    Public CoutEnfants As New Cout
    Public Couleur As String
    Public ScreenShotForme As Bitmap
    Public ScreenShotFormeBW As Bitmap
    Public ModeGraphique As Boolean
    Public HauteurGraphique As Double
    Public MursIntGraphique As Double
    Public MursIsol As Double
    Public MursInsono As Double

    Public Dimensions As ArrayList
    Public Activites As ArrayList
    Public Variables As ArrayList


    Public Volume As Double
    Public AjustementMurs As Double
    Public AjustementPerimetre As Double
    Public AjustementPlancher As Double
    Public AjustementPlafond As Double
    Public Perimetre As Double
    Public SurfaceMurs As Double
    Public SurfacePlafond As Double
    Public SurfacePlancher As Double

    Public aPhotos As Boolean
    Public aNotes As Boolean

    Public listeMurs As ArrayList


    Public dirty As Boolean
End Class
