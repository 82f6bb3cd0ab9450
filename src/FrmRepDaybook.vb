' Builds a day-book ledger for one account over a date range, or for every transaction in the
' range when no account code is entered, then shows it in DG1 and can pass it to an RDLC report.
' The account-entry handlers (search button, Enter, F1, Validating) put the code and name in
' lblName and store the signed opening balance in lblName.Tag. They also empty the rows last
' shown, so the grid never shows results for a different account. btnShow_Click calls
' PrepareDaybook for the rows and the pre-period balance, adds an opening-balance row, sorts the
' rows by date, computes running balances, fills in missing names and binds the result. Button1
' prints the same dataSortView, so it relies on btnShow_Click having run first.
Imports Microsoft.Reporting.WinForms
Public Class FrmRepDaybook
    ''' <summary>
    ''' Holds only the table last built by btnShow_Click, so Tables(0) elsewhere is that table;
    ''' clearing its rows also empties dataSortView and the grid bound to it.
    ''' </summary>
    Dim dsp As New DataSet
    ''' <summary>
    ''' Date-sorted view over the current ledger table; it is the grid's DataSource and the report's
    ''' data, and stays Nothing until btnShow_Click runs.
    ''' </summary>
    Dim dataSortView As DataView
    ''' <summary>
    ''' Account number to name lookup, rebuilt at the start of each Show and cleared at its end; key
    ''' -1 holds the opening-balance label.
    ''' </summary>
    Dim AccDict As New Dictionary(Of Integer, String)

    Private Sub Searchmembtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchAcc.Click
        HelpAccounts("", Me, btnSearchAcc.Left, btnSearchAcc.Top)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            lblName.Text = ""
            If AccCheck(codetxt.Text, "E", False) = True Then
                lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                ' Signed opening balance from the account master: a CR balance is stored negative,
                ' anything else positive, e.g. OpBalance 500 of type CR gives -500; btnShow_Click
                ' adds this to the pre-period total.
                lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
                If dsp.Tables.Count > 0 Then
                    ' A new account makes the displayed ledger stale, so its rows are dropped
                    ' until Show is pressed again.
                    dsp.Tables(0).Rows.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub codetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codetxt.KeyPress
        ' Only Enter is acted on; setting Handled stops the key being processed further as text.
        If Asc(e.KeyChar) <> Keys.Enter Then Exit Sub
        e.Handled = True
        ' An empty code behaves like clicking the search button.
        If Isempty(codetxt.Text) Then
            btnSearchAcc.PerformClick()

        ElseIf AccCheck(Val(codetxt.Text), "E", True) = True Then
            lblName.Text = AccValues.sub_code & "-" & AccValues.Name
            lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
            If dsp.Tables.Count > 0 Then
                dsp.Tables(0).Rows.Clear()
            End If
            ' Focus moves on only when the typed code matched directly; after a help search the
            ' user stays on this box.
            ProcessTabKey(True)
        Else
            ' Unmatched text is passed to the help list as its starting filter.
            HelpAccounts(codetxt.Text, Me, btnSearchAcc.Left, btnSearchAcc.Top)
            If Not Isempty(HelpSelectStr) Then
                codetxt.Text = HelpSelectStr
                lblName.Text = ""
                If AccCheck(Val(codetxt.Text), "E", False) = True Then
                    lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                    lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
                    If dsp.Tables.Count > 0 Then
                        dsp.Tables(0).Rows.Clear()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub codetxt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codetxt.KeyUp
        ' F1 opens the same help search, seeded with the current text.
        If e.KeyCode <> Keys.F1 Then Exit Sub

        HelpAccounts(codetxt.Text, Me, btnSearchAcc.Left, btnSearchAcc.Top)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            lblName.Text = ""
            If AccCheck(Val(codetxt.Text), "E", False) = True Then
                lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
                If dsp.Tables.Count > 0 Then
                    dsp.Tables(0).Rows.Clear()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Never sets e.Cancel, so an unknown code leaves the label blank but still lets focus leave;
    ''' an empty box leaves the grid untouched.
    ''' </summary>
    Private Sub codetxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles codetxt.Validating
        lblName.Text = ""
        If Not Isempty(codetxt.Text) Then
            If AccCheck(Val(codetxt.Text), "E", False) = True Then
                lblName.Text = AccValues.sub_code & "-" & AccValues.Name
                ' With an empty sub_code the label would start with a bare dash, e.g. "-Rent", so
                ' the dash is removed to give "Rent".
                If Mid(lblName.Text, 1, 1) = "-" Then
                    lblName.Text = Mid(lblName.Text, 2)
                End If
                lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)
                If dsp.Tables.Count > 0 Then
                    dsp.Tables(0).Rows.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' A reversed period stops here, before any query or change to the grid.
        If DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            DtpFrom.Focus()
            Exit Sub
        End If
        ' An unknown or empty code clears the box, label and Tag, so PrepareDaybook then takes its
        ' all-transactions branch with no master opening balance added.
        If AccCheck(Val(codetxt.Text), "E", True) = True Then
            lblName.Text = AccValues.sub_code & "-" & AccValues.Name
            If Mid(lblName.Text, 1, 1) = "-" Then
                lblName.Text = Mid(lblName.Text, 2)
            End If
            lblName.Tag = AccValues.OpBalance * IIf(AccValues.Op_Bal_Type = "CR", -1, 1)

        Else
            codetxt.Text = ""
            lblName.Text = ""
            lblName.Tag = 0
        End If
        ' After the first run the button acts as a refresh of the same report.
        btnShow.Text = "Refresh"
        If Mid(lblName.Text, 1, 1) = "-" Then
            lblName.Text = Mid(lblName.Text, 2)
        End If
        Cursor = Cursors.WaitCursor
        ProgressBar1.Visible = True
        ProgressBar1.Value = 5
        AccDict.Clear()

        ' Rebuilds the name lookup from every account; when an acc_no repeats, the first name read
        ' is kept and later ones are skipped.
        Dim REC_ACC As DataTable = GetDatatable("Select acc_no,Acc_name from Accounts", cnnAcc)
        AccDict.Add(-1, "         Open Balance:")
        Dim LACCNO As Integer = 0
        For Each MyRec In REC_ACC.Rows
            LACCNO = MyRec("acc_no")
            If Not AccDict.ContainsKey(LACCNO) Then
                AccDict.Add(MyRec!acc_no, MyRec!acc_name)
            End If
        Next
        REC_ACC = Nothing
        ProgressBar1.Value = 10
        Dim RS_Temp As DataTable = New DataTable("Ledger")
        ' Starts from codetxt.Tag converted to Double; PrepareDaybook then adds the pre-period
        ' balance to it by reference.
        Dim Mfirstbalance As Double = codetxt.Tag

        With RS_Temp
            .Columns.Add("Trans_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Vchr_No", Type.GetType("System.String"))
            .Columns.Add("ToBy", Type.GetType("System.String"))
            ' Acc_No is Int16, so account numbers placed in this table must lie between -32768 and
            ' 32767.
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Name", Type.GetType("System.String"))
            .Columns.Add("Debit", Type.GetType("System.Double"))
            .Columns.Add("Credit", Type.GetType("System.Double"))
            .Columns.Add("Balance", Type.GetType("System.Double"))
            .Columns.Add("Narration", Type.GetType("System.String"))
            .Columns.Add("Trans_No", Type.GetType("System.String"))
        End With
        ProgressBar1.Value = 15
        ' Fills RS_Temp with the period's rows and adds pre-period debits minus credits to
        ' Mfirstbalance.
        PrepareDaybook("ACC_trans", RS_Temp, Val(codetxt.Text), DtpFrom.Value, Dtpto.Value, Mfirstbalance)
        ' Example: prior debits 1200 and credits 700 give 500; a master balance of 200 CR (Tag
        ' -200) makes 300, shown below as Debit 300.
        Mfirstbalance += lblName.Tag
        ' With the omit option, no opening row is added and the running balance starts from zero;
        ' a zero balance also adds no row.
        If ChkOmitOB.Checked Then
            Mfirstbalance = 0
        ElseIf Mfirstbalance <> 0 Then
            ' The opening row has no Trans_Date; DataView sorts DBNull before any date in
            ' ascending order, so this row comes first and seeds the running balance.
            Dim newr As DataRow = RS_Temp.NewRow
            ' The -1 number marks this row as the opening balance, the same key AccDict uses for
            ' that label.
            newr("acc_no") = -1
            newr("Name") = "            Open Balance:"
            ' The sign picks the column: 300 goes to Debit, while -300 goes to Credit as 300.
            newr("DEBIT") = IIf(Mfirstbalance >= 0, Mfirstbalance, 0)
            newr("CREDIT") = IIf(Mfirstbalance < 0, Mfirstbalance * -1, 0)
            newr("NARRATION") = ""
            RS_Temp.Rows.Add(newr)
        End If
        dataSortView = New DataView(RS_Temp)
        dataSortView.Sort = "Trans_date ASC"

        ' Balances are recomputed in sorted order, so each row shows the total after it; e.g.
        ' opening Debit 300 then Credit 100 give 300 and 200.
        Mfirstbalance = 0
        For i = 0 To dataSortView.Count - 1
            Mfirstbalance += IIf(IsDBNull(dataSortView(i).Item("Debit")), 0, dataSortView(i).Item("Debit"))
            Mfirstbalance -= IIf(IsDBNull(dataSortView(i).Item("Credit")), 0, dataSortView(i).Item("Credit"))
            dataSortView(i).Item("Balance") = Mfirstbalance
            ' Names are null when the LEFT JOIN found no account and always in the
            ' all-transactions branch, so they are filled from AccDict; numbers not in it get a
            ' marked "missing" text.
            If IsDBNull(dataSortView(i).Item("Name")) Then
                If AccDict.ContainsKey(dataSortView(i).Item("Acc_no")) Then
                    dataSortView(i).Item("Name") = AccDict((dataSortView(i).Item("Acc_no")))
                Else
                    dataSortView(i).Item("Name") = "********" & dataSortView(i).Item("Acc_no") & "-(missing)*******"
                End If
            ElseIf Isempty(dataSortView(i).Item("Name")) Then
                If AccDict.ContainsKey(dataSortView(i).Item("Acc_no")) Then
                    dataSortView(i).Item("Name") = AccDict((dataSortView(i).Item("Acc_no")))
                Else
                    dataSortView(i).Item("Name") = "********" & dataSortView(i).Item("Acc_no") & "-(missing)*******"
                End If
            End If
        Next
        AccDict.Clear()
        ' Only this table is kept in dsp, which is what the row-clearing handlers rely on.
        dsp.Tables.Clear()

        dsp.Tables.Add(RS_Temp)
        ' Clearing the columns lets the grid regenerate them from the view, so the width and
        ' format settings below address them by column name.
        DG1.Columns.Clear()
        ProgressBar1.Value = 100
        DG1.DataSource = dataSortView
        RS_Temp.Dispose()

        DG1.Columns("Trans_Date").Width = 75
        DG1.Columns("Trans_Date").DefaultCellStyle.Format = DateFormat
        DG1.Columns("ToBy").Width = 25
        DG1.Columns("ToBy").HeaderText = ""

        DG1.Columns("Vchr_No").Width = 70
        DG1.Columns("Acc_No").Width = 50
        ' Display position 9 moves the account number near the right edge without changing the
        ' table's column order.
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
        ' The print button is enabled only once dataSortView holds a built ledger.
        Button1.Enabled = True
        ProgressBar1.Value = 100
        Cursor = Cursors.Default
        ProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the balance before the period to OpenBal and appends to TempRs one Debit ("To") row per
    ''' transaction debiting the account and one Credit ("By") row per transaction crediting it; the
    ''' period is read from DtpFrom and Dtpto.
    ''' </summary>
    Private Sub PrepareDaybook(ByVal MtableName As String, ByRef TempRs As DataTable, ByVal LaccNo As Int16, ByVal StarDate As Date, ByVal EndDate As Date, ByRef OpenBal As Double)

        Dim laccount As Int16
        ' With no account (LaccNo 0), the opening balance is computed for account 1001.
        If LaccNo = 0 Then laccount = 1001 Else laccount = LaccNo
        ' SUM returns null when no rows match, which the IIf below turns into 0.
        Dim REC_ACC As DataTable = GetDatatable("Select sum(amount) as Total from " & MtableName & " where amount is not null and DRACC_NO=" & laccount & " and trans_date < " & DateStr(DtpFrom.Value), cnnAcc)
        If REC_ACC.Rows.Count > 0 Then
            OpenBal += IIf(IsDBNull(REC_ACC.Rows(0).Item("Total")), 0, REC_ACC.Rows(0).Item("Total"))
        End If
        REC_ACC = Nothing
        REC_ACC = GetDatatable("Select sum(amount) as Total from " & MtableName & " where amount is not null and CRACC_NO=" & laccount & " and trans_date < " & DateStr(DtpFrom.Value), cnnAcc)
        If REC_ACC.Rows.Count > 0 Then
            OpenBal -= IIf(IsDBNull(REC_ACC.Rows(0).Item("Total")), 0, REC_ACC.Rows(0).Item("Total"))

        End If
        REC_ACC = Nothing

        Dim REC_Cust As DataTable
        Dim Newr As DataRow

        ' The branch depends on whether the code box is empty, not on LaccNo.
        If Not Isempty(codetxt.Text) Then
            ' For debits to the account, the other side is CRACC_NO, and the join on it supplies
            ' that account's name.
            REC_Cust = GetDatatable("Select " & MtableName & ".TRANS_DATE," & MtableName & ".TRANS_NO, " & MtableName & ".DRACC_NO," & MtableName & ".CRACC_NO," & MtableName & ".AMOUNT," & MtableName & ".VCHR_NO," & MtableName & ".NARRATION,TRANS_TYPE,ACCOUNTS.ACC_NAME  from " & MtableName & " LEFT JOIN ACCOUNTS ON " & MtableName & ".CRACC_NO=ACCOUNTS.ACC_NO where amount is not null and DRACC_NO=" & LaccNo & " and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)

            For Each myrec As DataRow In REC_Cust.Rows
                Newr = TempRs.NewRow
                Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                ' Transaction numbers are shown as type, dash and a five-digit zero-padded number,
                ' e.g. type X with number 42 gives "X-00042".
                Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                Newr("ACC_NO") = myrec.Item("CRACC_NO")
                Newr("ToBy") = "To"
                Newr("DEBIT") = myrec.Item("AMOUNT")
                Newr("NAME") = myrec.Item("ACC_NAME")
                Newr("NARRATION") = myrec.Item("NARRATION")
                Newr("Vchr_No") = myrec.Item("Vchr_No")
                TempRs.Rows.Add(Newr)
            Next
            REC_Cust = Nothing
            ' Mirror of the debit query: for credits to the account, the join on DRACC_NO names
            ' the other side, and the amount goes to Credit with "By".
            REC_Cust = GetDatatable("Select " & MtableName & ".TRANS_DATE," & MtableName & ".TRANS_NO, " & MtableName & ".DRACC_NO," & MtableName & ".CRACC_NO," & MtableName & ".AMOUNT," & MtableName & ".VCHR_NO," & MtableName & ".NARRATION,TRANS_TYPE,ACCOUNTS.ACC_NAME  from " & MtableName & " LEFT JOIN ACCOUNTS ON " & MtableName & ".DRACC_NO=ACCOUNTS.ACC_NO where amount is not null and CRACC_NO=" & LaccNo & " and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)

            For Each myrec As DataRow In REC_Cust.Rows
                Newr = TempRs.NewRow
                Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                Newr("ACC_NO") = myrec.Item("DRACC_NO")
                Newr("NAME") = myrec.Item("ACC_NAME")
                Newr("ToBy") = "By"
                Newr("CREDIT") = myrec.Item("AMOUNT")
                Newr("NARRATION") = myrec.Item("NARRATION")
                Newr("Vchr_No") = myrec.Item("Vchr_No")
                TempRs.Rows.Add(Newr)

            Next
            REC_Cust = Nothing
        Else
            ' No join here; names are filled from AccDict after sorting.
            REC_Cust = GetDatatable("Select TRANS_DATE,TRANS_NO,DRACC_NO,CRACC_NO,AMOUNT,VCHR_NO,NARRATION,TRANS_TYPE  from " & MtableName & " where amount is not null  and trans_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value), cnnAcc)
            For Each myrec As DataRow In REC_Cust.Rows
                ' A transaction with 1001 on the debit side gives one To row for its credit
                ' account, and 1001 on the credit side gives one By row for its debit account. Any
                ' other transaction gives both rows, e.g. 250 between two other accounts adds
                ' Debit 250 and Credit 250, leaving the running balance unchanged.
                If myrec.Item("DRACC_NO") = 1001 Then
                    Newr = TempRs.NewRow
                    Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                    Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                    Newr("ACC_NO") = myrec.Item("CRACC_NO")

                    Newr("ToBy") = "To"
                    Newr("DEBIT") = myrec.Item("AMOUNT")
                    Newr("NARRATION") = myrec.Item("NARRATION")
                    Newr("Vchr_No") = myrec.Item("Vchr_No")
                    TempRs.Rows.Add(Newr)
                ElseIf myrec.Item("CRACC_NO") = 1001 Then
                    Newr = TempRs.NewRow
                    Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                    Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                    Newr("ACC_NO") = myrec.Item("DRACC_NO")
                    Newr("ToBy") = "By"
                    Newr("CREDIT") = myrec.Item("AMOUNT")
                    Newr("NARRATION") = myrec.Item("NARRATION")
                    Newr("Vchr_No") = myrec.Item("Vchr_No")
                    TempRs.Rows.Add(Newr)
                Else
                    Newr = TempRs.NewRow
                    Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                    Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                    Newr("ACC_NO") = myrec.Item("CRACC_NO")
                    Newr("DEBIT") = myrec.Item("AMOUNT")
                    Newr("ToBy") = "To"
                    Newr("NARRATION") = myrec.Item("NARRATION")
                    Newr("Vchr_No") = myrec.Item("Vchr_No")
                    TempRs.Rows.Add(Newr)
                    Newr = TempRs.NewRow
                    Newr("TRANS_DATE") = myrec.Item("TRANS_DATE")
                    Newr("TRANS_NO") = myrec.Item("TRANS_TYPE") & "-" & Format(myrec.Item("TRANS_NO"), "00000")
                    Newr("ACC_NO") = myrec.Item("DRACC_NO")
                    Newr("CREDIT") = myrec.Item("AMOUNT")
                    Newr("ToBy") = "By"
                    Newr("NARRATION") = myrec.Item("NARRATION")
                    Newr("Vchr_No") = myrec.Item("Vchr_No")
                    TempRs.Rows.Add(Newr)
                End If
            Next
            REC_Cust = Nothing
        End If


    End Sub

    Private Sub FrmAccRepDaybook_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Errors raised while disposing the closed form are ignored.
        On Error Resume Next
        Me.Dispose()
    End Sub

    Private Sub FrmAccRepDaybook_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form; any other key is left alone.
        If Asc(e.KeyChar) <> Keys.Escape Then Exit Sub
        Me.Close()
    End Sub

    Private Sub FrmAccRepDaybook_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' Both pickers start on today, so the first Show covers a single day.
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        ' Opens inside frmHome as an MDI child.
        Me.MdiParent = frmHome
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The report is an embedded resource named after the assembly; the data source name set
        ' below must match the dataset name inside that report.
        Dim repname As String = AssemblyName & ".RepDayBook.rdlc"
        Dim rsource As New ReportDataSource
        Cursor = Cursors.WaitCursor
        Try
            Dim ReportParameters As New List(Of ReportParameter)
            ' The heading adds the period, and notes when the opening balance was omitted.
            Dim Heading As String = lblName.Text & "  for the period from " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " &
                Format(Dtpto.Value, "dd-MMM-yyyy") & IIf(ChkOmitOB.Checked, " (Net Transaction Only)", "")
            ReportParameters.Add(New ReportParameter("Heading", Heading))
            ReportParameters.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            ReportParameters.Add(New ReportParameter("DFormat", DateFormat))
            ReportParameters.Add(New ReportParameter("AmountFormat", Amountformat))
            Dim Rviewer As New frmReportviewer
            Rviewer.ReportViewer1.LocalReport.ReportEmbeddedResource = repname
            rsource.Name = "DataSet1_DayBook"
            ' Passes the sorted view, so the report shows the same rows, order and balances as the
            ' grid.
            rsource.Value = dataSortView
            Rviewer.ReportViewer1.LocalReport.DataSources.Add(rsource)
            Rviewer.ReportViewer1.LocalReport.SetParameters(ReportParameters)
            Rviewer.Show()
            ' The viewer is shown before refreshing, so it renders in its own window.
            Rviewer.ReportViewer1.RefreshReport()
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Private Sub DtpFrom_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DtpFrom.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then Exit Sub
        e.Handled = True
        ProcessTabKey(True)
    End Sub
    ''' <summary>
    ''' Changing either date empties the shown rows until Show is pressed again.
    ''' </summary>
    Private Sub DtpFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DtpFrom.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub
    Private Sub Dtpto_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Dtpto.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then Exit Sub
        e.Handled = True
        ProcessTabKey(True)
    End Sub
    Private Sub Dtpto_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub ChkOmitOB_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOmitOB.CheckedChanged
        ' Toggling the option rebuilds the ledger at once with the current account and dates.
        btnShow.PerformClick()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellDoubleClick
        On Error GoTo L0
        Dim BVchrNo As String = DG1.Rows(e.RowIndex).Cells("Trans_No").Value
        Exit Sub
