' Stand-in for the outside control library's Infragistics.Win.UltraWinTabControl tabs, pages, event arguments and enums
' (not to be had here), written from the project's callers.
Imports System.Collections.ObjectModel

Namespace Infragistics.Win.UltraWinTabControl

    ''' <summary>One tab of an <see cref="UltraTabControl"/>: its header text and its page.</summary>
    Public Class UltraTab
        Private _text As String
        Private _visible As Boolean = True
        Private ReadOnly _appearance As New AppearanceLink(Sub() If TabControl IsNot Nothing Then TabControl.Invalidate())

        ''' <summary>The control whose <see cref="UltraTabControl.Tabs"/> hold this tab, or Nothing.</summary>
        Friend TabControl As UltraTabControl

        Public Property Key As String
        Public Property Enabled As Boolean = True
        Public Property TabPage As UltraTabPageControl

        ''' <summary>The look of the header; its ForeColor colours the header text.</summary>
        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        ''' <summary>The position in the control's tabs, or -1.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return If(TabControl Is Nothing, -1, TabControl.Tabs.IndexOf(Me))
            End Get
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If TabControl IsNot Nothing Then TabControl.UpdatePages()
            End Set
        End Property

        ''' <summary>A hidden tab has no header; hiding the selected tab selects its nearest visible neighbour.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If TabControl Is Nothing Then Return
                If Not value Then TabControl.LeaveTab(Me)
                TabControl.UpdatePages()
            End Set
        End Property

        ''' <summary>True when this is the control's selected tab; setting True selects it.</summary>
        Public Property Selected As Boolean
            Get
                Return TabControl IsNot Nothing AndAlso TabControl.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso TabControl IsNot Nothing Then TabControl.SelectedTab = Me
            End Set
        End Property
    End Class

    ''' <summary>The tabs of a control, by index or by key; adding and removing tabs adds and removes their pages.</summary>
    Public Class UltraTabsCollection
        Inherits KeyedCollection(Of String, UltraTab)

        Private ReadOnly _owner As UltraTabControl

        ''' <summary>Keeps no key dictionary, so a key looked up is always the item's current Key.</summary>
        Friend Sub New(owner As UltraTabControl)
            MyBase.New(Nothing, -1)
            _owner = owner
        End Sub

        Protected Overrides Function GetKeyForItem(item As UltraTab) As String
            Return item.Key
        End Function

        ''' <summary>Adds a tab with a new empty page.</summary>
        Public Overloads Function Add() As UltraTab
            Dim tab As New UltraTab
            Add(tab)
            Return tab
        End Function

        Public Sub AddRange(tabs As UltraTab())
            For Each tab As UltraTab In tabs
                Add(tab)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UltraTab)
            MyBase.InsertItem(index, item)
            _owner.Attach(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim tab = Me(index)
            _owner.LeaveTab(tab)
            MyBase.RemoveItem(index)
            _owner.Detach(tab)
        End Sub

        Protected Overrides Sub ClearItems()
            _owner.SelectTab(Nothing, True)
            Dim tabs = Me.ToList()
            MyBase.ClearItems()
            For Each tab As UltraTab In tabs
                _owner.Detach(tab)
            Next
        End Sub
    End Class

    ''' <summary>The page of one tab, holding the designer's controls; it fills the control when its tab is selected.</summary>
    Public Class UltraTabPageControl
        Inherits Panel

        Public Sub New()
            Dock = DockStyle.Fill
        End Sub
    End Class

    ''' <summary>The page that holds the shared controls while no tab is selected.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel

        Public Sub New()
            Dock = DockStyle.Fill
        End Sub
    End Class

    ''' <summary>Names a tab; Cancel stops what is about to happen to it.</summary>
    Public Class CancelableTabEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub

        Public ReadOnly Property Tab As UltraTab
    End Class

    ''' <summary>Raised before <see cref="Tab"/> (Nothing for none) becomes the selected tab.</summary>
    Public Class SelectedTabChangingEventArgs
        Inherits CancelableTabEventArgs

        Public Sub New(tab As UltraTab)
            MyBase.New(tab)
        End Sub
    End Class

    ''' <summary>Raised after the selected tab has changed.</summary>
    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    Public Enum UltraTabControlStyle
        [Default]
        Office2010Ribbon
    End Enum

    Public Enum ViewStyle
        [Default]
        Office2003
    End Enum

End Namespace
