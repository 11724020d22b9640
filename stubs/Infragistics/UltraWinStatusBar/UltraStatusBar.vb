' Stand-in for the outside control library's Infragistics.Win.UltraWinStatusBar status bar (not to be had here): a
' WinForms control docked at the bottom that draws its panels side by side, written from the project's callers.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinStatusBar

    ''' <summary>
    ''' A status bar: its panels side by side from the left, each as wide as its Width, or its own Text while
    ''' <see cref="PanelsVisible"/> is False. A panel whose Style is Control shows its Control in its place.
    ''' </summary>
    Public Class UltraStatusBar
        Inherits Control
        Implements ISupportInitialize

        Private _panelsVisible As Boolean = True

        Public Sub New()
            Panels = New UltraStatusPanelsCollection(Me)
            Dock = DockStyle.Bottom
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Panels As UltraStatusPanelsCollection
        Public Property Appearance As Appearance
        Public Property WrapText As Boolean

        Public Property PanelsVisible As Boolean
            Get
                Return _panelsVisible
            End Get
            Set(value As Boolean)
                _panelsVisible = value
                PanelsChanged()
            End Set
        End Property

        Friend Sub PanelsChanged()
            PerformLayout()
            Invalidate()
        End Sub

        ''' <summary>Places the controls of the Control-style panels, and hides them while the panels are hidden.</summary>
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim x = 0
            For Each panel In Panels
                If panel.Control IsNot Nothing Then
                    panel.Control.Visible = PanelsVisible AndAlso panel.Style = PanelStyle.Control
                    panel.Control.Bounds = New Rectangle(x + 2, 2, Math.Max(0, panel.Width - 4), Math.Max(0, Height - 4))
                End If
                x += panel.Width
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Const flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis
            If Not PanelsVisible Then
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, flags)
                Return
            End If
            Dim x = 0
            For Each panel In Panels
                Dim r As New Rectangle(x, 0, panel.Width, Height)
                ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.SunkenOuter)
                If panel.Style <> PanelStyle.Control Then TextRenderer.DrawText(e.Graphics, panel.Text, Font, r, ForeColor, flags)
                x += panel.Width
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PanelsChanged()
        End Sub
    End Class

    ''' <summary>One panel of a status bar: a text, or (Style Control) a hosted control, over Width pixels.</summary>
    Public Class UltraStatusPanel
        Private _text As String
        Private _width As Integer = 100
        Private _style As PanelStyle
        Private _control As System.Windows.Forms.Control

        Friend Bar As UltraStatusBar

        Public Property Key As String
        Public Property Tag As Object
        Public Property Appearance As Appearance

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property Style As PanelStyle
            Get
                Return _style
            End Get
            Set(value As PanelStyle)
                _style = value
                Changed()
            End Set
        End Property

        Public Property Control As System.Windows.Forms.Control
            Get
                Return _control
            End Get
            Set(value As System.Windows.Forms.Control)
                _control = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If Bar IsNot Nothing Then Bar.PanelsChanged()
        End Sub
    End Class

    ''' <summary>The panels of a status bar, by index or by key.</summary>
    Public Class UltraStatusPanelsCollection
        Inherits KeyedCollection(Of String, UltraStatusPanel)

        Private ReadOnly _owner As UltraStatusBar

        ''' <summary>Keeps no key dictionary, so a key looked up is always the item's current Key.</summary>
        Friend Sub New(owner As UltraStatusBar)
            MyBase.New(Nothing, -1)
            _owner = owner
        End Sub

        Protected Overrides Function GetKeyForItem(item As UltraStatusPanel) As String
            Return item.Key
        End Function

        Public Sub AddRange(panels As UltraStatusPanel())
            For Each panel In panels
                Add(panel)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UltraStatusPanel)
            MyBase.InsertItem(index, item)
            item.Bar = _owner
            _owner.PanelsChanged()
        End Sub
    End Class

    Public Enum PanelStyle
        Text
        Control
    End Enum

End Namespace
