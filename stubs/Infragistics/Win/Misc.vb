' Stand-in for the outside control library's Misc namespace (declared below; not to be had here): label, buttons,
' group boxes (the expandable one collapses to its header) and the layout managers, on the WinForms controls.
Imports System.ComponentModel
Imports Infragistics.Win.Layout

Namespace Infragistics.Win.Misc

    Public Enum GroupBoxBorderStyle
        [Default]
        InsetSoft
        Office2003
        RaisedInner
        RectangleRounded
        RectangularSolid
        RoundedRaisedBorders
        RoundedSolid
        RoundedSquare
        ShadowOnly
    End Enum

    Public Enum GroupBoxViewStyle
        [Default]
        Office2003
        Office2007
        VisualStudio2005
    End Enum

    Public Enum GroupBoxHeaderPosition
        [Default]
        TopLeft
        BottomInsideBorder
        LeftInsideBorder
        LeftOnBorder
    End Enum

    Public Enum GroupBoxExpansionIndicator
        [Default]
        Near
        Far
    End Enum

    Public Enum SplitButtonDisplayStyle
        [Default]
        WithoutDropDownButton
    End Enum

    ''' <summary>A label whose appearance gives its colours, font, text alignment and image.</summary>
    Partial Public Class UltraLabel
        Inherits Label

        Private ReadOnly _appearance As New AppearanceLink(AddressOf ApplyAppearance)

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Private Sub ApplyAppearance()
            Dim app = _appearance.Value
            _appearance.ApplyTo(Me)
            TextAlign = app.TextAlign(TextAlign)
            _appearance.ApplyImage(ImageList, Image)
        End Sub

        ''' <summary>The appearance's colours, where it sets them, win over the control's: the label draws with its appearance.</summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(_appearance IsNot Nothing AndAlso _appearance.HasValue AndAlso Not Appearance.BackColor.IsEmpty, Appearance.BackColor, MyBase.BackColor)
            End Get
            Set(value As Color)
                MyBase.BackColor = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return If(_appearance IsNot Nothing AndAlso _appearance.HasValue AndAlso Not Appearance.ForeColor.IsEmpty, Appearance.ForeColor, MyBase.ForeColor)
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
            End Set
        End Property

        ''' <summary>The back colour (the designer sets it under this name).</summary>
        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property WrapText As Boolean = True
    End Class

    ''' <summary>
    ''' A button whose appearance gives its colours, font and image (an index into its ImageList). With AcceptsFocus
    ''' False a click does not take the focus.
    ''' </summary>
    Partial Public Class UltraButton
        Inherits Button

        Private ReadOnly _appearance As New AppearanceLink(AddressOf ApplyAppearance)
        Private _acceptsFocus As Boolean = True

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Private Sub ApplyAppearance()
            Dim app = _appearance.Value
            _appearance.ApplyTo(Me)
            TextAlign = app.TextAlign(TextAlign)
            _appearance.ApplyImage(ImageList, Image)
            If Image IsNot Nothing AndAlso Text <> "" Then TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        ''' <summary>The image list that Appearance.Image indexes.</summary>
        Public Shadows Property ImageList As ImageList
            Get
                Return MyBase.ImageList
            End Get
            Set(value As ImageList)
                MyBase.ImageList = value
                If _appearance.HasValue Then ApplyAppearance()
            End Set
        End Property

        Public Property AcceptsFocus As Boolean
            Get
                Return _acceptsFocus
            End Get
            Set(value As Boolean)
                _acceptsFocus = value
                SetStyle(ControlStyles.Selectable, value)
            End Set
        End Property

        ''' <summary>
        ''' Clicks the button; a button that takes no focus (AcceptsFocus False) is clicked too.
        ''' </summary>
        Public Shadows Sub PerformClick()
            If Enabled AndAlso Visible Then OnClick(EventArgs.Empty)
        End Sub

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property HotTrackAppearance As AppearanceBase
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property UseFlatMode As DefaultableBoolean
        Public Property WrapText As Boolean = True
        Public Property ShowFocusRect As Boolean = True
        Public Property ShowOutline As Boolean = True
        Public Property ImageSize As Size
        Public Property ShapeImage As Image

        ''' <summary>The space around the image and text (a Size here).</summary>
        Public Shadows Property Padding As Size
    End Class

    ''' <summary>A button that opens the popup menu keyed PopupItemKey of its PopupItemProvider (a toolbars manager) when clicked.</summary>
    Partial Public Class UltraDropDownButton
        Inherits UltraButton

        Public Property PopupItemKey As String
        Public Property PopupItemProvider As Object
        Public Property Style As SplitButtonDisplayStyle

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If PopupItemProvider IsNot Nothing AndAlso Not String.IsNullOrEmpty(PopupItemKey) Then PopupItemProvider.ShowPopup(PopupItemKey)
        End Sub
    End Class

    ''' <summary>A group box whose appearance gives its colours and font.</summary>
    Partial Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private ReadOnly _appearance As New AppearanceLink(Sub() _appearance.ApplyTo(Me))

        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Public Property BackColorInternal As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property HeaderAppearance As AppearanceBase
        Public Property ContentAreaAppearance As AppearanceBase
        Public Property BorderStyle As GroupBoxBorderStyle
        Public Property ViewStyle As GroupBoxViewStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The panel that holds an expandable group box's content; hidden while the box is collapsed.</summary>
    Partial Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class

    ''' <summary>
    ''' A group box that collapses to its header (a click on the header toggles). ExpandedSize is its size when
    ''' expanded: it follows the Size while expanded (the width also while collapsed) and is given back on expanding. ExpandedStateChanging may
    ''' cancel the change; ExpandedStateChanged follows it.
    ''' </summary>
    Partial Public Class UltraExpandableGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private _expanded As Boolean = True
        Private _expandedSize As Size
        Private _initializing As Boolean

        Public Event ExpandedStateChanging As CancelEventHandler
        Public Event ExpandedStateChanged As EventHandler

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                If value = _expanded Then Return
                If _initializing Then
                    _expanded = value
                    Return
                End If
                Dim e As New CancelEventArgs
                RaiseEvent ExpandedStateChanging(Me, e)
                If e.Cancel Then Return
                _expanded = value
                Size = If(value, _expandedSize, New Size(Width, HeaderHeight))
                ShowPanels()
                RaiseEvent ExpandedStateChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ExpandedSize As Size
            Get
                Return _expandedSize
            End Get
            Set(value As Size)
                _expandedSize = value
                If _expanded AndAlso Not _initializing Then Size = value
            End Set
        End Property

        ''' <summary>The height of the box when collapsed.</summary>
        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 9
            End Get
        End Property

        ''' <summary>The content area, where the panel lies: below the header, inside the border.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(2, HeaderHeight - 2, Math.Max(Width - 4, 0), Math.Max(Height - HeaderHeight, 0))
            End Get
        End Property

        ''' <summary>Shows the panel, filling the content area, when expanded; hides it when collapsed.</summary>
        Private Sub ShowPanels()
            For Each c As Control In Controls
                If TypeOf c Is UltraExpandableGroupBoxPanel Then
                    c.Dock = DockStyle.Fill
                    c.Visible = _expanded
                End If
            Next
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            If _expanded AndAlso Not _initializing Then _expandedSize = Size Else _expandedSize.Width = Width
            MyBase.OnSizeChanged(e)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            If e.Y < HeaderHeight Then Expanded = Not _expanded
            MyBase.OnMouseClick(e)
        End Sub

        ''' <summary>Draws the expansion indicator at the header's right end.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x = Width - 14, y = HeaderHeight \ 2 - 2
            Dim pts = If(_expanded, {New Point(x, y + 4), New Point(x + 8, y + 4), New Point(x + 4, y)}, {New Point(x, y), New Point(x + 8, y), New Point(x + 4, y + 4)})
            Using b As New SolidBrush(ForeColor)
                e.Graphics.FillPolygon(b, pts)
            End Using
        End Sub

        Public Property ViewStyle As GroupBoxViewStyle
        Public Property ExpansionIndicator As GroupBoxExpansionIndicator
        Public Property UseOsThemes As DefaultableBoolean
        Public Property WrapText As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            ShowPanels()
        End Sub
    End Class

    ''' <summary>
    ''' Lays out the controls of its ContainerControl in one row of equal cells, each placed in its cell by its
    ''' GridBagConstraint (insets, fill, anchor; preferred size when not filling). Controls left out by
    ''' SetIncludeInLayout keep their own bounds. Lays out again when the container's layout changes.
    ''' </summary>
    Partial Public Class UltraGridBagLayoutManager
        Inherits Component
        Implements ISupportInitialize

        Private WithEvents _container As Control
        Private ReadOnly _constraints As New Dictionary(Of Control, GridBagConstraint)
        Private ReadOnly _excluded As New HashSet(Of Control)
        Private ReadOnly _preferred As New Dictionary(Of Control, Size)
        Private _initializing, _layingOut As Boolean

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property ContainerControl As Control
            Get
                Return _container
            End Get
            Set(value As Control)
                _container = value
                PerformLayout()
            End Set
        End Property

        Public Property ExpandToFitHeight As Boolean
        Public Property ExpandToFitWidth As Boolean

        Public Sub SetGridBagConstraint(control As Control, constraint As GridBagConstraint)
            _constraints(control) = constraint
            PerformLayout()
        End Sub

        Public Sub SetIncludeInLayout(control As Control, include As Boolean)
            If include Then _excluded.Remove(control) Else _excluded.Add(control)
            PerformLayout()
        End Sub

        Public Sub SetPreferredSize(control As Control, size As Size)
            _preferred(control) = size
            PerformLayout()
        End Sub

        Public Sub PerformLayout()
            If _container Is Nothing OrElse _initializing OrElse _layingOut Then Return
            _layingOut = True
            Try
                Dim laid = _container.Controls.Cast(Of Control)().Where(Function(c) Not _excluded.Contains(c)).ToList()
                If laid.Count = 0 Then Return
                Dim area = _container.DisplayRectangle
                Dim cellWidth = area.Width \ laid.Count
                For i = 0 To laid.Count - 1
                    Dim c = laid(i)
                    Dim gbc As GridBagConstraint = Nothing
                    If Not _constraints.TryGetValue(c, gbc) Then gbc = New GridBagConstraint
                    Dim cell As New Rectangle(area.X + i * cellWidth + gbc.Insets.Left, area.Y + gbc.Insets.Top,
                                              cellWidth - gbc.Insets.Left - gbc.Insets.Right, area.Height - gbc.Insets.Top - gbc.Insets.Bottom)
                    Dim pref As Size
                    If Not _preferred.TryGetValue(c, pref) Then pref = c.Size
                    Dim w = If(gbc.Fill = FillType.Both OrElse gbc.Fill = FillType.Horizontal, cell.Width, Math.Min(pref.Width, cell.Width))
                    Dim h = If(gbc.Fill = FillType.Both OrElse gbc.Fill = FillType.Vertical, cell.Height, Math.Min(pref.Height, cell.Height))
                    Dim a = gbc.Anchor.ToString()
                    Dim x = If(a.EndsWith("West"), cell.X, If(a.EndsWith("East"), cell.Right - w, cell.X + (cell.Width - w) \ 2))
                    Dim y = If(a.StartsWith("North"), cell.Y, If(a.StartsWith("South"), cell.Bottom - h, cell.Y + (cell.Height - h) \ 2))
                    c.Bounds = New Rectangle(x, y, Math.Max(w, 0), Math.Max(h, 0))
                Next
            Finally
                _layingOut = False
            End Try
        End Sub

        Private Sub ContainerLayout(sender As Object, e As LayoutEventArgs) Handles _container.Layout
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            PerformLayout()
        End Sub
    End Class

    ''' <summary>The flow layout manager's settings (it is given no container here, so it lays out nothing).</summary>
    Partial Public Class UltraFlowLayoutManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property HorizontalGap As Integer
        Public Property VerticalGap As Integer
        Public ReadOnly Property Margins As New Insets

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
