' Builds a ledger for one account over a date range, shows it in a grid and passes the same view
' to an RDLC report or an Excel export. btnShow_Click drives the flow. It validates the inputs,
' fills AccDict with account names and creates an in-memory table. PrepareLedger then adds debit
' and credit rows, and an optional opening-balance row is added. When the detailed view is off,
' ConsolidateDT merges multi-line sales entries. A running balance is computed over the sorted
' view. The preview, export and grid-selection handlers rely on the dataSortView and DtRep fields
' that this pass leaves behind.
Imports ADODB

Public Class frmRepLedger
    ''' <summary>
    ''' Sorted view bound to the grid and reused as the report data source, so the preview only has
    ''' data after btnShow_Click has run.
    ''' </summary>
    Private dataSortView As DataView
    ''' <summary>
    ''' Maps account number to name for filling the Name column; key -1 holds the opening-balance
    ''' label.
    ''' </summary>
    Private AccDict As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Kept so ClearGrid can empty the bound rows whenever either date picker changes.
    ''' </summary>
    Private DtRep As DataTable
    Private dtAcc As DataTable
    Private ReportHeading As String

    ''' <summary>
    ''' Fills the account combo from Accounts, excluding a fixed set of account numbers chosen by
    ''' G_TaxSystem. Any other setting leaves WhereTaxSystem as Nothing, which concatenates as
    ''' empty, so no accounts are filtered.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim WhereTaxSystem As String
        If G_TaxSystem.Equals("OFF") Then 'only off
            WhereTaxSystem = " Where Acc_no not in (29,34,35,36,37,38,39,40,41) "
        ElseIf G_TaxSystem.Equals("VAT") Then ' VAt Only
            WhereTaxSystem = " Where Acc_no not in (35,36,37,38,39,40,41) "
        ElseIf G_TaxSystem.Equals("GST") Then 'GST Only
            WhereTaxSystem = " Where Acc_no not in (29,34) "
        End If
        dtAcc = GetDatatable("Select Acc_no,Acc_Name,Address,Phone,phone2 from Accounts  " & WhereTaxSystem & " order by acc_name", cnnAcc)
        dtAcc.DefaultView.Sort = "Acc_Name"
        Me.cmbAccount.ValueMember = "Acc_No"
        Me.cmbAccount.DisplayMember = "Acc_Name"
        Me.cmbAccount.DataSource = dtAcc
        ' Starts with no selection so btnShow_Click's SelectedIndex check forces the user to pick
        ' an account.
        Me.cmbAccount.SelectedIndex = -1
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim AccNo As Integer = 0
        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Return
        End If
        ReportHeading = "Ledger Report From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")
        If cmbAccount.SelectedIndex >= 0 Then
            AccNo = Val(cmbAccount.SelectedValue.ToString)
        Else
            MsgBox("Please Select a valid Account", MsgBoxStyle.Exclamation, "Invalid Entry")
            cmbAccount.Focus()
            Return
        End If

        ReportHeading += "  (Account : " & cmbAccount.Text & ")"
        Cursor = Cursors.WaitCursor
        Dim Dt As DataTable
        ' Rebuilt on each run from all accounts, not the tax-filtered list, so counter-accounts
        ' hidden from the combo still get names.
        AccDict.Clear()
        Dt = GetDatatable("Select acc_no,Acc_name from Accounts", cnnAcc)
        AccDict.Add(-1, "         Open Balance:")
        Dim AccNoInt As Integer = 0
        For Each Dr In Dt.Rows
            AccNoInt = Dr("acc_no")
            ' Duplicate account numbers keep the first name seen, because Dictionary.Add would
            ' throw on a repeated key.
            If Not AccDict.ContainsKey(AccNoInt) Then
                AccDict.Add(Dr("acc_no"), Dr("acc_name"))
            End If
        Next
        Dt = Nothing
        Dim rsTemp As New DataTable("Ledger")
        Dim itemp As Integer

        Dim OB As Decimal = 0
        If Not ChkOmitOB.Checked Then
            ' The balance is taken as of the day before the From date, so it covers everything up
            ' to but not including the period.
            OB = GetAccBalance(AccNo, DateAdd(DateInterval.Day, -1, DtpFrom.Value))
        Else
            ReportHeading += "(Opening balance omitted)"
        End If

        With rsTemp
            ' Column order matters because the grid formatting below addresses columns by index: 0
            ' date, 1 voucher, 2 account, 3 name, 4 debit, 5 credit, 6 balance, 7 narration.
            .Columns.Add("Trans_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Vchr_No", Type.GetType("System.String"))
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Name", Type.GetType("System.String"))
            .Columns.Add("Debit", Type.GetType("System.Double"))
            .Columns.Add("Credit", Type.GetType("System.Double"))
            .Columns.Add("Balance", Type.GetType("System.Double"))
            .Columns.Add("Narration", Type.GetType("System.String"))
            .Columns.Add("Trans_No", Type.GetType("System.String"))
            .Columns.Add("Trans_Type", Type.GetType("System.String"))
        End With


        PrepareLedger("ACC_Trans", rsTemp, AccNo, DtpFrom.Value, Dtpto.Value)

        Me.btnShow.Text = "Refresh"
        Dim tempDr As DataRow
        'Print open balance and other account balance
        If OB <> 0 Then
            tempDr = rsTemp.NewRow

            tempDr("acc_no") = -1
            tempDr("Name") = "            Open Balance:"
            tempDr("DEBIT") = IIf(OB >= 0, OB, 0)
            tempDr("CREDIT") = IIf(OB < 0, -OB, 0)
            tempDr("NARRATION") = ""
            tempDr("Trans_Type") = ""
            rsTemp.Rows.Add(tempDr)
        End If

        dataSortView = New DataView(rsTemp)
        DtRep = rsTemp
        ' The opening row has no Trans_Date, and DataView sorts DBNull before any value in
        ' ascending order, so that row comes first and seeds the running balance.
        dataSortView.Sort = "Trans_date ASC, Vchr_No ASC "

        ' OB is reused here as the running balance accumulator, so it must restart at zero.
        OB = 0
        If Not ChkDetailedView.Checked Then
            ' Runs after the view is created. Rows deleted and accepted inside ConsolidateDT drop
            ' out of dataSortView as well.
            ConsolidateDT(rsTemp)
        End If

        ' Running balance is debit minus credit, with nulls taken as zero. For example, opening
        ' 500, then debit 200 gives 700, then credit 300 gives 400.
        For itemp = 0 To dataSortView.Count - 1
            OB = CDec(OB + IIf(IsDBNull(dataSortView(itemp).Item("Debit")), 0, dataSortView(itemp).Item("Debit")))
            OB = CDec(OB - IIf(IsDBNull(dataSortView(itemp).Item("Credit")), 0, dataSortView(itemp).Item("Credit")))
            dataSortView(itemp).Item("Balance") = OB
            ' Rows from PrepareLedger carry no Name, so they take it from AccDict by
            ' counter-account. Consolidated and opening rows already have a name and are left as
            ' set.
            If Isempty(dataSortView(itemp).Item("Name")) Then
                If AccDict.ContainsKey(dataSortView(itemp).Item("Acc_no")) Then
                    dataSortView(itemp).Item("Name") = AccDict(dataSortView(itemp).Item("Acc_no"))
                Else
                    dataSortView(itemp).Item("Name") = "********" & dataSortView(itemp).Item("Acc_no") & "-(missing)*******"
                End If
            End If
        Next itemp
        ' Columns are cleared first so the grid regenerates them from the view's schema, keeping
        ' the index-based formatting below aligned.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dataSortView
        rsTemp.Dispose()

        DataGridView1.Columns(0).Width = 85
        DataGridView1.Columns(0).DefaultCellStyle.Format = DateFormat

        DataGridView1.Columns(1).Width = 70
        DataGridView1.Columns(2).Width = 50
        DataGridView1.Columns(3).Width = 225
        DataGridView1.Columns(4).Width = 75
        DataGridView1.Columns(4).DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'appear at right
        DataGridView1.Columns(5).Width = 75
        DataGridView1.Columns(5).DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).Width = 75
        DataGridView1.Columns(6).DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).Width = 350


        btnPreview.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Groups rows by Trans_No. For groups of more than one row whose Trans_Type contains "Sales"
    ''' or "Service Bill", the first row is kept and the rest are deleted. The first row is
    ''' rewritten with the net amount.
    ''' </summary>
    Private Sub ConsolidateDT(ByRef tempdt As DataTable)
        Dim rs() As DataRow
        Dim sumDR As Decimal = 0
        Dim sumCR As Decimal = 0
        Dim netBalance As Decimal = 0
        Dim dtView As DataTable = tempdt.DefaultView.ToTable(True, "Trans_No")
        For i As Int32 = 0 To dtView.Rows.Count - 1
            ' Trans_No is quoted directly into the filter expression, so the value must not
            ' contain a single quote.
            rs = tempdt.Select(" Trans_No='" & dtView.Rows(i).Item("Trans_No") & "'")
            If rs.Length > 1 Then
                If rs(0).Item("Trans_Type").ToString.Contains("Sales") Or rs(0).Item("Trans_Type").ToString.Contains("Service Bill") Then
                    sumDR = 0 : sumCR = 0
                    For j As Int32 = 0 To rs.Length - 1
                        If Not IsDBNull(rs(j).Item("Debit")) Then sumDR += rs(j).Item("Debit")
                        ' Credits are subtracted from sumDR itself, so sumDR holds the net. For
                        ' example, debit 1000 with credits 100 and 50 gives 850, and the kept row
                        ' shows Debit 850 with no credit.
                        If Not IsDBNull(rs(j).Item("Credit")) Then sumDR -= rs(j).Item("Credit")
                        If j <> 0 Then rs(j).Delete()
                    Next
                    ' A net of zero clears both amounts but leaves the row's name and narration as
                    ' they were.
                    If sumDR <> 0 Then
                        netBalance = sumDR
                        If netBalance > 0 Then
                            rs(0).Item("Credit") = DBNull.Value
                            rs(0).Item("Debit") = netBalance
                        Else
                            rs(0).Item("Credit") = Math.Abs(netBalance)
                            rs(0).Item("Debit") = DBNull.Value
                        End If
                        rs(0).Item("Name") = rs(0).Item("Trans_Type") + "[Multiple Entries]"
                        rs(0).Item("Narration") = rs(0).Item("Trans_Type") & " Vchr#: " & rs(0).Item("Vchr_No")
                    Else
                        rs(0).Item("Credit") = DBNull.Value
                        rs(0).Item("Debit") = DBNull.Value
                    End If
                End If
            End If
        Next
        ' Commits the deletions so the deleted rows are removed from the table and the view rather
        ' than left in the Deleted state.
        tempdt.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Makes one row per transaction in MtableName where the account is the debit side, then one
    ''' per transaction where it is the credit side. In each case Acc_No holds the other account.
    ''' The date filter reads the pickers directly.
    ''' </summary>
    Private Sub PrepareLedger(ByVal MtableName As String, ByRef TempRs As DataTable, ByVal LaccNo As Short, ByVal StarDate As Date, ByVal EndDate As Date)
        Dim tmpdt, oneRow As DataRow
        Dim tdt As DataTable
        tdt = GetDatatable("Select * from " & MtableName & " where amount is not null and DRACC_NO=" & LaccNo & " and trans_date between " & DateStr(Me.DtpFrom.Value) & " and " & DateStr(Me.Dtpto.Value), cnnAcc)

        For Each oneRow In tdt.Rows
            tmpdt = TempRs.NewRow

            tmpdt("TRANS_DATE") = oneRow("TRANS_DATE")
            ' Trans_No joins the raw type and the number padded to five digits, for example number
            ' 42 becomes "-00042" after the type. ConsolidateDT and the double-click open rely on
            ' this key.
            tmpdt("TRANS_NO") = oneRow("Trans_Type") & "-" & Format(oneRow("TRANS_NO"), "00000")
            tmpdt("ACC_NO") = oneRow("CRACC_NO")
            tmpdt("DEBIT") = oneRow("AMOUNT")
            tmpdt("NARRATION") = oneRow("NARRATION")
            tmpdt("Vchr_No") = oneRow("Vchr_No")
            ' Trans_Type holds the display name from GetVoucherName, which is what ConsolidateDT
            ' searches for "Sales".
            tmpdt("Trans_Type") = GetVoucherName(oneRow("Trans_Type"))
            TempRs.Rows.Add(tmpdt)
        Next
        tdt = Nothing

        tdt = GetDatatable("Select * from " & MtableName & " where amount is not null and CRACC_NO=" & LaccNo & " and trans_date between " & DateStr(Me.DtpFrom.Value) & " and " & DateStr(Me.Dtpto.Value), cnnAcc)
        For Each oneRow In tdt.Rows
            tmpdt = TempRs.NewRow
            tmpdt("TRANS_DATE") = oneRow("TRANS_DATE")
            tmpdt("TRANS_NO") = oneRow("Trans_Type") & "-" & Format(oneRow("TRANS_NO"), "00000")
            tmpdt("ACC_NO") = oneRow("DRACC_NO")
            tmpdt("CREDIT") = oneRow("AMOUNT")
            tmpdt("NARRATION") = oneRow("NARRATION")
            tmpdt("Vchr_No") = oneRow("Vchr_No")
            tmpdt("Trans_Type") = GetVoucherName(oneRow("Trans_Type"))
            TempRs.Rows.Add(tmpdt)
        Next
        tdt = Nothing
    End Sub

    Private Sub frmRepLedger_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmRepLedger_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub

    Private Sub frmRepLedger_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Me.DtpFrom.Value = Today
        Me.Dtpto.Value = Today
        Me.DtpFrom.Format = DateTimePickerFormat.Custom
        Me.Dtpto.Format = DateTimePickerFormat.Custom

        Me.DtpFrom.CustomFormat = DateFormat
        Me.Dtpto.CustomFormat = DateFormat
        Me.MdiParent = frmHome
        Call LoadAccounts()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim Rptrdlc As String
        Dim Currency As String
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim Heading As String

        Rptrdlc = AssemblyName & ".RepLedger.rdlc"

        Currency = G_Currency
        Cursor = Cursors.WaitCursor
        Try
            Dim Alist As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' The preview heading notes "Net Transaction Only" when the opening balance is
            ' omitted, while the grid heading used for export says so in its own wording.
            Heading = Me.cmbAccount.Text & "  ACCOUNT  From " & Format(Me.DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Me.Dtpto.Value, "dd-MMM-yyyy") & IIf(Me.ChkOmitOB.Checked, " (Net Transaction Only)", "")


            Alist.Add(New Microsoft.Reporting.WinForms.ReportParameter("Heading", Heading))
            Alist.Add(New Microsoft.Reporting.WinForms.ReportParameter("CompanyName", ActiveCompany.Name))
            Alist.Add(New Microsoft.Reporting.WinForms.ReportParameter("DFormat", DateFormat))
            Alist.Add(New Microsoft.Reporting.WinForms.ReportParameter("AmountFormat", Amountformat))

            Alist.Add(New Microsoft.Reporting.WinForms.ReportParameter("Currency", Currency))


            Dim ViewerForm As New frmReportviewer
            ViewerForm.ReportViewer1.LocalReport.EnableExternalImages = True
            ViewerForm.ReportViewer1.LocalReport.ReportEmbeddedResource = Rptrdlc
            ' Must match the dataset name defined inside the embedded RDLC, or the report finds no
            ' data.
            datasource.Name = "DataSet1_Ledger" 'This refers to the dataset name in the RDLC file 
            datasource.Value = dataSortView
            ViewerForm.ReportViewer1.LocalReport.DataSources.Add(datasource)
            ' Parameter names must exist in the RDLC, otherwise SetParameters throws and the Catch
            ' shows the message.
            ViewerForm.ReportViewer1.LocalReport.SetParameters(Alist)
            ViewerForm.Show()

            ViewerForm.ReportViewer1.RefreshReport()
            Cursor = Cursors.Default

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        ClearGrid()
    End Sub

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
            Dim TmpDocNo As String
            TmpDocNo = DataGridView1.Rows(e.RowIndex).Cells("Trans_No").Value

            ' Reopens the accounts connection if it was closed before opening the document
            ' identified by the row's Trans_No.
            If cnnAcc.State = ConnectionState.Closed Then OpenBillDB()

            If Not IsDBNull(TmpDocNo) Then Call OpenDoc(TmpDocNo)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ExporttoExcelDG(ReportHeading, DataGridView1, 0)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        Me.StatusStrip1.Items.Item(0).Text = ""
        Me.StatusStrip1.Items.Item(1).Text = ""
        Me.StatusStrip1.Items.Item(2).Text = ""
        Dim MLngTotal As Double = 0
        ' Totals appear only for a multi-cell selection. Each value goes through Val, so for
        ' example cells 100 and 250 show Total 350, Average 175, Count 2.
        If DataGridView1.SelectedCells.Count <= 1 Then
            Exit Sub
        Else
            For uggNdx As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                Try
                    MLngTotal = MLngTotal + Val(DataGridView1.SelectedCells(uggNdx).Value)
                Catch ex As Exception

                End Try
            Next
            Me.StatusStrip1.Items.Item(0).Text = "Total : " & Format(Math.Round(MLngTotal, 2), Amountformat)
            Me.StatusStrip1.Items.Item(1).Text = " Average : " & Format(Math.Round(MLngTotal / DataGridView1.SelectedCells.Count, 2), Amountformat)
            Me.StatusStrip1.Items.Item(2).Text = " Count : " & DataGridView1.SelectedCells.Count
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCustSearch_Click(sender As Object, e As EventArgs) Handles btnCustSearch.Click
        Call HelpCustomer("", Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            ' HelpCustomer leaves the chosen account number in the shared HelpSelectStr. Setting
            ' SelectedValue selects the matching combo item.
            cmbAccount.SelectedValue = CInt(HelpSelectStr)
        End If
    End Sub
End Class
