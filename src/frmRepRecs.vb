''' <summary>
''' Lets the user pick a date range, pay type, account and payment mode, loads the matching receipts
''' into a grid, and passes the same table to a report viewer or to a spreadsheet export.
''' btnShow_Click builds both the query and ReportHeading, and the preview and export read that
''' stored state afterwards; the preview button is only enabled after a show. Changing either date
''' empties the loaded rows. Changing the pay type reloads the account list and clears the account
''' choice. Selecting two or more grid cells shows their total, average and count in the status
''' strip.
''' </summary>
Public Class frmRepRecs
    ''' <summary>
    ''' Holds the last loaded result, which the grid, the preview and the date-change clearing all
    ''' share.
    ''' </summary>
    Dim DtRep As DataTable
    Dim dtAcc As DataTable
    ''' <summary>
    ''' Rebuilt on every show; used as the report's Heading parameter and as the export title.
    ''' </summary>
    Dim ReportHeading As String

    Private Sub btnShow_Click(sender As System.Object, e As System.EventArgs) Handles btnShow.Click
        Dim Whr As String = ""

        ' A reversed range is rejected before anything changes, so the previous rows and heading
        ' stay as they were.
        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        ReportHeading = "Receipts Report From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")

        ' The last list item means all pay types (Load selects it). Any other index is written
        ' directly as the pay_type value, so the list order must match the stored codes; for
        ' example, index 1 gives " and pay_type=1".
        If Me.cmbpaytype.SelectedIndex <> cmbpaytype.Items.Count - 1 Then
            Whr = Whr & " and pay_type=" & cmbpaytype.SelectedIndex.ToString
        End If
        ReportHeading &= "  (Pay Type : " & cmbpaytype.Text & ")"

        ' An account filter is added only when an account is selected; a pay type change resets
        ' the selection to -1.
        If cmbAccount.SelectedIndex >= 0 Then
            Whr = Whr & " and acc_no=" & cmbAccount.SelectedValue.ToString
            ReportHeading &= "  (Account : " & cmbAccount.Text & ")"
        End If
        ' Same rule as the pay type: the last item adds no filter, and any other index is used as
        ' the pay_mode code.
        If cmbPayMode.SelectedIndex <> cmbPayMode.Items.Count - 1 Then
            Whr = Whr & " and pay_mode=" & cmbPayMode.SelectedIndex.ToString
        End If
        ReportHeading &= "  (Payment : " & cmbPayMode.Text & ")"

        btnShow.Text = "Refresh"
        Cursor = Cursors.WaitCursor
        Dim strSql As String = ""
        ' Str returns the codes as text columns that the loop below can overwrite with names.
        ' Cheque_date is aliased so it can be replaced by a formatted string column.
        strSql = "Select Voucher_No, entry_date, Acc_name , Amount,Discount,Str(Pay_Mode) as PayMode,str(Pay_type) as PayType,Cheque_No,Cheque_date as Chq_Date,Ref_No ,Entry_no" &
