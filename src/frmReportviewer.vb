Public Class frmReportviewer
    Inherits Form
    Friend ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer
End Class
