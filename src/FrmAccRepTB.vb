' Shows a trial balance, or net transactions for a period, in a grid and can print the same rows
' as a report. btnShow_Click gets rows from GetTB, drops or filters groups, adds a balancing
' difference row, and can fold three groups into one row each. It then keeps the result in the
' sorted view dataSortView. Button1_Click hands that view to the embedded report, so it only works
' after btnShow has run; Button1 is enabled at the end of btnShow. Double-clicking a row, or
' pressing Enter on it, opens the ledger form for that row's account.
Imports Microsoft.Reporting.WinForms
Imports System
Imports ADODB
Imports BriteVo.Module1
Public Class FrmAccRepTB
    Dim dsp As New DataSet
    Dim dtgrp As DataTable
    Dim dataSortView As DataView
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' The period is checked only in net-transaction mode, because DtpFrom is enabled only
        ' then; otherwise the balance runs as on Dtpto.
        If ChkOmitOB.Checked = True AndAlso DtpFrom.Value > Dtpto.Value Then
            MsgBox("Please Select a valid Period", MsgBoxStyle.Exclamation, "Invalid Entry")
            Exit Sub
        End If
        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = GetTB(DtpFrom.Value, Dtpto.Value, ChkOmitOB.Checked, False)
        Dim drt As DataRow
        Dim OpDr, OpDc As Decimal
        OpDr = 0
        OpDc = 0
        ' Rows are walked backwards so that deleting by index never skips a row. Group 18 is
        ' always dropped. When a real group is picked (value above 0), every row of any other
        ' group is dropped; the "<All>" entry has value -1, so it keeps all rows.
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            If dt.Rows(i)("grp_code") = 18 Then
                dt.Rows(i).Delete()
            ElseIf Val(cmbSubType.SelectedValue.ToString) > 0 AndAlso cmbSubType.SelectedValue.ToString <> dt.Rows(i)("Grp_code") Then
                dt.Rows(i).Delete()
            End If
        Next
        ' Deleted rows must be removed before the totals loop, since reading a column of a row
        ' marked Deleted throws.
        dt.AcceptChanges()
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            OpDr += IIf(IsDBNull(dt.Rows(i)("Debit")), 0, dt.Rows(i)("Debit"))
            OpDc += IIf(IsDBNull(dt.Rows(i)("Credit")), 0, dt.Rows(i)("Credit"))
        Next

        ' The label shows the totals before any difference row is added, so it reveals the
        ' imbalance itself.
        lbltotal.Text = "Dr : " & Format(OpDr, Amountformat) & "  Cr : " & Format(OpDc, Amountformat)

        ' Only for "<All>": the smaller side gets the gap, so both columns balance. For example,
        ' Dr 1,000 and Cr 900 add a Credit row of 100. Equal totals add nothing.
        If Val(cmbSubType.SelectedValue.ToString) < 0 Then
            If OpDr > OpDc Then
                drt = dt.NewRow()
                drt("Grp_code") = -2
                drt("Grp_Name") = "x Difference x"
                drt("Acc_Name") = "(***Difference in Op. Balance***)"
                drt("Credit") = OpDr - OpDc
                dt.Rows.Add(drt)
            ElseIf OpDc > OpDr Then
                drt = dt.NewRow()
                drt("Grp_code") = -2
                drt("Grp_Name") = "x Difference x"
                drt("Acc_Name") = "(***Difference in Op. Balance***)"
                drt("Debit") = OpDc - OpDr
                dt.Rows.Add(drt)
            End If
        End If
        dt.AcceptChanges()
        ' Groups 16, 15 and 29 each collapse to one net row (Debit minus Credit, nulls counted as
        ' 0). A positive net goes to Debit and a negative one to Credit as its absolute value. For
        ' example, rows Dr 500 / Cr 200 and Cr 100 net to 200 Debit. The row's name is taken from
        ' the last matching row.
        If ChkSummary.Checked = True Then
            Dim OpRec, OpPay, OpDep As Double
            Dim RecHead, PayHead, depHead As String
            OpRec = 0 : OpPay = 0 : OpDep = 0
            Dim drow() As DataRow
            'Receivables====================
            drow = dt.Select("grp_Code=16")
            For i = 0 To drow.Length - 1
                If IsDBNull(drow(i)("Debit")) Then drow(i)("Debit") = 0
                If IsDBNull(drow(i)("Credit")) Then drow(i)("Credit") = 0
                OpRec += drow(i)("Debit") - drow(i)("Credit")
                RecHead = drow(i)("Grp_name")
            Next
            'PayaBle=========================
            drow = dt.Select("grp_Code=15")
            For i = 0 To drow.Length - 1
                If IsDBNull(drow(i)("Debit")) Then drow(i)("Debit") = 0
                If IsDBNull(drow(i)("Credit")) Then drow(i)("Credit") = 0
                OpPay += drow(i)("Debit") - drow(i)("Credit")
                PayHead = drow(i)("Grp_name")
            Next
            'Deposits====================
            drow = dt.Select("grp_Code=29")
            For i = 0 To drow.Length - 1
                If IsDBNull(drow(i)("Debit")) Then drow(i)("Debit") = 0
                If IsDBNull(drow(i)("Credit")) Then drow(i)("Credit") = 0
                OpDep += drow(i)("Debit") - drow(i)("Credit")
                depHead = drow(i)("Grp_name")
            Next
            drow = Nothing
            'Delete Records
            For Each dtRow As DataRow In dt.Rows
                If dtRow("grp_code") = 16 Then
                    dtRow.Delete()
                ElseIf dtRow("grp_code") = 15 Then
                    dtRow.Delete()
                ElseIf dtRow("grp_code") = 29 Then
                    dtRow.Delete()
                End If
            Next
            dt.AcceptChanges()

            ' A net of exactly 0 adds no row, so that group vanishes from the summary.
            If OpRec <> 0 Then
                drt = dt.NewRow()
                drt("Grp_code") = 16
                drt("Grp_Name") = RecHead
                drt("Acc_Name") = RecHead
                drt("Debit") = IIf(OpRec > 0, OpRec, DBNull.Value)
                drt("Credit") = IIf(OpRec < 0, Math.Abs(OpRec), DBNull.Value)
                dt.Rows.Add(drt)
                dt.AcceptChanges()
            End If
            If OpPay <> 0 Then
                drt = dt.NewRow()
                drt("Grp_code") = 15
                drt("Grp_Name") = PayHead
                drt("Acc_Name") = PayHead
                drt("Debit") = IIf(OpPay > 0, OpPay, DBNull.Value)
                drt("Credit") = IIf(OpPay < 0, Math.Abs(OpPay), DBNull.Value)
                dt.Rows.Add(drt)
                dt.AcceptChanges()
            End If
            If OpDep <> 0 Then
                drt = dt.NewRow()
                drt("Grp_code") = 29
                drt("Grp_Name") = depHead
                drt("Acc_Name") = depHead
                drt("Debit") = IIf(OpDep > 0, OpDep, DBNull.Value)
                drt("Credit") = IIf(OpDep < 0, Math.Abs(OpDep), DBNull.Value)
                dt.Rows.Add(drt)
                dt.AcceptChanges()
            End If

        End If


        ' The view is kept in a field because Button1_Click prints from it, keeping the report's
        ' sort and rows the same as the grid's.
        dataSortView = New DataView(dt)
        dataSortView.Sort = "Grp_Name,acc_name ASC"
        ' Clearing the columns makes the grid regenerate them from the new table. Each column
        ' named below must exist in GetTB's result, or the lookup returns Nothing and setting a
        ' property on it fails.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dataSortView

        DataGridView1.Columns("Acc_No").Width = 50
        DataGridView1.Columns("Acc_Name").Width = 300
        DataGridView1.Columns("Debit").Width = 80
        DataGridView1.Columns("Debit").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Credit").Width = 80
        DataGridView1.Columns("Credit").DefaultCellStyle.Format = Amountformat
        DataGridView1.Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Grp_Name").Width = 150
        DataGridView1.Columns("Grp_Code").Width = 50
        DataGridView1.Columns("Grp_Code").DisplayIndex = 5
        DataGridView1.Columns("RGrp_Name").Visible = False
        DataGridView1.Columns("RGrp_Code").Visible = False
        DataGridView1.Columns("Grp_Code").Visible = False
        DataGridView1.Columns("Sub_Code").Visible = False
        DataGridView1.Columns("Subs_Type").Visible = False
        Button1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmAccRepTB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub FrmAccRepTB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape (character 27) closes the form.
        If Asc(e.KeyChar) = 27 Then Me.Close()

    End Sub

    Private Sub FrmAccRepTB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Today
        Dtpto.Value = Today
        DtpFrom.Format = DateTimePickerFormat.Custom
        Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = DateFormat
        Dtpto.CustomFormat = DateFormat
        Me.MdiParent = frmHome
        ' A "<All>" row with code -1 is appended; btnShow treats any value below 0 as unfiltered.
        ' The combo binds through the table's default view, so its list follows this sort by name.
        dtgrp = GetDatatable("Select Grp_code,Grp_name from Acc_Group where active=true", cnnAcc)
        Dim drow As DataRow = dtgrp.NewRow
        drow("grp_code") = -1
        drow("grp_name") = "<All>"
        dtgrp.Rows.Add(drow)
        dtgrp.DefaultView.Sort = "Grp_Name"
        cmbSubType.DisplayMember = "Grp_name"
        cmbSubType.ValueMember = "grp_code"
        cmbSubType.DataSource = dtgrp
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim RptName As String = AssemblyName & ".AccRepTB.rdlc"
        Dim rdChart As New ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FrmName As String
            Dim theParameters As New List(Of ReportParameter)()
            If ChkOmitOB.Checked Then
                ' Net-transaction mode shows the From–To period; the trial balance heading shows
                ' only the Dtpto date. The group name is added only when a real group is selected.
                FrmName = "Net Transaction Report " & IIf(Val(cmbSubType.SelectedValue) > 0, " Group : " & cmbSubType.Text, "") & vbNewLine & "From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy") & IIf(ChkOmitOB.Checked = True, " (Net Transaction Only)", "")
            Else
                FrmName = "Trial Balamce " & IIf(Val(cmbSubType.SelectedValue) > 0, " Group : " & cmbSubType.Text, "") & vbNewLine & "As on " & Format(Dtpto.Value, "dd-MMM-yyyy")
            End If
            theParameters.Add(New ReportParameter("Heading", FrmName))
            theParameters.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            theParameters.Add(New ReportParameter("AmtFormat", Amountformat))
            Dim frm As New frmReportviewer
            ' The resource name, the data source name "DataSet1_TB" and the parameters Heading,
            ' CompanyName and AmtFormat must all match what the embedded RDLC declares.
            frm.ReportViewer1.LocalReport.ReportEmbeddedResource = RptName
            rdChart.Name = "DataSet1_TB"
            rdChart.Value = dataSortView
            frm.ReportViewer1.LocalReport.DataSources.Add(rdChart)
            frm.ReportViewer1.LocalReport.SetParameters(theParameters)
            frm.Show()
            frm.ReportViewer1.RefreshReport()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

    Private Sub DtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter here does the same as Enter in the grid: it opens the ledger for the grid's
            ' current row.
            If DataGridView1.CurrentCell IsNot Nothing Then OpenLedger(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub

    Private Sub DtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpFrom.ValueChanged
        ' Any rows in dsp's first table are cleared when the start date changes; this does nothing
        ' until dsp holds a table.
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub

    Private Sub Dtpto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub ChkOmitOB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOmitOB.CheckedChanged
        ' Opening balances are omitted only in this mode, so the start date is editable only then.
        DtpFrom.Enabled = ChkOmitOB.Checked
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then OpenLedger(DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value)
    End Sub
    Private Sub OpenLedger(ByVal AccNo)
        ' Rows with no account number (null or 0) open nothing. This includes the difference row
        ' and the summary rows, which never set Acc_No.
        If Not (IsDBNull(AccNo) OrElse AccNo = 0) Then
            Try
                Dim frm As New frmRepLedger
                ' The form is shown before its controls are set; the ledger runs from 1 January of
                ' Dtpto's year to Dtpto, and PerformClick runs its own Show.
                frm.Show()
                frm.DtpFrom.Value = "01/01/" & Year(Dtpto.Value).ToString
                frm.Dtpto.Value = Dtpto.Value
                frm.cmbAccount.SelectedValue = AccNo.ToString
                frm.btnShow.PerformClick()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If DataGridView1.CurrentCell IsNot Nothing Then OpenLedger(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim total As Double = 0
        ' Status totals appear only for a multi-cell selection. Val turns text cells into 0, and a
        ' conversion that fails is swallowed by the empty Catch, yet those cells still count. For
        ' example, cells 100, 200 and "Cash" give Total 300, Average 100, Count 3.
        If DataGridView1.SelectedCells.Count > 1 Then
            For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                Try
                    total += Val(DataGridView1.SelectedCells(i).Value)
                Catch ex As Exception

                End Try

            Next


            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(total, 2), Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(total / DataGridView1.SelectedCells.Count, 2), Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
        End If
    End Sub

    Private Sub cmbSubType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSubType.SelectedIndexChanged
        ' Changing the group clears any rows in dsp's first table, the same as the date pickers
        ' do.
        If dsp.Tables.Count > 0 Then dsp.Tables(0).Rows.Clear()
    End Sub
End Class
