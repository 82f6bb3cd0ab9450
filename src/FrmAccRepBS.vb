' Builds a balance sheet from trial balance rows. btnShow_Click gets balances from GetTB, adds a
' balancing row when opening debits and credits differ, and can collapse groups 15 and 16 into one
' row each. It then tags each row with its schedule and order from acc_group, sums schedules to
' derive net profit or loss, and lays out assets then liabilities in dtDisp, which is bound to
' DG1. Button1 sends dtDisp to a local report. Double-click or Enter on a grid row opens that
' account's ledger.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Public Class FrmAccRepBS
    ''' <summary>
    ''' Holds the trial balance as table 0 and the acc_group rows as table 1. Both are replaced on
    ''' every show.
    ''' </summary>
    Dim dsp As DataSet = New DataSet
    Dim dataSortView As DataView
    ''' <summary>
    ''' Rows as shown in the grid and as passed to the report. It is rebuilt from scratch on each
    ''' show.
    ''' </summary>
    Dim dtDisp As DataTable


    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        cmd = cnnAcc.CreateCommand
        da = New OleDbDataAdapter

        ' The From date only matters, and its picker is only enabled, when ChkOmitOB is checked,
        ' so the range check applies only then.
        If ChkOmitOB.Checked Then
            If DtpFrom.Value > Dtpto.Value Then
                MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
                Exit Sub
            End If
        End If

        ' Grp_Code, Grp_Name and DispOrder are never filled below and are hidden in the grid. Only
        ' Acc_No, Acc_Name, Amount and Total carry data.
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

        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor

        ' Later steps read Debit, Credit, Balance, Grp_code, Grp_Name, Acc_Name and Acc_no from
        ' this table, so GetTB must return those columns.
        Dim dtTb As DataTable = GetTB(DtpFrom.Value, Dtpto.Value, ChkOmitOB.Checked, True)


        Dim drNew As DataRow
        Dim decOpDrTot As Decimal = 0
        Dim decopCrTot As Decimal = 0
        'first check Opening balance difference

        For jj = dtTb.Rows.Count - 1 To 0 Step -1
            ' Nulls count as zero. The totals cover every row, so any imbalance in the returned
            ' figures is caught here.
            decOpDrTot = decOpDrTot + IIf(IsDBNull(dtTb.Rows(jj).Item("Debit")), 0, dtTb.Rows(jj).Item("Debit"))
            decopCrTot = decopCrTot + IIf(IsDBNull(dtTb.Rows(jj).Item("Credit")), 0, dtTb.Rows(jj).Item("Credit"))
        Next
        ' The balancing row takes Balance = credits − debits. For example, debits 1000 and credits
        ' 900 give Balance −100 under group 36, and the reverse case goes to group 35. Its Debit
        ' and Credit stay null, and groups 35 and 36 need acc_group entries to get a schedule.
        If decOpDrTot > decopCrTot Then
            drNew = dtTb.NewRow
            drNew.Item("Grp_code") = 36
            drNew.Item("Grp_Name") = "*Difference*"
            drNew.Item("Acc_Name") = "(*****Difference in Op. Balance******)"
            drNew.Item("Balance") = decopCrTot - decOpDrTot
            dtTb.Rows.Add(drNew)
        ElseIf decopCrTot > decOpDrTot Then
            drNew = dtTb.NewRow
            drNew.Item("Grp_code") = 35
            drNew.Item("Grp_Name") = "*Difference*"
            drNew.Item("Acc_Name") = "(******Difference in Op. Balance******)"
            drNew.Item("Balance") = decopCrTot - decOpDrTot
            dtTb.Rows.Add(drNew)
        End If
        Dim dr() As DataRow
        Dim dblDiff As Double
        Dim dblNetProfit As Double

        Dim NPstring As String
        Dim OIstring As String

        ' In summary mode, all accounts of groups 16 and 15 are replaced by one netted row per
        ' group.
        If ChkSummary.Checked Then

            dblNetProfit = 0
            dblDiff = 0


            ' Null Debit or Credit cells are written back as 0 in dtTb. The group name comes from
            ' the last matching row.
            dr = dtTb.Select("grp_Code=16")
            For j = 0 To dr.Length - 1
                If IsDBNull(dr(j).Item("Debit")) Then dr(j).Item("Debit") = 0
                If IsDBNull(dr(j).Item("Credit")) Then dr(j).Item("Credit") = 0
                dblNetProfit = dblNetProfit + (dr(j).Item("Debit") - dr(j).Item("Credit"))
                NPstring = dr(j)("Grp_name")
            Next
            dr = dtTb.Select("grp_Code=15")
            For j = 0 To dr.Length - 1
                If IsDBNull(dr(j).Item("Debit")) Then dr(j).Item("Debit") = 0
                If IsDBNull(dr(j).Item("Credit")) Then dr(j).Item("Credit") = 0

                dblDiff = dblDiff + (dr(j).Item("Debit") - dr(j).Item("Credit"))
                OIstring = dr(j)("Grp_name")
            Next
            dr = Nothing
            ' Delete only marks the rows. AcceptChanges then removes them, so the rows added next
            ' are not mixed with the old ones.
            For Each drCreAt As DataRow In dtTb.Rows
                If drCreAt("grp_code") = 16 Then
                    drCreAt.Delete()
                ElseIf drCreAt("grp_code") = 15 Then
                    drCreAt.Delete()
                End If
            Next
            dtTb.AcceptChanges()
            ' A positive net goes to Debit and a negative one to Credit as its absolute value. For
            ' example, 250 gives Debit 250, Credit 0 and Balance 250. A zero net adds no row,
            ' which also covers a group with no accounts.
            If dblNetProfit <> 0 Then
                drNew = dtTb.NewRow
                drNew.Item("Grp_code") = 16
                drNew.Item("Grp_Name") = NPstring
                drNew.Item("Acc_Name") = NPstring
                drNew.Item("Debit") = IIf(dblNetProfit > 0, dblNetProfit, 0)
                drNew.Item("Credit") = IIf(dblNetProfit < 0, Math.Abs(dblNetProfit), 0)
                drNew.Item("Balance") = dblNetProfit
                dtTb.Rows.Add(drNew)
                dtTb.AcceptChanges()
            End If

            If dblDiff <> 0 Then
                drNew = dtTb.NewRow
                drNew.Item("Grp_code") = 15
                drNew.Item("Grp_Name") = OIstring
                drNew.Item("Acc_Name") = OIstring
                drNew.Item("Debit") = IIf(dblDiff > 0, dblDiff, 0)
                drNew.Item("Credit") = IIf(dblDiff < 0, Math.Abs(dblDiff), 0)
                drNew.Item("Balance") = dblDiff
                dtTb.Rows.Add(drNew)
                dtTb.AcceptChanges()
            End If

        End If

        ' Filled from acc_group below. Schedule decides the section a row falls in, and DispOrd
        ' decides its order.
        dtTb.Columns.Add("Schedule")
        dtTb.Columns.Add("DispOrd", Type.GetType("System.Int16"))

        ' Relations are cleared first, because a table that takes part in a relation cannot be
        ' removed from the set.
        dsp.Relations.Clear()
        dsp.Tables.Clear()
        dsp.Tables.Add(dtTb)


        cmd.CommandText = "Select * from acc_group"
        da.SelectCommand = cmd
        ' Fill adds the query result as a new table after dtTb, and it is then renamed.
        da.Fill(dsp)
        dsp.Tables(1).TableName = "Acc_group"

        For Each drPrim As DataRow In dsp.Tables(0).Rows
            ' The first matching group supplies schedule and BS_order. A row whose group is
            ' missing keeps a null Schedule, so it drops out of every schedule selection below.
            Dim drSub() As DataRow = dsp.Tables(1).Select("grp_code=" & drPrim("grp_code"))
            If drSub.Count > 0 Then
                drPrim("schedule") = drSub(0)("schedule")
                drPrim("DispOrd") = drSub(0)("BS_order")
            Else
                MsgBox("Schedule missing for A/c No : " & drPrim("acc_no"), MsgBoxStyle.Critical)
            End If
        Next

        ' The grouping loops further down expect rows of the same group to sit next to each other.
        ' Sorting by DispOrd and then Grp_code arranges that.
        dtTb = SortDataTable(dtTb, "DispOrd,Grp_code")

        dr = dtTb.Select("Schedule='ID'")

        ' Balances appear to be debit-positive, since the netted rows store Debit − Credit. ID
        ' therefore negates them to get a credit-side total.
        Dim ID As Double = 0
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                ID = ID + dr(j).Item("Balance") * -1
            Next
        End If

        Dim ClAc As Double = 0
        dr = dtTb.Select("Schedule='OS'")
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                ClAc = ClAc + dr(j).Item("Balance")
            Next
        End If
        dr = dtTb.Select("Schedule='ED'")
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                ClAc = ClAc + dr(j).Item("Balance")
            Next
        End If
        dr = dtTb.Select("Schedule='CS'")
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                ClAc = ClAc + dr(j).Item("Balance") * -1
            Next
        End If

        ' Val turns non-numeric text into 0, so a missing or bad setting acts as no closing stock.
        Dim clStock As Decimal = Val(GetMySetting("REPORT", "CL_STOCK", "0", "", 1, "S", "Closing stock"))

        ' Closing stock lowers ClAc, which raises the deficit and the net result. For example, ID
        ' 5000, OS 3000, ED 500, CS −1000 and stock 200 give ClAc 4300 and a deficit of 700.
        ClAc = ClAc + clStock * -1

        Dim deficit As Double = ID - ClAc


        dr = dtTb.Select("Schedule='II'")

        Dim II As Double = 0
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                II = II + dr(j).Item("Balance") * -1
            Next
        End If

        dr = dtTb.Select("Schedule='EI'")
        Dim EI As Double = 0
        If dr.Count > 0 Then
            For j = 0 To dr.Length - 1
                EI = EI + dr(j).Item("Balance")
            Next
        End If

        ' Continuing the example, II balances of −300 give 300 and EI gives 100, so NetPL = 700 +
        ' 300 − 100 = 900, shown as Net Profit.
        Dim NetPL As Double = deficit + II - EI

        ' Each group becomes a header row, then indented account rows, then a row holding only the
        ' group subtotal. TotGA gathers the subtotals.
        dr = dtTb.Select("Schedule='AS'")
        'Dissassemble the filtered table
        Dim totA As Double = 0
        Dim TotGA As Double = 0
        Dim iRow As Short = 0
        Dim sNewGrp As Short = 0
        Dim ssNewGrp As String


        ' Leading spaces push the section title toward the middle of the name column.
        drNew = dtDisp.NewRow()
        drNew.Item("Acc_name") = Space(32) & "ASSETS"
        dtDisp.Rows.Add(drNew)

        If dr.Count > 0 Then
            iRow = 0
            While iRow < dr.Length

                sNewGrp = dr(iRow).Item("grp_code")
                ssNewGrp = dr(iRow).Item("grp_name")

                TotA = 0
                drNew = dtDisp.NewRow()
                drNew.Item("Acc_name") = ssNewGrp
                dtDisp.Rows.Add(drNew)

                ' The inner loop runs while the group code stays the same. Its Exit While leaves
                ' only the inner loop, and the outer condition then ends as well. For example,
                ' group codes 4, 4, 7 give header 4, two accounts, a subtotal, then header 7, one
                ' account and a subtotal.
                While sNewGrp = dr(iRow).Item("grp_code")
                    drNew = dtDisp.NewRow()
                    drNew.Item("Acc_name") = Space(7) & dr(iRow).Item("Acc_name")
                    drNew.Item("Acc_no") = dr(iRow).Item("Acc_no")
                    drNew.Item("Amount") = dr(iRow).Item("Balance")

                    totA = totA + drNew.Item("Amount")
                    dtDisp.Rows.Add(drNew)
                    iRow = iRow + 1
                    If iRow >= dr.Count Then Exit While
                End While
                drNew = dtDisp.NewRow()
                drNew.Item("Total") = totA
                TotGA = TotGA + totA

                dtDisp.Rows.Add(drNew)
            End While
        End If

        ' CS rows are listed under assets with their raw Balance, though ClAc used them negated.
        dr = dtTb.Select("Schedule='CS'")
        If dr.Count > 0 Then
            iRow = 0
            While iRow < dr.Length

                sNewGrp = dr(iRow).Item("grp_code")
                ssNewGrp = dr(iRow).Item("grp_name")

                TotA = 0
                drNew = dtDisp.NewRow()
                drNew.Item("Acc_name") = ssNewGrp
                dtDisp.Rows.Add(drNew)

                While sNewGrp = dr(iRow).Item("grp_code")
                    drNew = dtDisp.NewRow()
                    drNew.Item("Acc_name") = Space(7) & dr(iRow).Item("Acc_name")
                    drNew.Item("Acc_no") = dr(iRow).Item("Acc_no")
                    drNew.Item("Amount") = dr(iRow).Item("Balance")

                    totA = totA + drNew.Item("Amount")
                    dtDisp.Rows.Add(drNew)
                    iRow = iRow + 1
                    If iRow >= dr.Count Then Exit While
                End While
                drNew = dtDisp.NewRow()
                drNew.Item("Total") = totA
                TotGA = TotGA + totA

                dtDisp.Rows.Add(drNew)
            End While
        End If

        'stock

        If clStock > 0 Then

            ' The stock block appears only for a positive setting. Group 18 is set in sNewGrp, but
            ' no row written here uses it.
            TotA = 0
            sNewGrp = 18
            ssNewGrp = "Closing Stock"
            drNew = dtDisp.NewRow()
            drNew.Item("Acc_name") = ssNewGrp
            dtDisp.Rows.Add(drNew)

            Dim drNewSc As DataRow
            drNewSc = dtDisp.NewRow()
            drNewSc.Item("Acc_name") = Space(7) & "Closing Stock"
            drNewSc.Item("Amount") = clStock
            totA = totA + drNewSc.Item("Amount")
            dtDisp.Rows.Add(drNewSc)

            drNew = dtDisp.NewRow()
            drNew.Item("Total") = totA
            TotGA = TotGA + totA
            dtDisp.Rows.Add(drNew)
        End If

        ' Total Assets is the sum of all asset subtotals, including closing stock.
        drNew = dtDisp.NewRow()
        drNew.Item("Acc_name") = "Total Assets"
        drNew.Item("Total") = TotGA
        dtDisp.Rows.Add(drNew)

        Dim drBlank As DataRow
        ' An empty row separates the two sections in the grid and in the report.
        drBlank = dtDisp.NewRow()

        dtDisp.Rows.Add(drBlank)
        ' Liabilities
        dr = dtTb.Select("Schedule='LI'")

        ' Liability balances are negated, so credit balances show as positive amounts.
        Dim TotGL As Double = 0

        drNew = dtDisp.NewRow()
        drNew.Item("Acc_name") = Space(30) & "LIABILITIES"
        dtDisp.Rows.Add(drNew)

        If dr.Count > 0 Then
            iRow = 0
            While iRow < dr.Length

                sNewGrp = dr(iRow).Item("grp_code")
                ssNewGrp = dr(iRow).Item("grp_name")

                TotA = 0
                drNew = dtDisp.NewRow()
                drNew.Item("Acc_name") = ssNewGrp
                dtDisp.Rows.Add(drNew)

                While sNewGrp = dr(iRow).Item("grp_code")
                    drNew = dtDisp.NewRow()
                    drNew.Item("Acc_name") = Space(7) & dr(iRow).Item("Acc_name")
                    drNew.Item("Acc_no") = dr(iRow).Item("Acc_no")
                    drNew.Item("Amount") = dr(iRow).Item("Balance") * -1

                    totA = totA + drNew.Item("Amount")
                    dtDisp.Rows.Add(drNew)
                    iRow = iRow + 1
                    If iRow >= dr.Count Then Exit While
                End While

                drNew = dtDisp.NewRow()
                drNew.Item("Total") = totA
                TotGL = TotGL + totA
                dtDisp.Rows.Add(drNew)
            End While
        End If

        ' A loss keeps its negative sign, so it reduces Total Liabilities rather than adding to
        ' it.
        If NetPL <> 0 Then

            drNew = dtDisp.NewRow()
            drNew.Item("Acc_name") = IIf(NetPL > 0, "(Net Profit)", "(Net Loss)")
            drNew.Item("Total") = NetPL
            dtDisp.Rows.Add(drNew)
            TotGL = TotGL + NetPL
        End If

        drNew = dtDisp.NewRow()
        drNew.Item("Acc_name") = "Total Liabilities"
        drNew.Item("Total") = TotGL
        dtDisp.Rows.Add(drNew)


        dtDisp.AcceptChanges()
        ' Clearing the columns lets the new binding regenerate them. The named column settings
        ' below rely on those generated columns.
        DG1.Columns.Clear()

        DG1.DataSource = dtDisp

        DG1.Columns("Acc_No").Width = 100
        DG1.Columns("Acc_Name").Width = 350
        DG1.Columns("Amount").Width = 120
        DG1.Columns("Amount").DefaultCellStyle.Format = Amountformat
        DG1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG1.Columns("Total").Width = 120
        DG1.Columns("Total").DefaultCellStyle.Format = Amountformat
        DG1.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DG1.Columns("Grp_Name").Width = 150
        DG1.Columns("Grp_Code").Width = 50

        DG1.Columns("Grp_Name").Visible = False
        DG1.Columns("Grp_Code").Visible = False
        DG1.Columns("DispOrder").Visible = False


        ' The report button is enabled only once dtDisp has been filled, because Button1_Click
        ' binds dtDisp directly.
        Button1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
 
    Private Sub FrmAccRepTB_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub FrmAccRepTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Key code 27 is Esc.
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Both pickers start at today and use the shared DateFormat. The form opens as a child of
    ''' frmHome.
    ''' </summary>
    Private Sub FrmAccRepTB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Now.Date
        Dtpto.Value = Now.Date
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom

        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        Me.MdiParent = frmHome
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        ' Only the trial balance rows in dsp are cleared. dtDisp, and so the grid, keeps the last
        ' result until the next show.
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub

    Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub

    Private Sub ChkOmitOB_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOmitOB.CheckedChanged
        ' Without ChkOmitOB the From date is ignored, and the report heading refers only to the To
        ' date.
        DtpFrom.Enabled = ChkOmitOB.Checked
    End Sub
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG1.CellDoubleClick
        ' A negative index means the header row was clicked.
        If e.RowIndex < 0 Then Exit Sub
        If IsDBNull(DG1.Rows(e.RowIndex).Cells("Acc_No")) Then Exit Sub
        OpenLedger(DG1.Rows(e.RowIndex).Cells("Acc_No").Value)
    End Sub

    ''' <summary>
    ''' Rows with no account, such as headers and totals, pass a null and are ignored. So are 0 and
    ''' numbers from 100 to 300.
    ''' </summary>
    Private Sub OpenLedger(AccNo As Object)
        If AccNo Is DBNull.Value Then Exit Sub
        If AccNo = 0 Then Exit Sub
        If (AccNo >= 100 And AccNo <= 300) Then Exit Sub

        Dim frm As New frmRepLedger
        frm.Hide()

        frm.Dtpto.Value = Dtpto.Value
        frm.Show()
        ' Both day and month are 01, so the date reads as January 1 under either day-first or
        ' month-first parsing.
        frm.DtpFrom.Value = CDate("01/01/" & Now.Year.ToString)
        frm.cmbAccount.SelectedValue = AccNo.ToString
        frm.Dtpto.Value = Dtpto.Value
        ' Clicking Show on the new form loads the ledger for the chosen account and dates without
        ' further input.
        frm.btnShow.PerformClick()

    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DG1.KeyDown
        If e.KeyCode <> Keys.Return Then Exit Sub
        ' Suppressing the key stops the grid from moving to the next row before the ledger opens.
        e.SuppressKeyPress = True
        If DG1.CurrentCell Is Nothing Then Exit Sub
        OpenLedger(DG1.Rows(DG1.CurrentCell.RowIndex).Cells("Acc_No").Value)
    End Sub

    Private Sub btnSetStock_Click(sender As Object, e As EventArgs) Handles btnSetStock.Click
        ' Closing stock is read in btnShow_Click, so a changed value appears only after the next
        ' show.
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Set Stock Value", "View", False) = False Then Exit Sub
        frmStockSet.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The report definition is an embedded resource. Its dataset name must match the name used
        ' for dtDisp below.
        Dim RptName = AssemblyName & ".RepTPL.rdlc"
        Dim rptDataSource As ReportDataSource = New ReportDataSource()
        Dim Heading As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ReportParameters As List(Of ReportParameter) = New List(Of ReportParameter)


            If ChkOmitOB.Checked Then
                ' The To date uses a fixed dd-MMM-yyyy format here, while the From date follows
                ' DateFormat.
                Heading = "BALANCE SHEET " & vbNewLine & "From " & Format(DtpFrom.Value, DateFormat) & " To " & Format(Dtpto.Value, "dd-MMM-yyyy") &
                 IIf(ChkOmitOB.Checked = True, " (Net Transaction Only)", "")
            Else
                Heading = "BALANCE SHEET " & vbNewLine & " for the period Ended on " & Format(Dtpto.Value, DateFormat)

            End If


            ReportParameters.Add(New ReportParameter("Heading", Heading))
            ReportParameters.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            ReportParameters.Add(New ReportParameter("DtFormat", DateFormat))
            ReportParameters.Add(New ReportParameter("AmtFormat", Amountformat))

            Dim TheReport As New frmReportviewer
            TheReport.ReportViewer1.LocalReport.ReportEmbeddedResource = RptName

            rptDataSource.Name = "DataSet1_RepTPL"
            ' The report shows dtDisp exactly as last built, including its header, subtotal and
            ' blank rows.
            rptDataSource.Value = dtDisp
            TheReport.ReportViewer1.LocalReport.DataSources.Add(rptDataSource)
            TheReport.ReportViewer1.LocalReport.SetParameters(ReportParameters)

            TheReport.Show()
            TheReport.ReportViewer1.RefreshReport()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub DG1_SelectionChanged(sender As Object, e As EventArgs) Handles DG1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim TotCells As Double = 0
        ' Figures appear only when more than one cell is selected. Text cells count as 0 through
        ' Val, and null cells are skipped but still count toward the average. For example, 100,
        ' 250 and an empty cell give a total of 350, an average of 116.67 and a count of 3.
        If DG1.SelectedCells.Count > 1 Then
            For j = 0 To DG1.SelectedCells.Count - 1
                If Not IsDBNull(DG1.SelectedCells(j).Value) Then TotCells += Val(DG1.SelectedCells(j).Value)
            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(TotCells, 2), Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(TotCells / DG1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DG1.SelectedCells.Count
        End If

    End Sub

    Private Sub DG1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG1.CellContentClick

    End Sub
End Class
