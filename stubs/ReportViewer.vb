' Stand-in for Microsoft.Reporting.WinForms (the report viewer control and its local report).
Namespace Global.Microsoft.Reporting.WinForms
    Public Class ReportParameter
        Public Sub New(ByVal name As String, ByVal value As String)
        End Sub
    End Class
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
        End Sub
    End Class
    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        End Sub
    End Class
    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport
        Public Sub RefreshReport()
        End Sub
    End Class
End Namespace
