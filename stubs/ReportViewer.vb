' Stand-in for Microsoft.Reporting.WinForms (the report viewer control and its local report).
' No report layout is read: the viewer shows the report's parameters and the rows of its data
' source (a DataTable or a DataView; deleted rows are skipped) in a plain read-only grid.
Namespace Global.Microsoft.Reporting.WinForms
    Public Class ReportParameter
        Friend ReadOnly Name, Value As String
        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Friend ReadOnly Parameters As New List(Of ReportParameter)
        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p In parameters
                Me.Parameters.RemoveAll(Function(x) x.Name = p.Name)
                Me.Parameters.Add(p)
            Next
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly lblParams As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .BackgroundColor = SystemColors.Window}

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(lblParams)
        End Sub

        ' Shows the parameters above the rows of the first data source.
        Public Sub RefreshReport()
            lblParams.Text = String.Join(Environment.NewLine, LocalReport.Parameters.Select(Function(p) p.Name & ": " & p.Value))
            Dim rows As DataTable = Nothing
            If LocalReport.DataSources.Count > 0 Then
                Dim source = LocalReport.DataSources(0).Value
                If TypeOf source Is DataView Then
                    rows = DirectCast(source, DataView).ToTable()
                ElseIf TypeOf source Is DataTable Then
                    Dim table = DirectCast(source, DataTable)
                    rows = table.Clone()
                    For Each r As DataRow In table.Rows
                        If r.RowState <> DataRowState.Deleted Then rows.ImportRow(r)
                    Next
                End If
            End If
            grid.DataSource = rows
        End Sub
    End Class
End Namespace
