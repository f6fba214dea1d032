Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows a service-coordination Crystal report. Callers make the form, call CrystalReportViewer with
''' the report file and the service, set MdiParent and Show it.
''' </summary>
Public Class SvcCoordReportViewer

    ''' <summary>
    ''' Loads the .rpt file and runs it for one service: the service ID goes to the report's
    ''' @ServiceID parameter. A missing file throws.
    ''' </summary>
    Public Sub CrystalReportViewer(ByVal reportPath As String, ByVal serviceID As Long)
        Dim report As New ReportDocument
        report.Load(reportPath)
        report.SetParameterValue("@ServiceID", serviceID)
        crvReport.ReportSource = report
        Me.Text = "Svc Coord Report - " & System.IO.Path.GetFileNameWithoutExtension(reportPath)
    End Sub

End Class
