' Hosts the report viewer that Rapport fills, and clears the viewer safely when the window closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The current report is disposed first. A blank report is then shown and the message queue
        ' pumped before the viewer is emptied, so the viewer stops drawing the disposed report.
        CrystalReportViewer1.ReportSource.Dispose()
        Dim RptBlanc As New RptBlank
        CrystalReportViewer1.ReportSource = RptBlanc
        Application.DoEvents()
        CrystalReportViewer1.ReportSource = Nothing
        RptBlanc.Dispose()
    End Sub

    ''' <summary>
    ''' This is wired to HandleCreated, not Load, and it does nothing.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated

    End Sub


End Class
