''' <summary>
''' Draws a white, black-outlined circle with a bold number centred in it, in two forms. One is a
''' standalone WinForms control that paints its Tag (or "23" when Tag is Nothing) and clips itself
''' to the circle. The other is an Infragistics embeddable editor whose UI element paints the grid
''' row's 1-based index inside a circle sized to the cell. The control exposes the editor through
''' IProvidesEmbeddableEditor. The editor renders strings without editing, and it creates one
''' ChiffreEtRondUI per cell, which captures that cell's row when it is built. A small tooltip item
''' returns fixed text.
''' </summary>
Public Class ChiffreEtRondCtl
    Inherits Control
    Implements Infragistics.Win.IProvidesEmbeddableEditor

    ''' <summary>
    ''' A 19x19 circle at (2,2) inside the 23x23 default size leaves a 2 px margin on every side for
    ''' the 1.7 px pen.
    ''' </summary>
    Private myrectangleEllipse As New Rectangle(2, 2, 19, 19)
    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            ' 4 * 5 + 3 = 23, so the control is square, matching the height of 23.
            Return New Size(4 * 5 + 3, 23)
        End Get
    End Property

    ReadOnly Property Editor() As Infragistics.Win.EmbeddableEditorBase Implements Infragistics.Win.IProvidesEmbeddableEditor.Editor
        Get
            ' A new editor is created on every read of this property.
            Return New ChiffreEtRond
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' dessine le rond

        Dim pen As New Pen(Color.Black)
        Dim format As New StringFormat
        Dim police As New Font("Arial", 8, FontStyle.Bold)

        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        pen.Width = 1.7

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.FillEllipse(Brushes.White, myrectangleEllipse)
        e.Graphics.DrawEllipse(pen, myrectangleEllipse)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.None
        ' The text rectangle is 2.1 px wider than the circle, which moves the centred number about
        ' 1 px to the right.
        If Tag Is Nothing Then
            e.Graphics.DrawString("23", police _
                        , Brushes.Black, New RectangleF(myrectangleEllipse.X, myrectangleEllipse.Y, myrectangleEllipse.Width + 2.1, myrectangleEllipse.Height) _
                        , format)
        Else
            e.Graphics.DrawString(Convert.ToString(Tag), police _
                        , Brushes.Black, New RectangleF(myrectangleEllipse.X, myrectangleEllipse.Y, myrectangleEllipse.Width + 2.1, myrectangleEllipse.Height) _
                        , format)
        End If

        Dim path As New Drawing2D.GraphicsPath

        ' The clipping region is 1 px larger than the circle on each side so the outline is not
        ' cut off. Everything outside the circle stops being part of the control. The region is
        ' rebuilt on every paint.
        path.AddEllipse(myrectangleEllipse.X - 1, myrectangleEllipse.Y - 1, myrectangleEllipse.Width + 2, myrectangleEllipse.Height + 2)

        Me.Region = New Region(path)

        path.Dispose()
        police.Dispose()
        format.Dispose()
        pen.Dispose()

    End Sub

    ''' <summary>
    ''' Skipping the background leaves only the circle visible, together with the region set in
    ''' OnPaint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' on ne fait rien
    End Sub

End Class

