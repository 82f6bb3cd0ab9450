' Builds a profit and loss statement from trial-balance rows, either as one period in a single
' Amount column or as up to twelve monthly columns. Clicking Show picks the builder from the
' monthly checkbox, and either builder replaces the form-level dtDisp table and binds it to the
' grid. Each trial-balance row is tagged with its group's schedule code from acc_group, and rows
' are then pulled into sections by that code. The print button later reads dtDisp, either for a
' report viewer or, in monthly mode, for an Excel export of the grid. Double-click or Enter on a
' row opens that account's ledger.
Imports System.Data.OleDb
Public Class FrmAccRepPL
    ''' <summary>
    ''' Holds the trial-balance table as Tables(0) and, in ShowPL, the acc_group rows as Tables(1);
    ''' the date pickers clear the rows of Tables(0).
    ''' </summary>
    Dim dsp As New DataSet
    Dim dataSortView As DataView
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Monthly mode docks the form to fill its parent for the wider grid and relabels the print
        ' button, because Button1_Click exports to Excel in that mode.
        If chkMonthly.Checked Then
            ShowPLMonthly()
            Me.Dock = DockStyle.Fill
            btnPrint.Text = "Excel"
            Exit Sub
        End If
        ShowPL()
        btnPrint.Text = "Print Preview"
    End Sub
    ''' <summary>
    ''' Shared by both builders, the grid and the report. ShowPL gives it an Amount column, while
    ''' ShowPLMonthly gives it Amount_n and DispOrd1 columns instead. Button1_Click and OpenLedger
    ''' check which columns exist to tell which builder made it.
    ''' </summary>
    Dim dtDisp As DataTable
    ''' <summary>
    ''' Adds display rows to dtDisp section by section: Revenues, Cost of Sales (opening stock,
    ''' direct expenses, closing stock), Gross Profit, Indirect Income, Indirect Expenses, Net
    ''' Profit. Heading rows carry only a name, detail rows carry Acc_No and Amount, and total rows
    ''' carry only Total.
    ''' </summary>
    Private Sub ShowPL()
        Dim CmdTmp As OleDbCommand = cnnAcc.CreateCommand()
        Dim da As New OleDbDataAdapter
        Dim Rw As DataRow
        Dim RwTmp As DataRow
        dtDisp = New DataTable
        With dtDisp
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Acc_Name", Type.GetType("System.String"))
            .Columns.Add("Amount", Type.GetType("System.Decimal"))
            .Columns.Add("Total", Type.GetType("System.Decimal"))
            .Columns.Add("Grp_Code", Type.GetType("System.Int16"))
            .Columns.Add("Grp_Name", Type.GetType("System.String"))
            .Columns.Add("DispOrder", Type.GetType("System.Int16"))
        End With
        ' The from-date is only enabled when net-only is checked, so the date range is checked
        ' only in that case.
        If ChkNetOnly.Checked Then
            If DtpFrom.Value > Dtpto.Value Then
                MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
                Exit Sub
            End If
        End If
        btnShow.Text = "Refresh"
        Cursor = Cursors.WaitCursor
        Dim dtTbl As DataTable
        ' Passes the net-only flag as the third argument. The result must have grp_code, acc_no,
        ' Acc_name and Balance columns, because those are read below.
        dtTbl = GetTB(DtpFrom.Value, Dtpto.Value, ChkNetOnly.Checked, True)
        ' These two columns start empty and are filled from each account's group row in the loop
        ' below.
        dtTbl.Columns.Add("Schedule")
        dtTbl.Columns.Add("DispOrd", Type.GetType("System.Int16"))
        dsp.Relations.Clear()
        dsp.Tables.Clear()
        dsp.Tables.Add(dtTbl)

        CmdTmp.CommandText = "Select * from acc_group"
        da.SelectCommand = CmdTmp
        ' Fill adds the group rows as a new second table, so the code relies on Tables(1) and then
        ' renames it.
        da.Fill(dsp)

        dsp.Tables(1).TableName = "Acc_group"
        Dim rwView() As DataRow
        ' Looks up each account's group by grp_code. If no group matches, a message box appears
        ' for each such account, and its Schedule stays null, so it lands in none of the sections
        ' below.
        For Each Rw In dsp.Tables(0).Rows
            rwView = dsp.Tables(1).Select("grp_code=" & Rw("grp_code"))
            If rwView.Count > 0 Then
                Rw("schedule") = rwView(0)("schedule")
                Rw("DispOrd") = rwView(0)("pl_order")
            Else : MsgBox("Schedule missing for A/c No : " & Rw("acc_no"), MsgBoxStyle.Critical)
            End If
        Next


        Dim TotRev As Double = 0
        Dim TotCostSls As Double = 0
        Dim TempDbl As Double = 0

        ' Revenue Balance is negated so it shows as a positive figure. For example, Balances of
        ' -5000 and -3000 give Amounts of 5000 and 3000, and Total Revenues is 8000. If there are
        ' no 'ID' rows, this whole block is skipped and TotRev stays 0.
        rwView = dtTbl.Select("Schedule='ID'")
        TotRev = 0
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Revenues"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                RwTmp("Amount") = rwView(i)("Balance") * -1
                TempDbl = TempDbl + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Total Revenues"
            RwTmp("Total") = TempDbl
            TotRev = TempDbl
            dtDisp.Rows.Add(RwTmp)
        End If


        ' From here TempDbl builds cost of sales across opening stock, direct expenses, closing
        ' stock and the stored closing stock value. It is reset only here, not between those
        ' sections.
        TempDbl = 0
        rwView = dtTbl.Select("Schedule='OS'")
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = Space(5) & "Opening Stock"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                ' Opening stock and direct expenses keep the Balance sign, so they add to cost.
                RwTmp("Amount") = rwView(i)("Balance")
                TempDbl = TempDbl + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next

        End If

        rwView = dtTbl.Select("Schedule='ED'")
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = Space(5) & "Purchase & Direct Expenses"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                RwTmp("Amount") = rwView(i)("Balance")
                TempDbl = TempDbl + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next
        End If

        rwView = dtTbl.Select("Schedule='CS'")
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = Space(5) & "Closing Stock"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                ' Closing stock is negated, so it lowers cost. A Balance of 1500 adds -1500 to
                ' TempDbl.
                RwTmp("Amount") = rwView(i)("Balance") * -1
                TempDbl = TempDbl + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next
        End If
        Dim CS As Decimal
        ' Val turns any non-numeric setting into 0, so the block below is then skipped.
        CS = Val(GetMySetting("REPORT", "CL_STOCK", "0", "", 1, "S", "Closing stock"))
        'Closing Stock Value
        If CS > 0 Then
            ' Only a positive stored value is used. It goes in as a negative amount, which lowers
            ' cost just like the closing-stock accounts above.
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = Space(5) & "Closing Stock"
            dtDisp.Rows.Add(RwTmp)
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = Space(10) & "Closing Stock"
            RwTmp("Amount") = CS * -1
            TempDbl = TempDbl + RwTmp("Amount")
            dtDisp.Rows.Add(RwTmp)
        End If

        ' This row is added even when no cost section matched, and its Total is then 0. Continuing
        ' the example: opening stock 2000 plus direct expenses 4000 minus closing stock 1500 gives
        ' 4500.
        RwTmp = dtDisp.NewRow
        RwTmp("Acc_name") = "Cost of Sales"
        RwTmp("Total") = TempDbl
        TotCostSls = TempDbl
        dtDisp.Rows.Add(RwTmp)

        Dim GrossProfit As Double
        ' Continuing the example: 8000 - 4500 = 3500.
        GrossProfit = TotRev - TotCostSls
        RwTmp = dtDisp.NewRow
        ' Only a strictly positive result is labelled profit, so exactly zero shows as "(Gross
        ' Loss)".
        RwTmp("Acc_name") = IIf(GrossProfit > 0, "(Gross Profit)", "(Gross Loss)")
        RwTmp("Total") = GrossProfit
        dtDisp.Rows.Add(RwTmp)
        dtDisp.AcceptChanges()

        ' An empty row separates trading results from indirect items.
        RwTmp = dtDisp.NewRow
        RwTmp("Acc_name") = ""
        dtDisp.Rows.Add(RwTmp)

        Dim TotIncome As Double
        TotIncome = 0
        ' Indirect income is negated like revenue and totalled on its own in TotIncome.
        rwView = dtTbl.Select("Schedule='II'")
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Indirect Income"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                RwTmp("Amount") = rwView(i)("Balance") * -1
                TotIncome = TotIncome + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Total Indirect Income"
            RwTmp("Total") = TotIncome
            dtDisp.Rows.Add(RwTmp)
        End If

        Dim IndirectExps As Double
        IndirectExps = 0
        ' Indirect expenses keep the Balance sign. Their rows are indented 5 spaces, while other
        ' detail rows are indented 10.
        rwView = dtTbl.Select("Schedule='EI'")
        If rwView.Count > 0 Then
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Indirect Expenses"
            dtDisp.Rows.Add(RwTmp)
            For i As Integer = 0 To rwView.Length - 1
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = Space(5) & rwView(i)("Acc_name")
                RwTmp("Acc_no") = rwView(i)("Acc_no")
                RwTmp("Amount") = rwView(i)("Balance")
                IndirectExps = IndirectExps + RwTmp("Amount")
                dtDisp.Rows.Add(RwTmp)
            Next
            RwTmp = dtDisp.NewRow
            RwTmp("Acc_name") = "Total Indirect Expenses"
            RwTmp("Total") = IndirectExps
            dtDisp.Rows.Add(RwTmp)
        End If

        Dim NetProfit As Double
        ' Continuing the example with indirect income 500 and expenses 1200: 3500 + 500 - 1200 =
        ' 2800. As with gross profit, zero is labelled as a loss.
        NetProfit = GrossProfit + TotIncome - IndirectExps
        RwTmp = dtDisp.NewRow

        RwTmp("Acc_name") = IIf(NetProfit > 0, "(Net Profit)", "(Net Loss)")
        RwTmp("Total") = NetProfit
        dtDisp.Rows.Add(RwTmp)

        dtDisp.AcceptChanges()
        ' The old columns are cleared first, so a grid last bound to the monthly table does not
        ' keep its Amount_n columns.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dtDisp
        DataGridView1.Columns("Acc_No").Width = 100
        DataGridView1.Columns("Acc_Name").Width = 350
        DataGridView1.Columns("Amount").Width = 120
        DataGridView1.Columns("Amount").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Total").Width = 120
        DataGridView1.Columns("Total").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Grp_Name").Width = 150
        DataGridView1.Columns("Grp_Code").Width = 50
        ' Grp_Code, Grp_Name and DispOrder are never filled here, so they stay hidden.
        DataGridView1.Columns("Grp_Name").Visible = False
        DataGridView1.Columns("Grp_Code").Visible = False
        DataGridView1.Columns("DispOrder").Visible = False
        btnPrint.Enabled = True
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds a month-by-month statement with one Amount_n column per month. It runs GetTB once for
    ''' each month and merges the results into the same dtDisp rows. Heading and total rows get the
    ''' fixed Acc_No values 901–913, so each month's pass finds them with Select and fills in its
    ''' own column. DispOrd1 records the section order so that sorting at the end regroups the rows.
    ''' </summary>
    Private Sub ShowPLMonthly()
        Dim CmdTmp As OleDbCommand = cnnAcc.CreateCommand()
        Dim da As New OleDbDataAdapter
        Dim Rw As DataRow
        Dim RwTmp As DataRow
        If ChkNetOnly.Checked Then
            If DtpFrom.Value > Dtpto.Value Then
                MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
                Exit Sub
            End If

        End If
        'Find number of months
        Dim D2 As New Date
        Dim D1 As Date
        ' D1 is the first day of the from-month and D2 the last day of the to-month, so only whole
        ' months are covered.
        D1 = CDate(Format(DtpFrom.Value, "yyyy-MMM") & "-" & "01")
        D2 = CDate(Format(Dtpto.Value, "yyyy-MMM") & "-" & DateTime.DaysInMonth(Dtpto.Value.Year, Dtpto.Value.Month).ToString)


        Dim MonthDiff As Integer
        ' Counts months inclusively. For example, Jan to Mar gives DateDiff 2, plus 1, which is 3.
        MonthDiff = DateDiff(DateInterval.Month, D1, D2) + 1
        Dim xfirst As String = ""
        ' VB array bounds give MonthDiff+1 slots, and the loop fills entries 0 to MonthDiff-1 with
        ' labels such as the from-month in yyyy-MMM form.
        Dim MonthList(MonthDiff) As String
        Dim monthIndex As Integer = 0
        Dim Tdt As Date
        Tdt = D1
        ' Adds one label per month until the label of D2 has been added, so the last entry is
        ' always the to-month.
        While xfirst <> Format(D2, "yyyy-MMM")
            xfirst = Format(Tdt, "yyyy-MMM")
            MonthList(monthIndex) = xfirst
            monthIndex = monthIndex + 1
            Tdt = DateAdd(DateInterval.Month, 1, Tdt)
        End While
        ' The check runs after the list is built. More than twelve months would overrun the fixed
        ' Amount_1..Amount_12 columns.
        If MonthDiff > 12 Then
            MsgBox("Maximum 12 months only", MsgBoxStyle.Exclamation, "Invalid Entry")
            Exit Sub
        End If


        btnShow.Text = "Refresh"
        Cursor = Cursors.WaitCursor

        ' Always makes twelve month columns; the unused ones are removed just before binding.
        dtDisp = New DataTable
        With dtDisp
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Acc_Name", Type.GetType("System.String"))
            .Columns.Add("Amount_1", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_2", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_3", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_4", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_5", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_6", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_7", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_8", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_9", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_10", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_11", Type.GetType("System.Decimal"))
            .Columns.Add("Amount_12", Type.GetType("System.Decimal"))

            .Columns.Add("Total", Type.GetType("System.Decimal"))
            .Columns.Add("Grp_Code", Type.GetType("System.Int16"))
            .Columns.Add("Grp_Name", Type.GetType("System.String"))
            .Columns.Add("DispOrder", Type.GetType("System.Int16"))
            ' Section order key, from 1 for the Revenues heading to 19 for Net Profit, used for
            ' the final sort.
            .Columns.Add("DispOrd1", Type.GetType("System.Int16"))
        End With

        Dim dtCnt As Integer
        Dim dt1 As DataTable

        ' The group table is read once and reused for every month.
        dt1 = GetDatatable("Select * from acc_group", cnnAcc)
        dtCnt = 0
        ToolStripProgressBar1.Maximum = MonthDiff
        ToolStripProgressBar1.Value = 0
        ' One pass per month; the progress bar moves one step per pass.
        For j As Integer = 1 To MonthDiff
            ToolStripProgressBar1.Value = j
            dtCnt = 1
            Dim dtTbl As DataTable = Nothing

            ' Month bounds are rebuilt from the yyyy-MMM label: the first day, and the last day
            ' from DaysInMonth.
            D1 = MonthList(j - 1) & "-01"
            Dim MonthEnd As Date
            MonthEnd = CDate(MonthList(j - 1) & "-" & DateTime.DaysInMonth(D1.Year, D1.Month).ToString)
            ' Monthly mode can only be picked with net-only checked, so True is passed here, the
            ' same flag ShowPL takes from that checkbox.
            dtTbl = GetTB(D1, MonthEnd, True, True)
            dtTbl.Columns.Add("Schedule")
            dtTbl.Columns.Add("DispOrd", Type.GetType("System.Int16"))
            Dim rwView() As DataRow
            For Each Rw In dtTbl.Rows
                rwView = dt1.Select("grp_code=" & Rw("grp_code"))
                If rwView.Count > 0 Then
                    Rw("schedule") = rwView(0)("schedule")
                    Rw("DispOrd") = rwView(0)("pl_order")
                Else : MsgBox("Schedule missing for A/c No : " & Rw("acc_no"), MsgBoxStyle.Critical)
                End If
            Next

            Dim TotRev As Double = 0
            rwView = dtTbl.Select("Schedule='ID'")
            TotRev = 0
            If rwView.Count > 0 Then
                ' The heading row is created by the first month that has revenue. Later months
                ' find it by its pseudo account number 901 and add nothing.
                Dim rwTmp1() As DataRow = dtDisp.Select("acc_No=901")
                If rwTmp1.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_no") = 901
                    RwTmp("Acc_name") = "Revenues"
                    RwTmp("DispOrd1") = dtCnt
                    dtDisp.Rows.Add(RwTmp)

                End If
                ' dtCnt is set before each block of rows is added, and only newly created rows
                ' take it as DispOrd1.
                dtCnt = 2
                For i As Integer = 0 To rwView.Length - 1
                    ' An account already added by an earlier month is found by its number and only
                    ' gets this month's column. A month in which the account has no row leaves its
                    ' cell DBNull.
                    rwTmp1 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))
                    If rwTmp1.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp1(0)("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                    End If
                    ' TotRev sums only this month's revenue; it was reset above for each pass.
                    TotRev = TotRev + (rwView(i)("Balance") * -1)
                Next
                dtCnt = 3
                ' Total Revenues is row 902 and receives this month's total in its own column. If
                ' a month has no revenue rows, this block is skipped and that month's cell stays
                ' empty.
                rwTmp1 = dtDisp.Select("acc_No=902")
                If rwTmp1.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_no") = 902
                    RwTmp("Acc_name") = "Total Revenues"
                    RwTmp("Amount_" & j.ToString) = TotRev
                    RwTmp("DispOrd1") = dtCnt
                    dtDisp.Rows.Add(RwTmp)
                Else
                    rwTmp1(0)("Amount_" & j.ToString) = TotRev
                End If

            End If

            ' Per-month cost of sales. Unlike ShowPL, the stored closing stock setting is not used
            ' here.
            Dim TempDbl As Double = 0

            rwView = dtTbl.Select("Schedule='OS'")
            dtCnt = 4
            If rwView.Count > 0 Then
                Dim rwTmp1() As DataRow = dtDisp.Select("acc_No=903")
                If rwTmp1.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_no") = 903
                    RwTmp("Acc_name") = Space(5) & "Opening Stock"
                    RwTmp("DispOrd1") = dtCnt
                    dtDisp.Rows.Add(RwTmp)
                End If
                dtCnt = 5
                For i As Integer = 0 To rwView.Length - 1
                    rwTmp1 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))
                    If rwTmp1.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance")
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp1(0)("Amount_" & j.ToString) = rwView(i)("Balance")
                    End If

                    TempDbl = TempDbl + rwView(i)("Balance")

                Next

            End If
            ' Direct expenses keep the Balance sign and add to cost, as opening stock does.
            dtCnt = 6
            rwView = dtTbl.Select("Schedule='ED'")
            If rwView.Count > 0 Then
                Dim rwTmp1() As DataRow = dtDisp.Select("acc_No=904")
                If rwTmp1.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_no") = 904
                    RwTmp("Acc_name") = Space(5) & "Direct Expenses"
                    RwTmp("DispOrd1") = dtCnt
                    dtDisp.Rows.Add(RwTmp)
                End If
                dtCnt = 7
                For i As Integer = 0 To rwView.Length - 1
                    rwTmp1 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))
                    If rwTmp1.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance")
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp1(0)("Amount_" & j.ToString) = rwView(i)("Balance")
                    End If
                    TempDbl = TempDbl + rwView(i)("Balance")
                Next
            End If

            ' Closing stock is negated and lowers this month's cost, as in ShowPL.
            rwView = dtTbl.Select("Schedule='CS'")
            dtCnt = 8
            If rwView.Count > 0 Then
                Dim rwTmp1() As DataRow = dtDisp.Select("acc_No=905")
                If rwTmp1.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_no") = 905
                    RwTmp("Acc_name") = Space(5) & "Closing Stock"
                    RwTmp("DispOrd1") = dtCnt
                    dtDisp.Rows.Add(RwTmp)
                End If
                dtCnt = 9
                For i As Integer = 0 To rwView.Length - 1
                    rwTmp1 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))
                    If rwTmp1.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp1(0)("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                    End If

                    TempDbl = TempDbl + (rwView(i)("Balance") * -1)
                Next
            End If
            dtCnt = 10
            ' The Cost of Sales row (906) is updated every month, even when no cost rows matched,
            ' so each month gets a value, possibly 0.
            Dim rwTmp2() As DataRow = dtDisp.Select("acc_No=906")
            If rwTmp2.Length = 0 Then
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = "Cost of Sales"
                RwTmp("Amount_" & j.ToString) = TempDbl
                RwTmp("DispOrd1") = dtCnt
                RwTmp("Acc_no") = 906
                dtDisp.Rows.Add(RwTmp)
            Else
                rwTmp2(0)("Amount_" & j.ToString) = TempDbl
            End If

            Dim GrossProfit As Double
            GrossProfit = TotRev - TempDbl
            dtCnt = 11
            rwTmp2 = dtDisp.Select("acc_No=907")
            If rwTmp2.Length = 0 Then
                RwTmp = dtDisp.NewRow
                ' The label is neutral because the sign can differ from month to month within the
                ' same row.
                RwTmp("Acc_name") = "(Gross Profit/Loss)"
                RwTmp("Amount_" & j.ToString) = GrossProfit
                RwTmp("DispOrd1") = dtCnt
                RwTmp("Acc_no") = 907
                dtDisp.Rows.Add(RwTmp)
            Else
                rwTmp2(0)("Amount_" & j.ToString) = GrossProfit
            End If


            dtDisp.AcceptChanges()

            ' Spacer row 908 is created once with no amounts.
            dtCnt = 12
            rwTmp2 = dtDisp.Select("acc_No=908")
            If rwTmp2.Length = 0 Then
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = ""
                RwTmp("DispOrd1") = dtCnt
                RwTmp("Acc_no") = 908
                dtDisp.Rows.Add(RwTmp)
            End If

            Dim TotIncome As Double
            TotIncome = 0
            dtCnt = 13
            rwView = dtTbl.Select("Schedule='II'")

            If rwView.Count > 0 Then

                rwTmp2 = dtDisp.Select("acc_No=909")
                If rwTmp2.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_name") = "Indirect Income"
                    RwTmp("DispOrd1") = dtCnt
                    RwTmp("Acc_no") = 909

                    dtDisp.Rows.Add(RwTmp)

                End If
                dtCnt = 14
                For i As Integer = 0 To rwView.Length - 1
                    rwTmp2 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))

                    If rwTmp2.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(10) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp2(0)("Amount_" & j.ToString) = rwView(i)("Balance") * -1
                    End If
                    TotIncome = TotIncome + (rwView(i)("Balance") * -1)
                Next
                rwTmp2 = dtDisp.Select("acc_No=910")
                dtCnt = 15
                If rwTmp2.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_name") = "Total Indirect Income"
                    RwTmp("Amount_" & j.ToString) = TotIncome
                    RwTmp("DispOrd1") = dtCnt
                    RwTmp("Acc_no") = 910
                    dtDisp.Rows.Add(RwTmp)
                Else
                    rwTmp2(0)("Amount_" & j.ToString) = TotIncome
                End If

            End If
            ' Indirect expenses keep the Balance sign and go into IndirectExps for this month
            ' only.
            Dim IndirectExps As Double
            IndirectExps = 0
            rwView = dtTbl.Select("Schedule='EI'")
            dtCnt = 16
            If rwView.Count > 0 Then
                rwTmp2 = dtDisp.Select("acc_No=911")
                If rwTmp2.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_name") = "Indirect Expenses"
                    RwTmp("DispOrd1") = dtCnt
                    RwTmp("Acc_no") = 911
                    dtDisp.Rows.Add(RwTmp)
                End If
                dtCnt = 17
                For i As Integer = 0 To rwView.Length - 1
                    rwTmp2 = dtDisp.Select("acc_No=" & rwView(i)("Acc_no"))
                    If rwTmp2.Length = 0 Then
                        RwTmp = dtDisp.NewRow
                        RwTmp("Acc_name") = Space(5) & rwView(i)("Acc_name")
                        RwTmp("Acc_no") = rwView(i)("Acc_no")
                        RwTmp("Amount_" & j.ToString) = rwView(i)("Balance")
                        RwTmp("DispOrd1") = dtCnt
                        dtDisp.Rows.Add(RwTmp)
                    Else
                        rwTmp2(0)("Amount_" & j.ToString) = rwView(i)("Balance")
                    End If
                    IndirectExps = IndirectExps + rwView(i)("Balance")
                Next
                dtCnt = 18
                rwTmp2 = dtDisp.Select("acc_No=912")
                If rwTmp2.Length = 0 Then
                    RwTmp = dtDisp.NewRow
                    RwTmp("Acc_name") = "Total Indirect Expenses"
                    RwTmp("Amount_" & j.ToString) = IndirectExps
                    RwTmp("DispOrd1") = dtCnt
                    RwTmp("Acc_no") = 912
                    dtDisp.Rows.Add(RwTmp)
                Else
                    rwTmp2(0)("Amount_" & j.ToString) = IndirectExps
                End If

            End If

            Dim NetProfit As Double
            ' Same formula as ShowPL, applied per month and written into row 913.
            NetProfit = GrossProfit + TotIncome - IndirectExps
            dtCnt = 19
            rwTmp2 = dtDisp.Select("acc_No=913")
            If rwTmp2.Length = 0 Then
                RwTmp = dtDisp.NewRow
                RwTmp("Acc_name") = "(Net Profit/Loss)"
                RwTmp("Amount_" & j.ToString) = NetProfit
                RwTmp("DispOrd1") = dtCnt
                RwTmp("Acc_no") = 913
                dtDisp.Rows.Add(RwTmp)
            Else
                rwTmp2(0)("Amount_" & j.ToString) = NetProfit
            End If
            dtDisp.AcceptChanges()
        Next
        ' Total is the sum of the non-null month cells. A sum of exactly 0 leaves Total DBNull, so
        ' the cell shows blank.
        Dim TotalAmt As Decimal = 0
        For Each RwTmp In dtDisp.Rows
            TotalAmt = 0
            For ctr As Integer = 1 To 12
                If Not IsDBNull(RwTmp("Amount_" & ctr.ToString)) Then

                    TotalAmt = TotalAmt + RwTmp("Amount_" & ctr.ToString)
                End If
            Next
            If TotalAmt <> 0 Then
                RwTmp("Total") = TotalAmt
            End If
        Next
        dtDisp.AcceptChanges()
        Dim dtRws() As DataRow
        ' Opening stock rows (DispOrd1 5) are a balance at a point in time, so their Total is
        ' replaced with the first month's figure. Adding every month would count stock more than
        ' once.
        dtRws = dtDisp.Select("DispOrd1=5")
        If dtRws.Length > 0 Then
            For i As Integer = 0 To dtRws.Length - 1
                dtRws(i)("total") = dtRws(i)("Amount_1")

            Next
        End If
        ' Closing stock rows (DispOrd1 9) take the last month's figure instead. For a three-month
        ' run that is Amount_3.
        dtRws = dtDisp.Select("DispOrd1=9")
        If dtRws.Length > 0 Then
            For i As Integer = 0 To dtRws.Length - 1
                dtRws(i)("total") = dtRws(i)("Amount_" & MonthDiff.ToString)

            Next
        End If
        dtDisp.AcceptChanges()

        DataGridView1.Columns.Clear()
        ' Sorting by DispOrd1 puts the section rows, which were added month by month, back into
        ' section order.
        dtDisp = SortDataTable(dtDisp, "DispOrd1")
        ' Unused months go before binding: Mono's grid keeps columns removed from a bound table.
        For i As Integer = MonthDiff + 1 To 12
            dtDisp.Columns.Remove("Amount_" & i.ToString)
        Next
        DataGridView1.DataSource = dtDisp
        DataGridView1.Columns("Acc_Name").Width = 250
        ' Each month column's header shows its yyyy-MMM label in place of the Amount_n name.
        For i As Integer = 1 To MonthDiff
            DataGridView1.Columns("Amount_" & i.ToString).Width = 120
            DataGridView1.Columns("Amount_" & i.ToString).DefaultCellStyle.Format = Amountformat
            DataGridView1.Columns("Amount_" & i.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns("Amount_" & i.ToString).HeaderText = MonthList(i - 1)
        Next

        DataGridView1.Columns("DispOrd1").Visible = False
        ' Acc_No is hidden here because heading and total rows carry the pseudo numbers 901–913.
        DataGridView1.Columns("Acc_No").Visible = False
        DataGridView1.Columns("Total").Width = 120
        DataGridView1.Columns("Total").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Grp_Name").Width = 150
        DataGridView1.Columns("Grp_Code").Width = 50
        DataGridView1.Columns("Grp_Name").Visible = False
        DataGridView1.Columns("Grp_Code").Visible = False
        DataGridView1.Columns("DispOrder").Visible = False
        btnPrint.Enabled = True
        Cursor = Cursors.Default
        ToolStripProgressBar1.Value = 0
    End Sub
    Private Sub FrmAccRepTB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed once it has closed.
        Me.Dispose()
    End Sub
    Private Sub FrmAccRepTB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Character code 27 is Esc, so pressing Esc closes the form.
        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub
    Private Sub FrmAccRepTB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Date.Today
        Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom

        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        Me.MdiParent = frmHome
        ' The monthly option is shown only when the products table has no rows.
        chkMonthly.Visible = (GetRecordCount("select * from products") = 0)

    End Sub

    Private Sub DtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpFrom.ValueChanged
        ' A new date drops the fetched trial-balance rows; the grid keeps showing dtDisp until
        ' Show is pressed again.
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub
    Private Sub Dtpto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub
    Private Sub ChkOmitOB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNetOnly.CheckedChanged
        ' The from-date and monthly mode are usable only with net-only checked. Unchecking it
        ' turns monthly off, which also restores the full date format through
        ' chkMonthly_CheckedChanged.
        DtpFrom.Enabled = ChkNetOnly.Checked
        chkMonthly.Enabled = ChkNetOnly.Checked
        If Not ChkNetOnly.Checked Then
            chkMonthly.Checked = False
        End If
        DataGridView1.DataSource = Nothing
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex -1 is the header row. Heading and total rows in the single-period table have a
        ' null Acc_No, so they are skipped too.
        If e.RowIndex >= 0 AndAlso Not IsDBNull(DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value) Then
            OpenLedger(DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub
    Private Sub OpenLedger(ByVal AccNo As Object)

        If IsDBNull(AccNo) Then Exit Sub
        If AccNo = 0 Then Exit Sub
        ' In the monthly table, account numbers 901–913 are heading and total rows rather than
        ' real accounts, so no ledger is opened for them.
        If dtDisp IsNot Nothing AndAlso dtDisp.Columns.Contains("DispOrd1") AndAlso AccNo >= 901 AndAlso AccNo <= 913 Then Exit Sub
        Try
            Dim frm As New frmRepLedger
            frm.Show()
            ' The ledger runs from 1 January of the to-date's year. Day and month are both 01, so
            ' the string reads the same whether dates are parsed day first or month first.
            frm.DtpFrom.Value = CDate("01/01/" & Year(Dtpto.Value).ToString)
            frm.Dtpto.Value = Dtpto.Value
            frm.cmbAccount.SelectedValue = AccNo.ToString
            frm.btnShow.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the grid's own Enter handling, which would move the
            ' current cell to the next row before the ledger opens.
            e.SuppressKeyPress = True
            If DataGridView1.CurrentCell Is Nothing Then Exit Sub
            Call OpenLedger(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub

    Private Sub btnSetStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStock.Click
        ' The stock-value dialog opens only if the access check passes for this user.
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Set Stock Value", "View", False) Then

            frmStockSet.ShowDialog()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Heading As String
        ' The monthly statement is exported from the grid as shown, not sent to the report.
        If chkMonthly.Checked And ChkNetOnly.Checked Then
            ExporttoExcelDG("Monthly Profit/Loss Analysis", DataGridView1, 0)
            Exit Sub
        End If
        ' A dtDisp without an Amount column was built in monthly mode, and the single-period
        ' report cannot use it.
        If dtDisp IsNot Nothing AndAlso Not dtDisp.Columns.Contains("Amount") Then
            MsgBox("Please press Refresh to build the statement first", MsgBoxStyle.Exclamation, "Invalid Entry")
            Exit Sub
        End If
        Dim RptFile As String
        RptFile = AssemblyName & ".RepTPL.rdlc"
        Dim RpDs As New Microsoft.Reporting.WinForms.ReportDataSource

        Cursor = Cursors.WaitCursor
        Try

            Dim RptParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            If ChkNetOnly.Checked Then
                Heading = "PROFIT & LOSS STATEMENT " & vbCrLf & "from " & Format(DtpFrom.Value, DateFormat) & " to " & Format(Dtpto.Value, "dd-MMM-yyyy") & IIf(ChkNetOnly.Checked, " (Net Transaction Only)", "")
            Else : Heading = "PROFIT & LOSS STATEMENT " & vbCrLf & "for the period ended on " & Format(Dtpto.Value, DateFormat)
            End If

            RptParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("Heading", Heading))
            RptParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("CompanyName", ActiveCompany.Name))
            RptParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("DtFormat", DateFormat))
            RptParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("AmtFormat", Amountformat))
            Dim rview As New frmReportviewer
            rview.ReportViewer1.LocalReport.ReportEmbeddedResource = RptFile
            ' This name must match the dataset name defined inside the embedded report, or the
            ' report finds no data.
            RpDs.Name = "DataSet1_RepTPL"
            RpDs.Value = dtDisp
            rview.ReportViewer1.LocalReport.DataSources.Add(RpDs)
            rview.ReportViewer1.LocalReport.SetParameters(RptParam)
            rview.Show()
            rview.ReportViewer1.RefreshReport()
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim selTotal As Double = 0
        ' A single selected cell, or none, clears the status strip instead of showing a one-cell total.
        If DataGridView1.SelectedCells.Count <= 1 Then
            Exit Sub
        End If

        For I As Integer = 0 To DataGridView1.SelectedCells.Count - 1
            Try
                ' Val reads text such as account names as 0, and the empty Catch skips any value
                ' it cannot read. Those cells still count toward the average. For example,
                ' selecting 100, 200 and a name cell gives Total 300, Average 100 and Count 3.
                selTotal += Val(DataGridView1.SelectedCells(I).Value)
            Catch ex As Exception
            End Try
        Next

        StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(selTotal, 2), Amountformat)
        StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(selTotal / DataGridView1.SelectedCells.Count, 2), Amountformat)
        StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count

    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub chkMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonthly.CheckedChanged
        ' In monthly mode the pickers show only year and month, since ShowPLMonthly always widens
        ' the range to whole months.
        If chkMonthly.Checked And ChkNetOnly.Checked Then
            DtpFrom.CustomFormat = "yyyy-MMM"
            Dtpto.CustomFormat = "yyyy-MMM"
            Exit Sub
        End If
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
    End Sub
End Class
