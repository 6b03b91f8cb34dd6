''' <summary>A report viewer that sets the collected parameter values on its report before it shows it.</summary>
Public Class ReportViewerMini
    Inherits System.Windows.Forms.UserControl

    Private ReadOnly Viewer As New CrystalReportViewer With {.Dock = DockStyle.Fill}
    Private ReadOnly Parameters As New Dictionary(Of String, Object)
    Private Report As ReportDocument

    Public Sub New()
        Controls.Add(Viewer)
    End Sub

    Public Sub InitReport(ByVal rpt As ReportDocument)
        Report = rpt
    End Sub

    Public Sub AddParameterWithValue(ByVal Name As String, ByVal Value As Object)
        Parameters(Name) = Value
    End Sub

    Public Sub ViewReport()
        For Each p As KeyValuePair(Of String, Object) In Parameters
            Report.SetParameterValue(p.Key, p.Value)
        Next
        Viewer.ReportSource = Report
    End Sub

End Class
