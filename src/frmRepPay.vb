' Builds a filtered payment report. btnShow_Click queries the Payments table for the chosen dates,
' pay type, account and payment mode into DtRep, turns the numeric type and mode codes into names,
' and binds the result to the grid. DtRep and ReportHeading are shared state: the preview and
' export buttons both read them, so Show has to run first. Changing either date empties DtRep.
' Choosing a pay type reloads the account list for that group. Selecting several grid cells shows
' their total, average and count in the status strip.
Imports Microsoft.Reporting.WinForms

Public Class frmRepPay

    ''' <summary>
    ''' Nothing until the first Show. After that it is the table that the grid, the report preview
    ''' and ClearGrid all work on.
    ''' </summary>
    Dim DtRep As DataTable
    ''' <summary>
    ''' Accounts for the current pay type, bound to cmbAccount so its SelectedValue supplies Acc_no.
    ''' </summary>
    Dim dtAcc As DataTable
    ''' <summary>
    ''' Built in btnShow_Click and reused as the report's Heading parameter and the Excel export
    ''' title.
    ''' </summary>
    Dim ReportHeading As String

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim strsql As String = ""

        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        ReportHeading = "Payment Report From " + Format(DtpFrom.Value, "dd-MMM-yyyy") + " To " + Format(Dtpto.Value, "dd-MMM-yyyy")
        Dim sql As String
        ' The last item in each list means no filter. Any other index is written into the SQL as
        ' the stored code, so item order must match the codes: index 1 adds " and pay_type=1".
        If cmbPaytype.SelectedIndex <> cmbPaytype.Items.Count - 1 Then
            strsql += " and pay_type=" + CStr(cmbPaytype.SelectedIndex)
        End If
        ReportHeading += "  (Type : " + cmbPaytype.Text + ")"
        ' The account list is reset to -1 after each reload, so there is no account filter until
        ' the user picks one.
        If cmbAccount.SelectedIndex >= 0 Then
            strsql += " and acc_no=" + CStr(cmbAccount.SelectedValue.ToString)
            ReportHeading += "  (Account : " + cmbAccount.Text + ")"
        End If
        If cmbpaymode.SelectedIndex <> cmbpaymode.Items.Count - 1 Then
            strsql += " and pay_mode=" + CStr(cmbpaymode.SelectedIndex)
        End If
        ReportHeading += "  (Payment : " + cmbpaymode.Text + ")"
        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor
        sql = ""
        ' Str makes PayMode and PayType text columns, so the loop below can overwrite the codes
        ' with names in place.
        sql = "Select Voucher_No, entry_date, Acc_name , Amount,Discount,Str(Pay_Mode) as PayMode,str(Pay_type) as PayType,Cheque_No,Cheque_date as Chq_Date,Ref_No ,Entry_no from Payments " & _
         " where Entry_date between " & DateStr(Me.DtpFrom.Value) & _
            " and " & DateStr(Me.Dtpto.Value) & " " & strsql & _
            " order by entry_date,Entry_No"
        DtRep = GetDatatable(sql, cnnAcc)
        Dim paymodes() As String = {"Cash", "Cheque", "Transfer/Bank"}
        Dim paytypes() As String = {"Expense", "Supplier", "Bank Deposit", "Staff Salary / Advances", "Others"}
        ' A text column holds the formatted cheque date. Chq_Date is copied into it only when it
        ' is later than 2000/01/01, so older dates show blank.
        DtRep.Columns.Add("Cheque_Date", Type.GetType("System.String"))
        For Each r As DataRow In DtRep.Rows
            ' Val trims the leading space that Str adds. For example, " 1" becomes 1, which
            ' selects "Cheque". DataTable column names ignore case, so "paymode" matches PayMode.
            r("paymode") = paymodes(CInt(Val(r("PayMode"))))
            r("PayType") = paytypes(CInt(Val(r("PayType"))))
            If r("Chq_Date") > CDate("2000/01/01") Then
                r("Cheque_Date") = Format(r("Chq_Date"), DateFormat)
            End If
        Next
        ' The original date column is dropped once copied, so the grid and the report see only the
        ' text version.
        DtRep.Columns.Remove("Chq_Date")

        ' Clearing the columns before rebinding makes the grid rebuild them from DtRep, and the
        ' lookups by name below depend on those columns.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DtRep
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

        ' Preview becomes available only once DtRep has been filled.
        btnPreview.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmRepRecs_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRepRecs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character code 27 is Escape, so pressing Esc closes the form.
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub

    Private Sub frmRepRecs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = System.DateTime.Today
        Dtpto.Value = System.DateTime.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        MdiParent = My.Forms.frmHome
        ' Defaulting both lists to "<All>" starts with no filter. Setting cmbPaytype also fills
        ' the account list.
        cmbPaytype.SelectedIndex = cmbPaytype.Items.Count - 1
        cmbpaymode.SelectedIndex = cmbpaymode.Items.Count - 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The report definition is an embedded resource named after the assembly.
        Dim reportname As String = AssemblyName + ".RepReceipts.rdlc"
        Dim rd As New ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim params As New List(Of ReportParameter)
            params.Add(New ReportParameter("Heading", ReportHeading))
            params.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            params.Add(New ReportParameter("DtFormat", DateFormat))
            params.Add(New ReportParameter("Amountformat", Amountformat))
            params.Add(New ReportParameter("TaxSystem", G_TaxSystem))
            Dim fpreview As New frmReportviewer
            fpreview.ReportViewer1.LocalReport.ReportEmbeddedResource = reportname
            ' This name must match the dataset name inside the RDLC, or the report has no rows to
            ' show.
            rd.Name = "DataSet1_RepRec"
            rd.Value = DtRep
            fpreview.ReportViewer1.LocalReport.DataSources.Add(rd)
            fpreview.ReportViewer1.LocalReport.SetParameters(params)
            fpreview.Show()
            ' The report is rendered after the viewer form is shown, once the data source and
            ' parameters are set.
            fpreview.ReportViewer1.RefreshReport()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim innerText As String = ""
            ' The inner exception text is appended because report errors often carry the useful
            ' detail there.
            If ex.InnerException IsNot Nothing Then innerText = ex.InnerException.ToString
            MsgBox(ex.Message + vbNewLine + innerText, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub DtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpFrom.ValueChanged
        ' Clearing on a date change keeps the grid from showing rows from a period that is no
        ' longer selected.
        ClearGrid()
    End Sub

    Private Sub ClearGrid()
        ' Only the rows are cleared, so the grid keeps its columns. The guard covers date changes
        ' made before the first Show, including the ones in Load.
        If DtRep IsNot Nothing Then DtRep.Rows.Clear()
    End Sub

    Private Sub Dtpto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dtpto.ValueChanged
        ClearGrid()
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The export uses the grid as shown, with its hidden columns and formats, plus the last
        ' heading that was built.
        ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim total As Double = 0
        ' With zero or one cell selected, the status strip stays blank.
        If DataGridView1.SelectedCells.Count <= 1 Then
            Exit Sub
        End If
        For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
            Try
                ' Val returns 0 for text such as "Cash", so text cells still count toward Count
                ' and Average. For example, cells 100, 50 and "Cash" give Total 150, Average 50
                ' and Count 3.
                total += Val(DataGridView1.SelectedCells(i).Value)
            Catch ex As Exception

            End Try
        Next
        StatusStrip1.Items(0).Text = "Total : " + Format(System.Math.Round(total, 2), Amountformat)
        StatusStrip1.Items(1).Text = " Average : " + Format(System.Math.Round(total / (DataGridView1.SelectedCells.Count), 2), Amountformat)
        StatusStrip1.Items(2).Text = " Count : " + CStr((DataGridView1.SelectedCells.Count))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmbpaytype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPaytype.SelectedIndexChanged
        Dim sql As String = "Select Acc_no,Acc_Name,Address,Phone from Accounts "
        ' Each pay type loads the accounts of its group; Others and "<All>" load every account.
        If cmbPaytype.SelectedIndex = 0 Then
            sql += " where grp_code=9 "
        ElseIf cmbPaytype.SelectedIndex = 1 Then
            sql += " where grp_code=16 "
        ElseIf cmbPaytype.SelectedIndex = 2 Then
            sql += " where grp_code=1 "
        ElseIf cmbPaytype.SelectedIndex = 3 Then
            sql += " where grp_code=24 "
        End If
        sql += " order by acc_name"
        dtAcc = GetDatatable(sql, cnnAcc)
        ' ValueMember is set before DataSource so SelectedValue returns Acc_No for the filter in
        ' btnShow_Click.
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        ' Binding selects the first account, so the selection is reset to -1 to leave the account
        ' unfiltered.
        cmbAccount.SelectedIndex = -1
    End Sub
End Class
