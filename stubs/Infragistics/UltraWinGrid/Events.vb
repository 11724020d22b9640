' Stand-in for the Infragistics UltraWinGrid control (not to be had here): the arguments of its events.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As UltraGridCell

        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class

    Public Class CancelableCellEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Cell As UltraGridCell

        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub
    End Class

    ''' <summary>A grid cell is about to leave edit mode; Cancel keeps it in edit mode (unless ForceExit).</summary>
    Public Class BeforeExitEditModeEventArgs
        Inherits Infragistics.Win.BeforeExitEditModeEventArgs

        Public Sub New(forceExit As Boolean, cancellingEditOperation As Boolean)
            MyBase.New(forceExit, cancellingEditOperation)
        End Sub
    End Class

    Public Class RowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    Public Class CancelableRowEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Row As UltraGridRow

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    Public Class RowSelectedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As UltraGridRow

        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
    End Class

    ''' <summary>
    ''' This is empty in this stub. The library's version also gives the Type of object whose
    ''' selection changed.
    ''' </summary>
    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' This stub gives only Cancel. The library's version also carries the Type and NewSelections
    ''' of the coming change.
    ''' </summary>
    Public Class BeforeSelectChangeEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Public ReadOnly Property Layout As UltraGridLayout

        Public Sub New(layout As UltraGridLayout)
            Me.Layout = layout
        End Sub
    End Class

    ''' <summary>The page settings of a print preview: a header printed at the top of each page.</summary>
    Public Class LogicalPageLayoutInfo
        Public Property PageHeader As String
        Public Property PageHeaderHeight As Integer
        Public ReadOnly Property PageHeaderAppearance As New Infragistics.Win.Appearance
    End Class

    Public Class CancelablePrintPreviewEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property DefaultLogicalPageLayoutInfo As New LogicalPageLayoutInfo
    End Class

End Namespace
