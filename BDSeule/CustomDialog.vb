''' <summary>
''' Holds a Cancel button disabled through a five-second countdown whenever the dialog becomes
''' visible with timerNon set, then enables it with the text "Non". The visibility handler discards
''' any earlier timer before starting a new one, and the tick handler counts down the value kept in
''' the button's Tag.
''' </summary>
Public Class CustomDialog
    Public timerNon As Boolean = False
    Private aTimer As System.Timers.Timer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CustomDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub CustomDialog_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        If aTimer IsNot Nothing Then
            RemoveHandler aTimer.Elapsed, AddressOf Me.onTimerElapsed
            aTimer.Dispose()
            aTimer = Nothing
        End If
        If Me.Visible And timerNon Then

            Me.Cancel.Text = "5"
            Me.Cancel.Tag = 5
            Me.Cancel.Enabled = False
            Me.Cancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.Default

            aTimer = New System.Timers.Timer
            ' Raises Elapsed on the form's UI thread, so the handler can update Cancel directly.
            aTimer.SynchronizingObject = Me
            AddHandler aTimer.Elapsed, AddressOf Me.onTimerElapsed
            aTimer.Interval = 1000
            aTimer.Enabled = True

        End If
    End Sub
    Public Sub onTimerElapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Ignores ticks from a timer that has since been replaced.
        If source IsNot aTimer Then Return
        Cancel.Tag -= 1

        Me.Cancel.Text = CInt(Cancel.Tag).ToString
        ' Starting from 5, the fifth tick reaches 0 and stops the timer.
        If Cancel.Tag = 0 Then
            Me.Cancel.Text = "Non"
            Me.Cancel.Enabled = True
            aTimer.Enabled = False

            Me.Cancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        End If
    End Sub
End Class
