' Shows cheque receipts and payments whose cheque date falls in a chosen range, filtered by cheque
' status, in one grid with a button on each row for changing the status. LoadCheques queries
' Receipts and Payments separately, merges them into dttemp and rebuilds the grid columns. The
' load event, the list button, the status combo and the close of the status dialog all lead back
' to it. The isStartup flag stops the combo's change event from reloading while the load event
' sets its first index.
Imports System.Data.OleDb
Public Class FrmChequeClear

    Dim dttemp As DataTable
    Dim isStartup As Boolean
    Public isStartupLoad As Boolean = False

    Private Sub FrmChequeClear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MdiParent = frmHome
        isStartup = True
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' The default range is the 90 days up to the server's current time.
        DtpFrom.Value = DateAdd(DateInterval.Day, -90, GetServerDateTime)
        Dtpto.Value = GetServerDateTime
        cmbOption.SelectedIndex = 0
        LoadCheques()
        isStartup = False
    End Sub

    Private Sub LoadCheques()
        Me.Cursor = Cursors.WaitCursor
        Dim cstatus As String = ""
        ' Indexes 0, 1 and 2 map to cheque_status 0, 1 and 2; any other index leaves cstatus
        ' empty, so every status is listed.
        If cmbOption.SelectedIndex = 0 Then
            cstatus = " and cheq_status=0 "
        ElseIf cmbOption.SelectedIndex = 1 Then
            cstatus = " and cheq_status=1 "
        ElseIf cmbOption.SelectedIndex = 2 Then
            cstatus = " and cheq_status=2 "
        End If
        ' Receipts fill Debit and set Credit to zero under the tag 'REC'; the payments query does
        ' the reverse with 'PAY', so both results share one schema and the tag travels with
        ' Entry_no to the status dialog.
        Dim dt As DataTable = GetDatatable("Select Voucher_No, entry_date, Acc_name ,Cheque_No,Cheque_date, Amount as Debit,0.0 as Credit,'REC' as TramsType ,Entry_no from Receipts " _
                        & " where pay_mode=1 and   cheque_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & cstatus & " order by cheque_date", cnnAcc)
        ' The copy keeps the receipts after dt is reassigned to the payments, which CopyRows then
        ' merges in.
        dttemp = dt.Copy
        dt = GetDatatable("Select Voucher_No, entry_date, Acc_name ,Cheque_No,Cheque_date, 0 as Debit, Amount as Credit,'PAY' as TramsType ,Entry_no from Payments " _
                        & " where pay_mode=1 and cheque_date between " & DateStr(DtpFrom.Value) & " and " & DateStr(Dtpto.Value) & cstatus & " order by cheque_date", cnnAcc)
        CopyRows(dt, dttemp)
        ' Clearing the columns first removes the button column added by the previous load, so a
        ' reload does not add a second one.
        dgRep.Columns.Clear()
        ' Each query is ordered only within its own table; this view sort mixes receipts and
        ' payments by cheque date.
        dttemp.DefaultView.Sort = "Cheque_Date"
        dgRep.DataSource = dttemp
        dgRep.Columns("Entry_no").Visible = False
        dgRep.Columns("Entry_Date").Width = 90
        dgRep.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
        dgRep.Columns("Entry_Date").HeaderText = "Vchr Date"
        dgRep.Columns("cheque_Date").HeaderText = "Chq Date"
        dgRep.Columns("Voucher_no").Width = 70
        dgRep.Columns("Acc_Name").Width = 200
        dgRep.Columns("Debit").Width = 80
        dgRep.Columns("Debit").HeaderText = "Receipt"
        dgRep.Columns("Debit").DefaultCellStyle.Format = Amountformat
        dgRep.Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgRep.Columns("Credit").Width = 80
        dgRep.Columns("Credit").HeaderText = "Payment"
        dgRep.Columns("Credit").DefaultCellStyle.Format = Amountformat
        dgRep.Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Dim clc As New DataGridViewButtonColumn
        ' Index 9 puts the button after the nine queried columns.
        dgRep.Columns.Insert(9, clc)
        clc.HeaderText = "Status"
        clc.Text = "Change Status"
        clc.Name = "btnEdit"
        clc.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        clc.UseColumnTextForButtonValue = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        LoadCheques()
    End Sub

    Private Sub cmbOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOption.SelectedIndexChanged
        If Not isStartup Then LoadCheques()
    End Sub

    Private Sub dgRep_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRep.CellClick
        If dgRep.Columns(e.ColumnIndex).Name.Equals("btnEdit") Then
            ' Header clicks report a row index of -1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub
            frmCheqStatus.EntryNo = dgRep.Item("Entry_no", e.RowIndex).Value
            frmCheqStatus.transtype = dgRep.Item("TramsType", e.RowIndex).Value
            frmCheqStatus.ShowDialog()
            ' Reloading shows the new status and drops rows that no longer match the chosen
            ' filter.
            LoadCheques()
        End If
    End Sub

    Private Sub lblexcel_Click(sender As Object, e As EventArgs) Handles lblexcel.Click
        If dgRep.Rows.Count > 0 Then
            ExporttoExcelDG("Cheques " & cmbOption.Text & " Details  ", dgRep, 0)
        End If
    End Sub
End Class
