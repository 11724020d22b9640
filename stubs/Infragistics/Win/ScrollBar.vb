' Stand-in for the outside control library's scroll-bar namespace (declared below; not to be had here):
' a vertical scroll bar with its settings object and scroll actions, on the WinForms VScrollBar.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinScrollBar

    Public Enum ScrollBarAction
        LineUp
        LineDown
        LargeDecrement
        LargeIncrement
        ScrollUp
        ScrollTop
    End Enum

    ''' <summary>The look of a scroll bar (plain).</summary>
    Partial Public Class ScrollBarLook
        Public Property Appearance As AppearanceBase
        Public Property ButtonAppearance As AppearanceBase
        Public Property ThumbAppearance As AppearanceBase
        Public Property TrackAppearance As AppearanceBase
    End Class

    ''' <summary>A scroll bar's settings; the steps and Enabled are the bar's own.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Partial Public Class ScrollBarInfo
        Private ReadOnly _bar As UltraScrollBar

        Friend Sub New(bar As UltraScrollBar)
            _bar = bar
        End Sub

        Public Property Enabled As Boolean
            Get
                Return _bar.Enabled
            End Get
            Set(value As Boolean)
                _bar.Enabled = value
            End Set
        End Property

        Public Property LargeChange As Integer
            Get
                Return _bar.LargeChange
            End Get
            Set(value As Integer)
                _bar.LargeChange = value
            End Set
        End Property

        Public Property SmallChange As Integer
            Get
                Return _bar.SmallChange
            End Get
            Set(value As Integer)
                _bar.SmallChange = value
            End Set
        End Property

        Public Property Orientation As Orientation = Orientation.Vertical
        Public Property ScrollBarLook As ScrollBarLook
        Public Property SetFocusOnClick As Boolean
    End Class

    ''' <summary>A vertical scroll bar; PerformAction moves it as its arrows and track do, and raises Scroll.</summary>
    Partial Public Class UltraScrollBar
        Inherits VScrollBar
        Implements ISupportInitialize

        Public Sub New()
            ScrollBarInfo = New ScrollBarInfo(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ScrollBarInfo As ScrollBarInfo

        ''' <summary>Moves the thumb (a line is SmallChange, a page LargeChange; ScrollUp is a line up) and raises Scroll.</summary>
        Public Sub PerformAction(action As ScrollBarAction)
            Dim old = Value
            Dim v = old
            Dim type = ScrollEventType.SmallDecrement
            Select Case action
                Case ScrollBarAction.LineUp, ScrollBarAction.ScrollUp : v -= SmallChange
                Case ScrollBarAction.LineDown : v += SmallChange : type = ScrollEventType.SmallIncrement
                Case ScrollBarAction.LargeDecrement : v -= LargeChange : type = ScrollEventType.LargeDecrement
                Case ScrollBarAction.LargeIncrement : v += LargeChange : type = ScrollEventType.LargeIncrement
                Case ScrollBarAction.ScrollTop : v = Minimum : type = ScrollEventType.First
            End Select
            v = Math.Max(Minimum, Math.Min(v, Maximum - LargeChange + 1))
            Value = v
            OnScroll(New ScrollEventArgs(type, old, v))
        End Sub

        Public Property NonAutoSize As Size
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
