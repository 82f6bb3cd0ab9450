''' <summary>
''' Lists sales and sales-return entries for a date range, optionally narrowed to one customer and
''' one payment mode, and shows them in a grid that can be opened as a local report or exported to
''' Excel. Load sets up the date pickers and fills the customer list. The Show handler builds the
''' query, fills DtRep, shapes the grid columns and enables preview. The preview handler passes that
''' same DtRep and ReportHeading to a report viewer, so Show must run first. Changing either date
''' empties DtRep. isTaxReport locks both filters and switches the report layout.
''' </summary>
Public Class frmRepSales
    ''' <summary>
    ''' DtRep holds the last query result and is shared by the grid, the preview, the export and the
    ''' date-change clearing; dtAcc backs the customer combo.
    ''' </summary>
    Dim DtRep, dtAcc As DataTable
    Dim ReportHeading As String
    ''' <summary>
    ''' Load reads this only once, so it must be set before the form is shown for the filters to
    ''' lock; preview reads it on every click to pick the report file.
    ''' </summary>
    Public isTaxReport As Boolean = False
    Private Sub LoadAccounts()
        dtAcc = GetDatatable("Select Acc_no,Acc_Name,Address,Phone,phone2 from Accounts where grp_code=15 order by acc_name", cnnAcc)
        ' Adds an "<All>" entry with acc_no 1. btnShow skips the customer filter by position
        ' (index 0), not by this value, so "<All>" means no filter only while it sorts first by
        ' name.
        Dim r = dtAcc.NewRow
        r.Item("acc_no") = 1
        r.Item("Acc_Name") = "<All>"
        dtAcc.Rows.Add(r)
        dtAcc.AcceptChanges()
        dtAcc.DefaultView.Sort = "Acc_Name"
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        cmbAccount.SelectedIndex = 0
    End Sub
    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim qry As String, Filter As String = ""
        ' Stops on a reversed period; equal dates are allowed and give a single-day report.
        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        ReportHeading = "Sales Report From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")
        ' Index 0 is "<All>"; any other choice appends an acc_no condition to the WHERE clause.
        If cmbAccount.SelectedIndex > 0 Then
            Filter = Filter & " and acc_no=" & cmbAccount.SelectedValue.ToString
        End If
        ' The heading names the customer and payment mode even when "<All>" is chosen.
        ReportHeading &= "  (Customer : " & cmbAccount.Text & ")"
        If cmbPayMode.SelectedIndex > 0 Then
            ' pay_mode is compared with the combo position, so the order of cmbPayMode items must
            ' match the stored codes, and index 0 means every mode.
            Filter = Filter & " and pay_mode=" & cmbPayMode.SelectedIndex.ToString
        End If
        ReportHeading &= "  (Payment : " & cmbPayMode.Text & ")"

        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor
        qry = ""
        ' Each money column is multiplied by the row's amt_action, so its sign comes from the
        ' data. For example, amount 100, discount 10, tax 5 and amt_action -1 give Total
        ' (100-10+5)*-1 = -95. BETWEEN includes both end dates.
        qry = "Select Voucher_No, entry_date, Trans_type,Party_name as Customer, amount* amt_action as Amount,Discount* amt_action as Discount,Tax_Amt* amt_action as Tax_Amt,(amount-Discount+tax_amt)* amt_action as Total ,Entry_no,acc_no from Inventory_Master  where trans_type in ('SLS','SRT') and Entry_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & " " & Filter & " order by entry_date,Trans_type,Entry_No"
        DtRep = GetDatatable(qry, cnnAcc)
        ' RegNo is filled only for acc_no above 100 when AccCheck returns True, read from
        ' AccValues after that call. Other rows keep DBNull.
        DtRep.Columns.Add("RegNo", Type.GetType("System.String"))
        For Each r In DtRep.Rows
            If r("Acc_no") > 100 Then
                If AccCheck(r("Acc_no"), "E", True) Then r("RegNo") = AccValues.RegNo
            End If

        Next

        ' Clears the old columns so they are regenerated from the new table. The column names used
        ' below must match the aliases in the query.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DtRep
        DataGridView1.Columns("Entry_no").Visible = False
        DataGridView1.Columns("Entry_Date").Width = 90
        DataGridView1.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
        DataGridView1.Columns("Entry_Date").HeaderText = "Date"
        DataGridView1.Columns("Voucher_no").Width = 70
        DataGridView1.Columns("Customer").Width = 300

        DataGridView1.Columns("Amount").Width = 80
        DataGridView1.Columns("Amount").HeaderText = "Amount"
        DataGridView1.Columns("Amount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Discount").Width = 80
        DataGridView1.Columns("Discount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Tax_Amt").Width = 80
        DataGridView1.Columns("Tax_Amt").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Tax_Amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Hides tax when G_TaxSystem equals "OFF", ignoring case.
        DataGridView1.Columns("Tax_Amt").Visible = Not G_TaxSystem.ToUpper.Equals("OFF")
        DataGridView1.Columns("Total").Width = 100
        DataGridView1.Columns("Total").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        btnPreview.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmRepSales_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's resources as soon as it closes.
        Call Dispose()
    End Sub

    Private Sub frmRepSales_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Esc closes the form. A form-level KeyPress is raised for keys typed in child controls
        ' only when KeyPreview is on.
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRepSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        LoadAccounts()
        cmbPayMode.SelectedIndex = 0
        If isTaxReport = True Then
            cmbPayMode.Enabled = False
            cmbAccount.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' Both layouts are embedded resources named after the assembly.
        Dim ReportName As String = AssemblyName & ".RepSales.rdlc"
        If isTaxReport = True Then ReportName = AssemblyName & ".RepSalesTax.rdlc"
        Dim rptDataSource As New Microsoft.Reporting.WinForms.ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Rparam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' Parameter names must match those declared in the rdlc, or SetParameters throws and
            ' the catch below reports it.
            Rparam.Add(New Microsoft.Reporting.WinForms.ReportParameter("Heading", ReportHeading))
            Rparam.Add(New Microsoft.Reporting.WinForms.ReportParameter("CompanyName", ActiveCompany.Name))
            Rparam.Add(New Microsoft.Reporting.WinForms.ReportParameter("DtFormat", DateFormat))
            Rparam.Add(New Microsoft.Reporting.WinForms.ReportParameter("Amountformat", Amountformat))
            Rparam.Add(New Microsoft.Reporting.WinForms.ReportParameter("TaxSystem", G_TaxSystem))

            Dim frmShow As New frmReportvieweBill()
            frmShow.ReportViewer1.LocalReport.ReportEmbeddedResource = ReportName
            ' This name must match the dataset name inside the rdlc.
            rptDataSource.Name = "DataSet1_RepSales"
            rptDataSource.Value = DtRep
            frmShow.ReportViewer1.LocalReport.DataSources.Add(rptDataSource)
            frmShow.ReportViewer1.LocalReport.SetParameters(Rparam)
            frmShow.Show()
            ' The viewer is shown before the refresh, then raised above this form.
            frmShow.ReportViewer1.RefreshReport()
            frmShow.BringToFront()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim ErrMsg As String = ex.Message
            ' Appends the inner exception, which often holds the report processing error.
            If ex.InnerException IsNot Nothing Then ErrMsg = ErrMsg & ControlChars.NewLine & ex.InnerException.ToString
            MsgBox(ErrMsg, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        Call ClearGrid()
    End Sub
    Private Sub ClearGrid()
        ' Removes the rows but keeps the columns, so the grid stays bound and shows empty. Preview
        ' then has no data until Show is run again.
        If DtRep IsNot Nothing Then DtRep.Rows.Clear()
    End Sub

    Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
        Call ClearGrid()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim docno As String

        Try
            ' Builds a key such as "SLS-42" from the row's type and entry number. Errors are
            ' swallowed by the empty Catch, such as a header double-click with RowIndex -1.
            docno = DataGridView1.Rows(e.RowIndex).Cells("Trans_type").Value & "-" & DataGridView1.Rows(e.RowIndex).Cells("Entry_No").Value
            If Not IsDBNull(docno) Then
                Call OpenDoc(docno)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Exports the grid as currently shown, with the report heading.
        ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        Dim sngTotal As Double = 0.0
        Dim i As Integer
        ' Clears the status items on every change, so a single cell leaves them blank.
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""

        ' Val turns non-numeric text into 0, yet those cells still count toward the average. For
        ' example, selecting 100, 50 and a name gives total 150, average 50, count 3.
        If DataGridView1.SelectedCells.Count > 1 Then
            For i = 0 To DataGridView1.SelectedCells.Count - 1
                Try
                    sngTotal = sngTotal + Val(DataGridView1.SelectedCells(i).Value)
                Catch ex As Exception
                End Try
            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(sngTotal, 2), Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(sngTotal / DataGridView1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
        End If
    End Sub

    Private Sub Searchmembtn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
