' Stand-in for the report renderer's WinForms viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer):
' it shows the report's title and data as read-only text.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Shows the report set as ReportSource: its title, parameter values and tables, as text.</summary>
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.Control

        Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private source As Object

        Public Property ActiveViewIndex As Integer

        Public Sub New()
            Controls.Add(view)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                RefreshReport()
            End Set
        End Property

        ''' <summary>Shows the report's current data again.</summary>
        Public Sub RefreshReport()
            Dim report As ReportDocument = TryCast(source, ReportDocument)
            If report Is Nothing Then
                view.Text = ""
            Else
                view.Text = report.Title & vbCrLf & vbCrLf & String.Join(vbCrLf, report.TextLines())
            End If
        End Sub

        ''' <summary>Data set on the report after ReportSource is shown when the viewer appears.</summary>
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            RefreshReport()
        End Sub
    End Class

End Namespace