Public Class ChiffreEtRond
    Inherits Infragistics.Win.EmbeddableEditorBase

    ''' <summary>
    ''' Together with CanFocus, Focus and IsInputKey all returning False, this makes the editor
    ''' display-only.
    ''' </summary>
    Public Overrides Function CanEditType(ByVal type As System.Type) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property CanFocus() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Only String values are rendered; every other type reports False.
    ''' </summary>
    Public Overrides Function CanRenderType(ByVal type As System.Type) As Boolean

        ' always return True to render strings using 
        ' this editor

        If type Is GetType(System.String) Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Overrides Function Clone(ByVal defaultOwner As Infragistics.Win.EmbeddableEditorOwnerBase) As Infragistics.Win.EmbeddableEditorBase
        'Renvoi nothing pour le moment 
        MessageBox.Show("fonction clone non implémentée", "Erreur")
        Return Nothing
    End Function

    Public Overrides ReadOnly Property CurrentEditText() As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides Function Focus() As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property Focused() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function GetEmbeddableElement(ByVal parentElement As Infragistics.Win.UIElement, ByVal owner As Infragistics.Win.EmbeddableEditorOwnerBase, ByVal ownerContext As Object, ByVal includeEditElements As Boolean, ByVal reserveSpaceForEditElements As Boolean, ByVal drawOuterBorders As Boolean, ByVal isToolTip As Boolean, ByVal previousElement As Infragistics.Win.EmbeddableUIElementBase) As Infragistics.Win.EmbeddableUIElementBase
        ' ownerContext is passed on, and ChiffreEtRondUI casts it to a grid cell element.
        Return New ChiffreEtRondUI(Me, parentElement, owner, ownerContext, includeEditElements, reserveSpaceForEditElements, drawOuterBorders, isToolTip, previousElement)
    End Function

    Public Overrides Function GetEmbeddableElementType() As System.Type
        Return GetType(ChiffreEtRondUI)
    End Function

    Public Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Return False
    End Function

    Protected Overrides Sub OnDispose()
        ' nothing to do in this baseclass
    End Sub

    Protected Overrides Function GetSize(ByRef sizeInfo As Infragistics.Win.EmbeddableEditorBase.EditorSizeInfo) As System.Drawing.Size
        ' Reports the same 23x23 size as the standalone control.
        Return New Size(4 * 5 + 3, 23)

    End Function
End Class

'Ceci est le user interface du chiffre rond:
Public Class ChiffreEtRondUI
    Inherits Infragistics.Win.EmbeddableUIElementBase
    ''' <summary>
    ''' The row whose index is drawn, fixed when the element is constructed.
    ''' </summary>
    Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow

    Public Sub New(ByVal editor As ChiffreEtRond, ByVal parentElement As Infragistics.Win.UIElement,
      ByVal owner As Infragistics.Win.EmbeddableEditorOwnerBase, ByVal ownerContext As Object,
      ByVal includeEditElements As Boolean, ByVal reserveSpaceForEditElements As Boolean,
      ByVal drawOuterBorders As Boolean, ByVal isToolTip As Boolean,
      ByVal previousElement As Infragistics.Win.EmbeddableUIElementBase)
        MyBase.New(parentElement, owner, CType(editor, Infragistics.Win.EmbeddableEditorBase),
          ownerContext, includeEditElements, reserveSpaceForEditElements,
          drawOuterBorders, isToolTip)
        ' ownerContext must be an UltraWinGrid CellUIElement; any other object makes CType throw
        ' InvalidCastException.
        row = CType(CType(ownerContext, Infragistics.Win.UltraWinGrid.CellUIElement), Infragistics.Win.UltraWinGrid.CellUIElementBase).cell.Row

    End Sub

    Protected Overrides Sub OnDispose()
        MyBase.Dispose()
    End Sub


    'Méthode pour dessiner le fond 
    Protected Overrides Sub DrawBackColor(ByRef drawParams As Infragistics.Win.UIElementDrawParams)
        ' Fills the parent element's rectangle, not just this element's, so the whole cell gets
        ' the back color.
        drawParams.DrawBackColor(Me.parentElement.Rect)
    End Sub
    'Méthode pour dessiner les bordures 
    Protected Overrides Sub DrawBorders(ByRef drawParams As Infragistics.Win.UIElementDrawParams)
    End Sub

    'Méthode pour dessiner le devant
    Protected Overrides Sub DrawForeground(ByRef drawParams As Infragistics.Win.UIElementDrawParams)
        ' dessine le rond

        Dim pen As New Pen(Color.Black)
        Dim format As New StringFormat
        Dim police As New Font("Arial", 8, FontStyle.Bold)
        Dim myrectangleEllipse As Rectangle
        ' Diameter is cell height minus 5, top edge 2 px below the cell top, and X = (Left + Right
        ' − (Height − 1)) / 2. For example, a cell with X = 100, Right = 160 and Height = 20 gives
        ' (100 + 160 − 19) / 2 = 120.5. CInt rounds that to 120, giving a 15 px circle at Y + 2.
        myrectangleEllipse = New Rectangle(CInt((CType(Me.OwnerContext,
        Infragistics.Win.UltraWinGrid.CellUIElement).Rect.X + CType(Me.OwnerContext,
        Infragistics.Win.UltraWinGrid.CellUIElement).Rect.Right - (CType(Me.OwnerContext,
        Infragistics.Win.UltraWinGrid.CellUIElement).Rect.Height - 1)) / 2),
        CType(Me.OwnerContext, Infragistics.Win.UltraWinGrid.CellUIElement).Rect.Y +
        2, CType(Me.OwnerContext, Infragistics.Win.UltraWinGrid.CellUIElement).Rect.Height -
        5, CType(Me.OwnerContext, Infragistics.Win.UltraWinGrid.CellUIElement).Rect.Height -
        5)


        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        pen.Width = 1.7

        drawParams.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        drawParams.Graphics.FillEllipse(Brushes.White, myrectangleEllipse)
        drawParams.Graphics.DrawEllipse(pen, myrectangleEllipse)
        drawParams.Graphics.SmoothingMode = Drawing2D.SmoothingMode.None

        ' Row.Index is zero-based, so the first row shows 1.
        drawParams.Graphics.DrawString(CStr(row.Index + 1), police _
                    , Brushes.Black, New RectangleF(myrectangleEllipse.X, myrectangleEllipse.Y, myrectangleEllipse.Width + 2.1, myrectangleEllipse.Height) _
                    , format)

        police.Dispose()
        format.Dispose()
        pen.Dispose()
    End Sub
End Class

''' <summary>
''' Keeps the text given at construction. Each GetToolTipInfo call returns a new ToolTipInfo at the
''' mouse position carrying that text, and it ignores the element and default-info arguments.
''' </summary>
Public Class myToolTipItem : Implements Infragistics.Win.IToolTipItem

    Private tttext As String
    Public Sub New(ByVal tooltiptext As String)
        tttext = tooltiptext
    End Sub
    Public Function GetToolTipInfo(ByVal mousePosition As System.Drawing.Point, ByVal element As Infragistics.Win.UIElement, ByVal previousToolTipElement As Infragistics.Win.UIElement, ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo Implements Infragistics.Win.IToolTipItem.GetToolTipInfo
        Dim nttinfo = New Infragistics.Win.ToolTipInfo(mousePosition) With {.ToolTipText = tttext}
        Return nttinfo

    End Function

End Class
