' Builds a day summary of ledger postings for a chosen date range, shows it in the grid and can
' pass the same rows to a local RDLC report. An account can be picked through the code box, the
' search button or F1, and the name is shown in lblName. lblName.Tag holds that account's signed
' opening balance. btnShow_Click fetches account names, calls PrepareDaySum to fill a fresh table,
' then works out a running balance and fills missing names. It binds the table through
' dataSortView. dsp keeps that table so that changing the account or either date can empty the
' grid. Button1_Click reports from dataSortView, so it shows whatever the last Show produced.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Public Class FrmAccRepDaySum
    ''' <summary>
    ''' Holds the one table built by the last Show; the account and date handlers empty its rows so
    ''' results from an earlier selection are not left on screen.
    ''' </summary>
    Private dsp As New DataSet
    ''' <summary>
    ''' Sorted view over the Show table; both the grid and the printed report read from it.
    ''' </summary>
    Private dataSortView As DataView
    ''' <summary>
    ''' Maps account number to name for filling in the Name column; filled and cleared inside each
    ''' btnShow_Click run.
    ''' </summary>
    Private AccDict As New Dictionary(Of Integer, String)
    Private Sub Searchmembtn_Click(sender As Object, e As EventArgs) Handles btnSearchAcc.Click
        ' HelpSelectStr is read once HelpAccounts returns; when it is empty the current code and
        ' label are left as they were.
        HelpAccounts("", Me, btnSearchAcc.Left, btnSearchAcc.Top)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            lblName.Text = ""
            If AccCheck(codetxt.Text, "E") Then
                lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                ' Credit opening balances are stored negated, so 500 with type CR becomes -500 and
                ' 500 with type DR stays 500.
                lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type.ToUpper = "CR", -1, 1)
                ' Rows are emptied, not rebuilt; the grid stays bound to the view but shows
                ' nothing until Show runs again.
                If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
            End If
        End If
    End Sub

    Private Sub codetxt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codetxt.KeyPress
        ' Character 13 is Enter; marking it handled stops the default beep and newline handling.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Isempty(codetxt.Text) Then
                ' An empty code opens the search list instead of validating.
                btnSearchAcc.PerformClick()
            Else
                ' The text is reduced with Val before CInt, so input such as "12abc" is looked up
                ' as 12.
                If AccCheck(CInt(Val(codetxt.Text)), "E", True) Then
                    lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                    lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type.ToUpper = "CR", -1, 1)
                    If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
                    ' Moves focus to the next control only when the typed code matched an account.
                    ProcessTabKey(True)
                Else
                    ' On a failed match, the typed text is passed to the search helper and its
                    ' pick replaces the code.
                    HelpAccounts(codetxt.Text, Me, btnSearchAcc.Left, btnSearchAcc.Top)
                    If Not Isempty(HelpSelectStr) Then
                        codetxt.Text = HelpSelectStr
                        lblName.Text = ""
                        If AccCheck(CInt(Val(codetxt.Text)), "E") Then
                            lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                            lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type.ToUpper = "CR", -1, 1)
                            If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub codetxt_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles codetxt.KeyUp
        ' F1 opens the same search as the button but passes along whatever is already typed.
        If e.KeyCode = Keys.F1 Then
            HelpAccounts(codetxt.Text, Me, btnSearchAcc.Left, btnSearchAcc.Top)
            If Not Isempty(HelpSelectStr) Then
                codetxt.Text = HelpSelectStr
                lblName.Text = ""
                If AccCheck(CInt(Val(codetxt.Text)), "E") Then
                    lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                    lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type.ToUpper = "CR", -1, 1)
                    If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub codetxt_Validating(sender As Object, e As CancelEventArgs) Handles codetxt.Validating
        ' The label is blanked first, so an empty or unmatched code leaves no stale name when
        ' focus leaves the box.
        lblName.Text = ""
        If Not Isempty(codetxt.Text) Then
            If AccCheck(CInt(Val(codetxt.Text)), "E") Then
                lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                ' A blank sub_code leaves a leading dash, as in "-Cash"; that dash is removed to
                ' give "Cash".
                If Mid(lblName.Text, 1, 1) = "-" Then lblName.Text = Mid(lblName.Text, 2)
                lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type.ToUpper = "CR", -1, 1)
                If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
            End If
        End If
    End Sub


    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' A range whose end is before its start is rejected before any query runs; equal dates are
        ' allowed.
        If Dtpto.Value < DtpFrom.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        If AccCheck(CInt(Val(codetxt.Text)), "E", True) Then
            lblName.Text = AccValues.sub_code & "-" & AccValues.Name
            If Mid(lblName.Text, 1, 1) = "-" Then lblName.Text = Mid(lblName.Text, 2)
            lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
        Else
            codetxt.Text = ""
            lblName.Text = ""
        End If
        ' The code box and label are blanked here regardless of the lookup result, so the
        ' PrepareDaySum call below takes its all-accounts branch.
        codetxt.Text = ""
        lblName.Text = ""
        btnShow.Text = "Refresh"
        If Mid(lblName.Text, 1, 1) = "-" Then lblName.Text = Mid(lblName.Text, 2)
        Me.Cursor = Cursors.WaitCursor
        ProgressBar1.Visible = "True"
        ProgressBar1.Value = 5
        AccDict.Clear()
        Dim dt As DataTable
        dt = Functions.GetDatatable("Select acc_no,Acc_name from Accounts", cnnAcc)
        Dim accno As Integer = 0
        ' Key -1 is not an account number taken from the table, so this opening-balance caption
        ' never clashes with a real account.
        AccDict.Add(-1, "         Open Balance:")
        For Each row In dt.Rows
            accno = row("acc_no")
            ' Repeated acc_no values keep the first name read; Add would throw on a duplicate key.
            If AccDict.ContainsKey(accno) = False Then
                AccDict.Add(row("acc_no"), row("acc_name"))
            End If
        Next
        dt = Nothing
        ProgressBar1.Value = 10
        ' Column names here must match the ones PrepareDaySum writes and the ones the grid
        ' formatting below looks up.
        Dim TmpTab As New DataTable("Ledger")
        Dim LOpen As Double = codetxt.Tag
        With TmpTab
            .Columns.Add("Trans_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Vchr_No", Type.GetType("System.String"))
            .Columns.Add("ToBy", Type.GetType("System.String"))
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Name", Type.GetType("System.String"))
            .Columns.Add("Debit", Type.GetType("System.Decimal"))
            .Columns.Add("Credit", Type.GetType("System.Decimal"))
            .Columns.Add("Balance", Type.GetType("System.Decimal"))
            .Columns.Add("Narration", Type.GetType("System.String"))
            .Columns.Add("Trans_No", Type.GetType("System.String"))
        End With
        ProgressBar1.Value = 15
        ' LaccNo is a Short, so the Val result must fit in 16 bits when it is passed in.
        PrepareDaySum("ACC_Trans", TmpTab, Val(codetxt.Text), DtpFrom.Value, Dtpto.Value, LOpen)
        LOpen += lblName.Tag
        LOpen = 0
        dataSortView = New DataView(TmpTab)
        dataSortView.Sort = "Trans_date ASC"
        ' The running balance starts from zero over the sorted rows; the opening balance is not
        ' added in.
        LOpen = 0
        Dim kk As Integer = 0
        ' Walks the rows in date order, adding Debit and subtracting Credit; for example, a debit
        ' of 100 then a credit of 30 give balances 100 and 70. Null amounts count as 0.
        For kk = 0 To dataSortView.Count - 1
            LOpen += IIf(IsDBNull(dataSortView(kk).Item("Debit")), 0, dataSortView(kk).Item("Debit"))
            LOpen -= IIf(IsDBNull(dataSortView(kk).Item("Credit")), 0, dataSortView(kk).Item("Credit"))
            dataSortView(kk).Item("Balance") = LOpen
            ' Rows built in the all-accounts branch of PrepareDaySum carry no name, and joined
            ' names can be null or empty; those rows are filled from AccDict.
            If IsDBNull(dataSortView(kk).Item("Name")) Then
                If AccDict.ContainsKey(dataSortView(kk).Item("Acc_no")) Then
                    dataSortView(kk).Item("Name") = AccDict.Item(dataSortView(kk).Item("Acc_no"))
                Else
                    ' An account number with no entry in Accounts gets a visible marker such as
                    ' "********12-(missing)*******" rather than a blank name.
                    dataSortView(kk).Item("Name") = "********" & dataSortView(kk).Item("Acc_no") & "-(missing)*******"
                End If
            Else
                If Isempty(dataSortView(kk).Item("Name")) Then
                    If AccDict.ContainsKey(dataSortView(kk).Item("Acc_no")) Then
                        dataSortView(kk).Item("Name") = AccDict.Item(dataSortView(kk).Item("Acc_no"))
                    Else
                        dataSortView(kk).Item("Name") = "********" & dataSortView(kk).Item("Acc_no") & "-(missing)*******"
                    End If
                End If
            End If
        Next
        AccDict.Clear()
        ' The earlier table is dropped and the new one added, so dsp.Tables(0) is the table the
        ' date and account handlers clear.
        dsp.Tables.Clear()
        dsp.Tables.Add(TmpTab)
        ' Clearing the columns lets the grid generate them again from the new view; the lookups by
        ' column name below depend on those generated columns.
        DG1.Columns.Clear()
        ProgressBar1.Value = 100
        DG1.DataSource = dataSortView
        TmpTab.Dispose()
        DG1.Columns("Trans_Date").Width = 75
        DG1.Columns("Trans_Date").DefaultCellStyle.Format = DateFormat
        DG1.Columns("ToBy").Width = 25
        DG1.Columns("ToBy").HeaderText = ""
        DG1.Columns("Vchr_No").Width = 70
        DG1.Columns("Acc_No").Width = 50
        ' Acc_No is moved to display after the other columns rather than at its position in the
        ' table.
        DG1.Columns("Acc_No").DisplayIndex = 9
        DG1.Columns("Name").Width = 300
        DG1.Columns("Debit").Width = 75
        DG1.Columns("Debit").DefaultCellStyle.Format = Amountformat
        DG1.Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG1.Columns("Credit").Width = 75
        DG1.Columns("Credit").DefaultCellStyle.Format = Amountformat
        DG1.Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG1.Columns("Balance").Width = 75
        DG1.Columns("Balance").DefaultCellStyle.Format = Amountformat
        DG1.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG1.Columns("Narration").Width = 240
        Button1.Enabled = "True"
        DG1.Columns("Vchr_No").Visible = False
        DG1.Columns("Balance").Visible = False
        ProgressBar1.Value = 100
        Me.Cursor = Cursors.Default
        ProgressBar1.Visible = "False"
    End Sub

    ''' <summary>
    ''' Fills TempRs with one row per counter-account per date per side. A later transaction
    ''' matching an existing row adds its amount, blanks Narration and sets Trans_No and Vchr_No to
    ''' "--". For example, debits of 100 and 50 against account 12 on the same day become one row
    ''' with Debit 150 and Trans_No "--". OpenBal is accepted but not changed here.
    ''' </summary>
    Private Sub PrepareDaySum(ByVal MtableName As String, ByRef TempRs As DataTable, ByVal LaccNo As Short, ByVal StarDate As Date, ByVal EndDate As Date, ByRef OpenBal As Double)
        Dim row As DataRow
        Dim drs() As DataRow
        Dim dtl As DataTable
        Dim strq As String = ""
        ' With a code entered, only transactions touching LaccNo are read, and names come from the
        ' join on the other side's account.
        If Not Isempty(codetxt.Text) Then           'when Individual ledger select
            ' Transactions debiting the selected account are joined to Accounts on the credit
            ' account, so each row names the counter-account and is shown as "To" with the amount
            ' in Debit.
            dtl = Functions.GetDatatable("Select " & MtableName & ".TRANS_DATE," & MtableName & ".TRANS_NO, " & MtableName & ".DRACC_NO," & MtableName & ".CRACC_NO," & MtableName & ".AMOUNT," & MtableName & ".VCHR_NO," & MtableName & ".NARRATION,TRANS_TYPE,ACCOUNTS.ACC_NAME " & " from " & MtableName & " LEFT JOIN ACCOUNTS ON " & MtableName & ".CRACC_NO=ACCOUNTS.ACC_NO where amount is not null and DRACC_NO=" & LaccNo & " and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)
            For Each itr As DataRow In dtl.Rows
                ' The filter looks for an existing debit row for the same counter-account and
                ' date; requiring debit >0 keeps debit and credit rows for one account apart.
                strq = "Acc_no=" & itr("CRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "yyyy/MM/dd") & "# and debit >0 "
                drs = TempRs.Select(strq)
                If drs.Count = 0 Then
                    row = TempRs.NewRow
                    row("TRANS_DATE") = itr("TRANS_DATE")
                    ' Type and number are joined with the number padded to five digits, so type X
                    ' and number 42 give "X-00042".
                    row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                    row("ACC_NO") = itr("CRACC_NO")
                    row("ToBy") = "To"
                    row("DEBIT") = itr("AMOUNT")
                    row("NAME") = itr("ACC_NAME")
                    row("NARRATION") = itr("NARRATION")
                    row("Vchr_No") = itr("Vchr_No")
                    TempRs.Rows.Add(row)
                Else
                    row = drs(0)
                    With row
                        ' Adds onto the existing row in place; because that row is already in
                        ' TempRs, nothing needs to be added again.
                        row("DEBIT") = .Item("DEBIT") + itr("AMOUNT")
                        row("NARRATION") = ""
                        row("TRANS_NO") = "--"
                        row("Vchr_No") = "--"
                    End With
                End If
            Next
            dtl = Nothing
            ' The mirror query: transactions crediting the selected account, joined on the debit
            ' account and shown as "By" with the amount in Credit.
            dtl = Functions.GetDatatable("Select " & MtableName & ".TRANS_DATE," & MtableName & ".TRANS_NO, " & MtableName & ".DRACC_NO," & MtableName & ".CRACC_NO," & MtableName & ".AMOUNT," & MtableName & ".VCHR_NO," & MtableName & ".NARRATION,TRANS_TYPE,ACCOUNTS.ACC_NAME " & " from " & MtableName & " LEFT JOIN ACCOUNTS ON " & MtableName & ".DRACC_NO=ACCOUNTS.ACC_NO where amount is not null and CRACC_NO=" & LaccNo & " and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)
            For Each itr As DataRow In dtl.Rows
                strq = "Acc_no=" & itr("DRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "MM/dd/yyyy") & "# and credit >0 "
                drs = TempRs.Select(strq)
                If drs.Count = 0 Then
                    row = TempRs.NewRow
                    row("TRANS_DATE") = itr("TRANS_DATE")
                    row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                    row("ACC_NO") = itr("DRACC_NO")
                    row("NAME") = itr("ACC_NAME")
                    row("ToBy") = "By"
                    row("CREDIT") = itr("AMOUNT")
                    row("NARRATION") = itr("NARRATION")
                    row("Vchr_No") = itr("Vchr_No")
                    TempRs.Rows.Add(row)
                Else
                    row = drs(0)
                    row("TRANS_NO") = "--"
                    With row
                        row("CREDIT") = .Item("CREDIT") + itr("AMOUNT")
                        row("NARRATION") = ""
                        row("Vchr_No") = "--"
                    End With
                End If
            Next
            dtl = Nothing
        Else
            ' With no code entered, every transaction in the range is read without names;
            ' btnShow_Click fills the names later from AccDict.
            dtl = Functions.GetDatatable("Select TRANS_DATE,TRANS_NO,DRACC_NO,CRACC_NO,AMOUNT,VCHR_NO,NARRATION,TRANS_TYPE " & " from " & MtableName & " where amount is not null " & " and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)
            For Each itr As DataRow In dtl.Rows
                ' When the debit account is 1001, a single "To" debit row is made under the credit
                ' account and no credit row is made for 1001.
                If itr("DRACC_NO") = 1001 Then
                    strq = "Acc_no=" & itr("CRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "yyyy/MM/dd") & "# and debit >0 "
                    drs = TempRs.Select(strq)
                    If drs.Count = 0 Then
                        row = TempRs.NewRow
                        row("TRANS_DATE") = itr("TRANS_DATE")
                        row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                        row("ACC_NO") = itr("CRACC_NO")
                        row("ToBy") = "To"
                        row("DEBIT") = itr("AMOUNT")
                        row("NARRATION") = itr("NARRATION")
                        row("Vchr_No") = itr("Vchr_No")
                        TempRs.Rows.Add(row)
                    Else
                        row = drs(0)
                        With row
                            row("DEBIT") = .Item("DEBIT") + itr("AMOUNT")
                            row("NARRATION") = ""
                            row("TRANS_NO") = "--"
                            row("Vchr_No") = "--"
                        End With
                    End If
                ElseIf itr("CRACC_NO") = 1001 Then
                    strq = "Acc_no=" & itr("DRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "yyyy/MM/dd") & "# and credit >0 "
                    drs = TempRs.Select(strq)
                    If drs.Count = 0 Then
                        row = TempRs.NewRow
                        row("TRANS_DATE") = itr("TRANS_DATE")
                        row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                        row("ACC_NO") = itr("DRACC_NO")
                        row("ToBy") = "By"
                        row("CREDIT") = itr("AMOUNT")
                        row("NARRATION") = itr("NARRATION")
                        row("Vchr_No") = itr("Vchr_No")
                        TempRs.Rows.Add(row)
                    Else
                        row = drs(0)
                        row("TRANS_NO") = "--"
                        With row
                            row("CREDIT") = .Item("CREDIT") + itr("AMOUNT")
                            row("NARRATION") = ""
                            row("Vchr_No") = "--"
                        End With
                    End If
                Else
                    ' For any other pair, a debit row is made under the credit account.
                    strq = "Acc_no=" & itr("CRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "yyyy/MM/dd") & "# and debit >0 "
                    drs = TempRs.Select(strq)
                    If drs.Count = 0 Then
                        row = TempRs.NewRow
                        row("TRANS_DATE") = itr("TRANS_DATE")
                        row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                        row("ACC_NO") = itr("CRACC_NO")
                        row("DEBIT") = itr("AMOUNT")
                        row("ToBy") = "To"
                        row("NARRATION") = itr("NARRATION")
                        row("Vchr_No") = itr("Vchr_No")
                        TempRs.Rows.Add(row)
                    Else
                        row = drs(0)
                        With row
                            row("DEBIT") = .Item("DEBIT") + itr("AMOUNT")
                            row("NARRATION") = ""
                            row("TRANS_NO") = "--"
                            row("Vchr_No") = "--"
                        End With
                    End If

                    ' The same transaction also makes a credit row under the debit account, so it
                    ' appears on both sides of the summary.
                    strq = "Acc_no=" & itr("DRACC_NO") & " and TRANS_DATE = #" & Format(itr("trans_date"), "yyyy/MM/dd") & "# and credit >0 "
                    drs = TempRs.Select(strq)
                    If drs.Count = 0 Then
                        row = TempRs.NewRow
                        row("TRANS_DATE") = itr("TRANS_DATE")
                        row("TRANS_NO") = itr("TRANS_TYPE") & "-" & Format(itr("TRANS_NO"), "00000")
                        row("ACC_NO") = itr("DRACC_NO")
                        row("CREDIT") = itr("AMOUNT")
                        row("ToBy") = "By"
                        row("NARRATION") = itr("NARRATION")
                        row("Vchr_No") = itr("Vchr_No")
                        TempRs.Rows.Add(row)
                    Else
                        row = drs(0)
                        row("TRANS_NO") = "--"
                        With row
                            row("CREDIT") = .Item("CREDIT") + itr("AMOUNT")
                            row("NARRATION") = ""
                            row("Vchr_No") = "--"
                        End With
                    End If
                End If
            Next
            dtl = Nothing
        End If

    End Sub

    Private Sub FrmAccRepDaybook_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors raised while disposing the form are ignored.
        On Error Resume Next
        Me.Dispose()
    End Sub

    Private Sub FrmAccRepDaybook_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character 27 is Escape, which closes the form.
        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmAccRepDaybook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' Both pickers open on today, giving a one-day range until the user changes them.
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        ' Opens the form as a child window of frmHome.
        Me.MdiParent = frmHome
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The report layout is loaded from an embedded resource named from the assembly name, so
        ' the .rdlc must be embedded under that name.
        Dim rptem As String = AssemblyName & ".RepDaySum.rdlc"
        Dim ds As New ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim vp As String
            Dim pa As New List(Of ReportParameter)
            ' The heading joins the current account label with the chosen period, both dates
            ' written in day-month name-year form.
            vp = lblName.Text & "  for the period from " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy")
            pa.Add(New ReportParameter("Heading", vp))
            pa.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            pa.Add(New ReportParameter("DFormat", DateFormat))
            pa.Add(New ReportParameter("AmountFormat", Amountformat))
            Dim frm As New frmReportviewer
            frm.ReportViewer1.LocalReport.ReportEmbeddedResource = rptem
            ' This data source name must match the dataset name defined inside the report layout,
            ' or the report finds no data.
            ds.Name = "DataSet1_DayBook"
            ' The report reads the sorted view, so it prints the same rows and order as the grid.
            ds.Value = dataSortView
            frm.ReportViewer1.LocalReport.DataSources.Add(ds)
            frm.ReportViewer1.LocalReport.SetParameters(pa)
            frm.Show()
            ' Any failure while setting up the report is shown in a message box and the cursor is
            ' reset.
            frm.ReportViewer1.RefreshReport()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Private Sub DtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DtpFrom.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ProcessTabKey(True)
        End If
    End Sub
    Private Sub DtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpFrom.ValueChanged
        ' A new start date makes the shown rows out of date, so they are emptied until Show runs
        ' again.
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub


    Private Sub Dtpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dtpto.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ProcessTabKey(True)
        End If
    End Sub
    Private Sub Dtpto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub
    Private Sub ChkOmitOB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnShow.PerformClick()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellDoubleClick
        Dim CldQ As String
        On Error GoTo L0
        ' Reading row -1, as on a header double-click, raises an error that is shown in a message
        ' box.
        CldQ = DG1.Rows(e.RowIndex).Cells("Trans_No").Value
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG1.KeyDown
        Dim CldQ As String
        If e.KeyCode = Keys.Enter Then
            On Error GoTo L0
            e.SuppressKeyPress = True
            ' Enter is suppressed so the grid does not move to the next row; a failed read goes to
            ' the message box below.
            CldQ = DG1.Rows(DG1.CurrentCell.RowIndex).Cells("Trans_No").Value
            Exit Sub
L0:
            MsgBox(Err.Description)
        End If
    End Sub
    Private Sub DataGridView1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DG1.KeyPress
    End Sub

    Private Sub ChkOmitOB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            ProcessTabKey(True)
        End If
    End Sub

    Private Sub codetxt_TextChanged(sender As Object, e As EventArgs) Handles codetxt.TextChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick
    End Sub

    ''' <summary>
    ''' Status totals appear only when more than one cell is selected. Val counts non-numeric
    ''' text as 0. For example, selecting 100.00 and 250.50 shows Total 350.50, Average 175.25 and
    ''' Count 2.
    ''' </summary>
    Private Sub DG1_SelectionChanged(sender As Object, e As EventArgs) Handles DG1.SelectionChanged
        ' Each of the three status panels is cleared first, so a one-cell selection leaves them
        ' blank.
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim tot As Double = 0
        If DG1.SelectedCells.Count > 1 Then
            For j As Integer = 0 To DG1.SelectedCells.Count - 1
                ' Null cells add nothing to the total but still count in the divisor, so 100 and
                ' an empty cell give Total 100 and Average 50.
                If Not IsDBNull(DG1.SelectedCells.Item(j).Value) Then tot += Val(DG1.SelectedCells.Item(j).Value)
            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(tot, 2), Amountformat)
            ' The average divides by every selected cell, including text cells that Val turned
            ' into 0.
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(tot / (DG1.SelectedCells.Count), 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DG1.SelectedCells.Count
        End If
    End Sub
End Class