" from Receipts " &
" where Entry_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & " " & Whr &
" order by entry_date,Entry_No"


        DtRep = GetDatatable(strSql, cnnAcc)
        Dim Paystr As String() = {"Cash", "Cheque", "Transfer/Bank"}
        Dim TypeStr As String() = {"Income", "Customer", "Bank Withdrawal", "Staff", "Others"}
        Dim Drow As DataRow
        ' A string column, so a receipt without a cheque can be left blank instead of showing a
        ' date.
        DtRep.Columns.Add("Cheque_Date", System.Type.GetType("System.String"))
        For Each Drow In DtRep.Rows
            ' Val turns the stored code text, including the leading space Str adds, back into an
            ' index. Code 0 gives "Cash" and code 2 gives "Transfer/Bank". Each code must fall
            ' within the array bounds.
            Drow("paymode") = Paystr(CInt(Val(Drow("PayMode"))))
            Drow("PayType") = TypeStr(CInt(Val(Drow("PayType"))))
            ' Only cheque dates after 1 Jan 2000 are formatted; earlier values leave Cheque_Date
            ' empty.
            If Drow("Chq_Date") > CDate("2000/01/01") Then Drow("Cheque_Date") = Format(Drow("Chq_Date"), DateFormat)
        Next

        ' Dropping the raw date means the grid and the report see only the formatted text.
        DtRep.Columns.Remove("Chq_Date")
        ' Old columns are cleared so the widths and formats below apply to the columns generated
        ' from the new table.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DtRep

        ' Entry_no stays in the data for ordering but is hidden from view.
        DataGridView1.Columns("Entry_no").Visible = False
        DataGridView1.Columns("Entry_Date").Width = 90
        DataGridView1.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
        DataGridView1.Columns("Entry_Date").HeaderText = "Date"
        DataGridView1.Columns("Voucher_no").Width = 70
        DataGridView1.Columns("Acc_Name").Width = 300
        DataGridView1.Columns("Amount").Width = 80
        DataGridView1.Columns("Amount").HeaderText = "Amount"
        DataGridView1.Columns("Amount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("discount").Width = 80
        DataGridView1.Columns("discount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btnPreview.Enabled = True

        Cursor = Cursors.Default
    End Sub


    Private Sub frmRepRecs_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRepRecs_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmRepRecs_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        Me.MdiParent = My.Forms.frmHome
        ' Selecting the last item in each combo means "all". For cmbpaytype this also raises
        ' SelectedIndexChanged; an index above 3 adds no where clause, so every account is loaded.
        cmbPayMode.SelectedIndex = cmbPayMode.Items.Count - 1
        cmbpaytype.SelectedIndex = cmbpaytype.Items.Count - 1
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' An embedded report resource is named by the assembly name followed by the file name.
        Dim RepName As String = AssemblyName & ".RepReceipts.rdlc"
        Dim Reportds As New Microsoft.Reporting.WinForms.ReportDataSource
        Cursor = Cursors.WaitCursor
        Try
            Dim rptpara As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            rptpara.Add(New Microsoft.Reporting.WinForms.ReportParameter("Heading", ReportHeading))
            rptpara.Add(New Microsoft.Reporting.WinForms.ReportParameter("CompanyName", ActiveCompany.Name))
            rptpara.Add(New Microsoft.Reporting.WinForms.ReportParameter("DtFormat", DateFormat))
            rptpara.Add(New Microsoft.Reporting.WinForms.ReportParameter("Amountformat", Amountformat))
            rptpara.Add(New Microsoft.Reporting.WinForms.ReportParameter("TaxSystem", G_TaxSystem))
            Dim RprtViewer As New frmReportviewer
            RprtViewer.ReportViewer1.LocalReport.ReportEmbeddedResource = RepName
            ' This name must match the dataset name inside the report definition.
            Reportds.Name = "DataSet1_RepRec"
            Reportds.Value = DtRep
            RprtViewer.ReportViewer1.LocalReport.DataSources.Add(Reportds)
            RprtViewer.ReportViewer1.LocalReport.SetParameters(rptpara)
            RprtViewer.Show()
            RprtViewer.ReportViewer1.RefreshReport()
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message & vbNewLine & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DtpFrom.ValueChanged
        ClearGrid()
    End Sub

    Private Sub ClearGrid()
        ' Clearing the rows empties the bound grid but keeps the table, so preview would show no
        ' rows until show is pressed again.
        If DtRep IsNot Nothing Then DtRep.Rows.Clear()
    End Sub

    Private Sub Dtpto_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Dtpto.ValueChanged
        ClearGrid()
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub


    Private Sub DataGridView1_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim Val As Double = 0
        ' With fewer than two selected cells the status fields are left blank.
        If DataGridView1.SelectedCells.Count < 2 Then Exit Sub
        For I As Integer = 0 To DataGridView1.SelectedCells.Count - 1
            Try
                ' Qualified because the local Val hides the function. Non-numeric text adds 0 but
                ' still counts; for example, cells 100, 50 and "Cash" give a total of 150, an
                ' average of 50 and a count of 3.
                Val += Conversion.Val(DataGridView1.SelectedCells(I).Value)
            Catch ex As Exception

            End Try
        Next
        StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(Val, 2), Amountformat)
        StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(Val / DataGridView1.SelectedCells.Count, 2), Amountformat)
        StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmbpaytype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbpaytype.SelectedIndexChanged
        Dim strsql As String = "Select Acc_no,Acc_Name,Address,Phone from Accounts"
        ' Indexes 0 to 3 each restrict the list to one group code; any other index lists every
        ' account.
        If cmbpaytype.SelectedIndex = 0 Then
            strsql &= " where grp_code=9 order by acc_name"
        ElseIf cmbpaytype.SelectedIndex = 1 Then
            strsql &= " where grp_code=15 order by acc_name"
        ElseIf cmbpaytype.SelectedIndex = 2 Then
            strsql &= " where grp_code=1 order by acc_name"
        ElseIf cmbpaytype.SelectedIndex = 3 Then
            strsql &= " where grp_code=24 order by acc_name"
        End If

        dtAcc = GetDatatable(strsql, cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        ' Leaving no account selected means the next show applies no account filter.
        cmbAccount.SelectedIndex = -1
    End Sub
End Class
