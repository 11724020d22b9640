' Stand-in for the outside control library's tooltip namespace (declared below; not to be had here):
' tooltips per control, shown by a WinForms ToolTip.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinToolTip

    ''' <summary>A control's tooltip: its text, and whether it shows (False hides it). Changes reach the manager.</summary>
    Partial Public Class UltraToolTipInfo
        Private _text As String
        Private _enabled As DefaultableBoolean

        Friend Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(toolTipText As String, toolTipImage As ToolTipImage, toolTipTitle As String, enabled As DefaultableBoolean)
            _text = toolTipText
            Me.ToolTipImage = toolTipImage
            Me.ToolTipTitle = toolTipTitle
            _enabled = enabled
        End Sub

        Public Property ToolTipText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Enabled As DefaultableBoolean
            Get
                Return _enabled
            End Get
            Set(value As DefaultableBoolean)
                _enabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' This stub only stores the image and the title, and its tooltip shows the text alone,
        ''' unlike the library, whose tooltips also show the title and image.
        ''' </summary>
        Public Property ToolTipImage As ToolTipImage
        Public Property ToolTipTitle As String
    End Class

    ''' <summary>Shows each control's UltraToolTipInfo through a WinForms ToolTip.</summary>
    Partial Public Class UltraToolTipManager
        Inherits Component

        Private ReadOnly _tip As New ToolTip
        Private ReadOnly _infos As New Dictionary(Of Control, UltraToolTipInfo)

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        ''' <summary>Gives the control its tooltip (replacing any earlier one).</summary>
        Public Sub SetUltraToolTip(control As Control, info As UltraToolTipInfo)
            Dim old As UltraToolTipInfo = Nothing
            If _infos.TryGetValue(control, old) Then RemoveHandler old.Changed, AddressOf Refresh
            _infos(control) = info
            If info IsNot Nothing Then AddHandler info.Changed, AddressOf Refresh
            Refresh(Nothing, EventArgs.Empty)
        End Sub

        Private Sub Refresh(sender As Object, e As EventArgs)
            For Each pair In _infos
                Dim info = pair.Value
                _tip.SetToolTip(pair.Key, If(info Is Nothing OrElse info.Enabled = DefaultableBoolean.False, Nothing, info.ToolTipText))
            Next
        End Sub

        Public Property AutoPopDelay As Integer
            Get
                Return _tip.AutoPopDelay
            End Get
            Set(value As Integer)
                _tip.AutoPopDelay = value
            End Set
        End Property

        Public Property ContainingControl As ContainerControl
        Public Property DisplayStyle As ToolTipDisplayStyle

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
