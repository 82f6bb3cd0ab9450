' Builds a purchase and purchase-return report over a date range, optionally filtered by supplier
' and payment mode, and shows it in a grid that can be exported or previewed as an RDLC report.
' LoadAccounts fills the supplier list when the form loads, and btnShow_Click runs the query into
' DtRep. DtRep and ReportHeading are shared with the preview, export, date and grid handlers, so
' btnShow must run before Preview has data; the Preview button is enabled only at the end of that
' handler.
Imports Microsoft.Reporting.WinForms
Public Class frmRepPurch

    ''' <summary>
    ''' Rows from the last query, bound to the grid and handed to the report viewer; it stays
    ''' Nothing until the first Show.
    ''' </summary>
    Dim DtRep As DataTable
    Dim dtAcc As DataTable
    Dim ReportHeading As String
    ''' <summary>
    ''' When True, Load disables both filter combos, so the report always covers every supplier and
    ''' the first payment-mode entry.
    ''' </summary>
    Public isTaxReport As Boolean = False

    ''' <summary>
    ''' Lists accounts with grp_code 16 and adds a local "&lt;All&gt;" row with acc_no 1.
    ''' btnShow_Click treats index 0 as "no supplier filter", so this row needs to sort to the top
    ''' of the Acc_Name-sorted view.
    ''' </summary>
    Private Sub LoadAccounts()
        dtAcc = Functions.GetDatatable("Select Acc_no,Acc_Name,Address,Phone,phone2 from Accounts where grp_code=16 order by acc_name", cnnAcc)
        Dim RwNew As DataRow
        RwNew = dtAcc.NewRow
        RwNew("acc_no") = 1
        RwNew("Acc_Name") = "<All>"
        dtAcc.Rows.Add(RwNew)
        ' Marks the added row as unchanged, so the table holds no pending changes.
        dtAcc.AcceptChanges()

        dtAcc.DefaultView.Sort = "Acc_Name"
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        ' Binding the table binds its DefaultView, so the combo shows the sort set above.
        cmbAccount.DataSource = dtAcc
        cmbAccount.SelectedIndex = 0

    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim Cond As String = ""

        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        ReportHeading = "Purchase Report From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")
        ' Index 0 is taken to be "<All>". Any other entry adds its Acc_No as an equality filter.
        If cmbAccount.SelectedIndex > 0 Then
            Cond = Cond & " and acc_no=" & cmbAccount.SelectedValue.ToString
        End If
        ReportHeading += "  (Supplier : " & cmbAccount.Text & ")"

        If cmbPayMode.SelectedIndex > 0 Then
            ' The payment-mode index itself is used as the stored code, so the combo's item order
            ' must match pay_mode values; the third item (index 2) adds " and pay_mode=2".
            Cond = Cond & " and pay_mode=" & cmbPayMode.SelectedIndex.ToString
        End If

        ReportHeading += "  (Payment : " & cmbPayMode.Text & ")"

        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor
        Dim Sql As String = ""

        ' Each money column is multiplied by the row's amt_action. Total leaves Additions out:
        ' amount 1000, discount 50, tax 95 gives 1045, and -1045 when amt_action is -1.
        Sql = "Select Voucher_No,Inv_no, entry_date, Trans_type,Party_name as Supplier, amount* amt_action as Amount," &
            "Additions*amt_action as Additions,Discount* amt_action as Discount,Tax_Amt* amt_action as Tax_Amt," &
            "(amount-Discount+tax_amt)* amt_action as Total ,Entry_no,acc_no from Inventory_Master " &
             " where trans_type in ('PUR','PRT') and Entry_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & " " & Cond &
             " order by entry_date,Trans_type,Entry_No"
        DtRep = Functions.GetDatatable(Sql, cnnAcc)
        ' RegNo is not in Inventory_Master, so it is added locally and filled per row below.
        DtRep.Columns.Add("RegNo", Type.GetType("System.String"))

        For Each RwItem In DtRep.Rows
            ' Only accounts numbered above 100 are looked up. AccValues.RegNo is read right after
            ' a successful AccCheck call, so RegNo stays empty when the check returns False.
            If RwItem("Acc_no") > 100 Then
                If checks.AccCheck(RwItem("Acc_no"), "E", True) = True Then
                    RwItem("RegNo") = AccValues.RegNo
                End If
            End If
        Next
        ' Clearing first lets the grid rebuild its columns from the new DtRep before the
        ' per-column settings below refer to them by name.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DtRep

        DataGridView1.Columns("Entry_no").Visible = False
        DataGridView1.Columns("Entry_Date").Width = 90
        DataGridView1.Columns("Entry_Date").DefaultCellStyle.Format = Functions.DateFormat
        DataGridView1.Columns("Entry_Date").HeaderText = "Date"

        DataGridView1.Columns("Voucher_no").Width = 70
        DataGridView1.Columns("Supplier").Width = 300

        DataGridView1.Columns("Amount").Width = 80
        DataGridView1.Columns("Amount").HeaderText = "Amount"
        DataGridView1.Columns("Amount").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Discount").Width = 80
        DataGridView1.Columns("Discount").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Discount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Additions").Width = 80
        DataGridView1.Columns("Additions").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Additions").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Tax_Amt").Width = 80
        DataGridView1.Columns("Tax_Amt").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Tax_Amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The tax column is hidden when G_TaxSystem equals "OFF", ignoring case.
        DataGridView1.Columns("Tax_Amt").Visible = Not (G_TaxSystem.ToUpper.Equals("OFF"))


        DataGridView1.Columns("Total").Width = 100
        DataGridView1.Columns("Total").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        btnPreview.Enabled = True

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmRepPurch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRepPurch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Both pickers start on today, so the first Show covers a single day.
    ''' </summary>
    Private Sub frmRepPurch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        ' The report is loaded as an embedded resource named after the assembly, and DS1.Name must
        ' match the dataset name inside that report.
        Dim ReportFile As String = Functions.AssemblyName & ".RepPurch.rdlc"
        Dim DS1 As New ReportDataSource
        Dim Parameters As List(Of ReportParameter)
        Dim RepView As frmReportvieweBill
        Me.Cursor = Cursors.WaitCursor
        Try
            Parameters = New List(Of ReportParameter)()
            ' ReportHeading comes from the last Show, so the printed heading matches the rows in
            ' DtRep.
            Parameters.Add(New ReportParameter("Heading", ReportHeading))
            Parameters.Add(New ReportParameter("CompanyName", Functions.ActiveCompany.Name))
            Parameters.Add(New ReportParameter("DtFormat", DateFormat))
            Parameters.Add(New ReportParameter("Amountformat", Functions.Amountformat))
            Parameters.Add(New ReportParameter("TaxSystem", G_TaxSystem))

            RepView = New frmReportvieweBill
            RepView.ReportViewer1.LocalReport.ReportEmbeddedResource = ReportFile
            DS1.Name = "DataSet1_RepPurch"
            DS1.Value = DtRep
            RepView.ReportViewer1.LocalReport.DataSources.Add(DS1)
            RepView.ReportViewer1.LocalReport.SetParameters(Parameters)
            RepView.Show()
            RepView.ReportViewer1.RefreshReport()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Shows the outer message plus the full inner exception, when there is one.
            MsgBox(ex.Message & vbCrLf & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        ClearGrid()
    End Sub

    ''' <summary>
    ''' Emptying DtRep also empties the bound grid, so a changed date never leaves rows from the old
    ''' range on screen. Nothing happens before the first Show.
    ''' </summary>
    Private Sub ClearGrid()
        If DtRep IsNot Nothing Then
            DtRep.Rows.Clear()
        End If
    End Sub

    Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
        ClearGrid()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim Entryno As String
            ' Builds a document key such as "PRT-45" from the row's type and entry number. A
            ' double-click on the header row gives RowIndex -1, which throws and is absorbed by
            ' the Catch.
            Entryno = DataGridView1.Rows(e.RowIndex).Cells("Trans_type").Value & "-" & DataGridView1.Rows(e.RowIndex).Cells("Entry_No").Value

            If IsDBNull(Entryno) Then Exit Sub
            Functions.OpenDoc(Entryno)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Exports the grid as currently shown, under the heading of the last run.
        Functions.ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim cTotal As Double = 0
        ' An empty selection or a single selected cell leaves the strip blank.
        If DataGridView1.SelectedCells.Count <= 1 Then Exit Sub
        For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
            Try
                ' Val turns text such as a supplier name into 0. A cell whose conversion throws is
                ' skipped by the Catch but still counts in the average below.
                cTotal += Val(DataGridView1.SelectedCells(i).Value)
            Catch ex As Exception

            End Try
        Next
        StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(cTotal, 2), Functions.Amountformat)
        ' The average divides by all selected cells: selecting 100, 250 and a name cell gives
        ' total 350, average 116.67 and count 3.
        StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(cTotal / DataGridView1.SelectedCells.Count, 2), Functions.Amountformat)
        StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count

    End Sub

    Private Sub Searchmembtn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
