' Stand-in for the outside control library's Infragistics.Win.UltraWinProgressBar progress bar (not to be had here):
' the WinForms progress bar (Value from 0 to 100), written from the project's callers.
Namespace Infragistics.Win.UltraWinProgressBar

    ''' <summary>A progress bar; the project sets its Value as a percentage.</summary>
    Public Class UltraProgressBar
        Inherits ProgressBar
    End Class

End Namespace