L0:     MsgBox(Err.Description)
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG1.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        On Error GoTo L0
        e.SuppressKeyPress = True
        Dim BVchrNo As String = DG1.Rows(DG1.CurrentCell.RowIndex).Cells("Trans_No").Value
        Exit Sub
L0:     MsgBox(Err.Description)

    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DG1.KeyPress

    End Sub

    Private Sub ChkOmitOB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ChkOmitOB.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then Exit Sub
        e.Handled = True
        ProcessTabKey(True)
    End Sub
    ''' <summary>
    ''' Sums the selected cells with Val, so text cells such as names count as 0, and the average
    ''' divides by every selected cell, including nulls.
    ''' </summary>
    Private Sub DG1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.SelectionChanged
        StatusStrip1.Items.Item(0).Text = ""
        StatusStrip1.Items.Item(1).Text = ""
        StatusStrip1.Items.Item(2).Text = ""
        Dim Val1 As Double = 0
        ' Selecting a single cell, or none, leaves the strip blank.
        If DG1.SelectedCells.Count > 1 Then
            For i = 0 To DG1.SelectedCells.Count - 1

                ' Example: selecting cells holding 100, 50 and a null gives Total 150, Average 50
                ' and Count 3.
                If Not IsDBNull(DG1.SelectedCells(i).Value) Then Val1 += Val(DG1.SelectedCells(i).Value)
            Next
            StatusStrip1.Items.Item(0).Text = "Total : " & Format(Math.Round(Val1, 2), Amountformat)
            StatusStrip1.Items.Item(1).Text = " Average : " & Format(Math.Round(Val1 / DG1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items.Item(2).Text = " Count : " & DG1.SelectedCells.Count

        End If
    End Sub

End Class
