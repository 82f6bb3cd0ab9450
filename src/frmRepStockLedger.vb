Imports Microsoft.Reporting.WinForms

Public Class frmRepStockLedger

    ''' <summary>
    ''' Report rows built by btnShow_Click and passed as they stand to the report preview. It stays
    ''' Nothing until Show is first pressed.
    ''' </summary>
    Dim DtRep As DataTable
    ''' <summary>
    ''' Products bound to cmbItem. Its row order is the combo's index order, which btnShow_Click
    ''' relies on to read op_qty for the chosen item.
    ''' </summary>
    Dim dtItems As DataTable
    ''' <summary>
    ''' Set on each Show and reused as the title of both the report preview and the Excel export.
    ''' </summary>
    Dim ReportHeading As String

    ''' <summary>
    ''' Binds product code as value and name as text. Index -1 leaves nothing chosen, so Show asks
    ''' for an item until one is picked.
    ''' </summary>
    Private Sub LoadItems()
        dtItems = GetDatatable("Select prod_code,prod_name,op_qty from products order by prod_name", cnnAcc)
        cmbItem.ValueMember = "prod_code"
        cmbItem.DisplayMember = "prod_name"
        cmbItem.DataSource = dtItems
        cmbItem.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists the movements of the chosen item over the period, after an opening row that holds
    ''' op_qty plus the movements before From; Balance runs down the rows.
    ''' </summary>
    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ' Only the date parts are compared, so the time held in either picker plays no part.
        If DtpFrom.Value.Date > Dtpto.Value.Date Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Return
        End If
        If cmbItem.SelectedIndex < 0 Then
            MsgBox("Please Select a valid Item", MsgBoxStyle.Exclamation, "Invalid Entry")
            cmbItem.Focus()
            Return
        End If
        Dim ProdCode As String = cmbItem.SelectedValue.ToString
        ReportHeading = "Stock Ledger From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy") & "  (Item : " & cmbItem.Text & ")"
        Me.Cursor = Cursors.WaitCursor
        Dim Cmd As OleDb.OleDbCommand = cnnAcc.CreateCommand
        ' Net movement before From. Each row counts Quantity times qty_action, and the products
        ' are summed over all earlier dates of the item.
        Cmd.CommandText = "Select sum(Quantity * qty_action) from inventory_trans where prod_code=? and trans_date<?"
        Cmd.Parameters.AddWithValue("?", ProdCode)
        Cmd.Parameters.AddWithValue("?", DtpFrom.Value.Date)
        Dim Before As Object = Cmd.ExecuteScalar()
        ' The opening figure starts from op_qty of the row at the combo's selected index, which
        ' matches because the combo is bound to dtItems. Val turns an empty value into 0.
        Dim Balance As Decimal = Val(dtItems.Rows(cmbItem.SelectedIndex).Item("op_qty").ToString)
        ' SUM over no rows gives NULL, so with no earlier movements the balance stays op_qty.
        ' Example: op_qty 10 and an earlier net of -3 give an opening of 7.
        If Not IsDBNull(Before) AndAlso Before IsNot Nothing Then Balance += CDec(Before)

        ' Lists the movements in the period, joined to their voucher header on both entry number
        ' and type. The left join keeps movements that have no header, and their voucher fields
        ' come back NULL. Ordering by pkey keeps same-day rows in entry order.
        Cmd.CommandText = "Select T.trans_date,T.Trans_Type,T.Entry_no,M.Voucher_No,M.Party_name,T.Quantity * T.qty_action as Qty from inventory_trans T left join Inventory_Master M on T.Entry_no=M.Entry_No and T.Trans_Type=M.Trans_type " _
            & "where T.prod_code=? and T.trans_date>=? and T.trans_date<? order by T.trans_date,T.pkey"
        ' The ? parameters are rebuilt for the new query, because OleDb fills them by position,
        ' not by name.
        Cmd.Parameters.Clear()
        Cmd.Parameters.AddWithValue("?", ProdCode)
        Cmd.Parameters.AddWithValue("?", DtpFrom.Value.Date)
        ' The upper bound is the day after To, used with a strict less-than, so movements stamped
        ' at any time on the To day are included.
        Cmd.Parameters.AddWithValue("?", Dtpto.Value.Date.AddDays(1))
        Dim Moves As New DataTable
        Dim DA As New OleDb.OleDbDataAdapter(Cmd)
        DA.Fill(Moves)
        Cmd.Dispose()

        DtRep = New DataTable("RepStockLedger")
        With DtRep
            .Columns.Add("Trans_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Vchr_No", Type.GetType("System.String"))
            .Columns.Add("Vchr_name", Type.GetType("System.String"))
            .Columns.Add("Quantity", Type.GetType("System.Decimal"))
            .Columns.Add("Balance", Type.GetType("System.Decimal"))
        End With
        ' The opening row has no date and shows the opening figure in both Quantity and Balance.
        DtRep.Rows.Add(DBNull.Value, "", "         Opening Stock:", Balance, Balance)
        ' Balance runs down the rows. With an opening of 7 and period moves of +5 then -2, the
        ' rows show 12 and then 10, and the closing label shows 10.
        For Each Dr As DataRow In Moves.Rows
            Dim Qty As Decimal = IIf(IsDBNull(Dr("Qty")), 0, Dr("Qty"))
            Balance += Qty
            ' A movement without a voucher number shows its type, a dash and the entry number
            ' padded to five digits. For example, entry 42 shows as the type followed by -00042.
            Dim VchrNo As String = IIf(IsDBNull(Dr("Voucher_No")), Dr("Trans_Type") & "-" & Format(Dr("Entry_no"), "00000"), Dr("Voucher_No").ToString)
            Dim VchrName As String = GetVoucherName(Dr("Trans_Type").ToString)
            If Not Isempty(Dr("Party_name")) Then VchrName &= " - " & Dr("Party_name")
            DtRep.Rows.Add(Dr("trans_date"), VchrNo, VchrName, Qty, Balance)
        Next
        btnShow.Text = "Refresh"
        ' Dropping the old columns lets the grid build fresh ones from the new table before the
        ' named columns are styled.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DtRep
        DataGridView1.Columns("Trans_Date").DefaultCellStyle.Format = DateFormat
        DataGridView1.Columns("Vchr_name").Width = 350
        DataGridView1.Columns("Quantity").DefaultCellStyle.Format = "###0.00"
        DataGridView1.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Balance").DefaultCellStyle.Format = "###0.00"
        DataGridView1.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        lblTotal.Text = " Closing Stock : " & Format(Balance, "###0.00")
        ' Preview is enabled only once a report table exists for it to bind.
        btnPreview.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Releases the form and its controls once it is closed.
    ''' </summary>
    Private Sub frmRepStockLedger_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRepStockLedger_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' The Esc character code is 27, the same value as Keys.Escape.
        If Asc(e.KeyChar) = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmRepStockLedger_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        LoadItems()
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim rptDs1 As New ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim p As New List(Of ReportParameter)
            p.Add(New ReportParameter("Heading", ReportHeading))
            p.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            p.Add(New ReportParameter("DtFormat", DateFormat))
            Dim reportForm As New frmReportvieweBill
            ' The layout comes from a resource embedded in this assembly. The data source name
            ' below must match the dataset name used in that layout.
            reportForm.ReportViewer1.LocalReport.ReportEmbeddedResource = AssemblyName & ".RepStockLedger.rdlc"
            rptDs1.Name = "DataSet1_RepStockLedger"
            ' Binds DtRep as it is now, so the preview shows the last Show, or no rows if a filter
            ' has changed since.
            rptDs1.Value = DtRep
            reportForm.ReportViewer1.LocalReport.DataSources.Add(rptDs1)
            reportForm.ReportViewer1.LocalReport.SetParameters(p)
            reportForm.Show()
            reportForm.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearGrid()
        ' Emptying the rows, rather than dropping the table, keeps the grid bound, so it shows no
        ' rows until Show is pressed again.
        If DtRep IsNot Nothing Then DtRep.Rows.Clear()
    End Sub

    ''' <summary>
    ''' A single handler serves both dates and the item, so any change of filter empties the shown
    ''' report.
    ''' </summary>
    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged, Dtpto.ValueChanged, cmbItem.SelectedIndexChanged
        ClearGrid()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim sum As Double = 0
        ' Stats appear only when more than one cell is selected. Val gives 0 for text or empty
        ' cells, so such cells add to Count and the Average divisor but not to Total. Example:
        ' selecting 2, 4 and a name cell gives Total 6, Average 2, Count 3.
        If DataGridView1.SelectedCells.Count > 1 Then
            For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                sum = sum + Val(If(DataGridView1.SelectedCells.Item(i).Value, "").ToString)
            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(System.Math.Round(sum, 2), Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(System.Math.Round(sum / DataGridView1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
