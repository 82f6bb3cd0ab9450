Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Web
Public Class frmReceipt
    ''' <summary>
    ''' Holds the result set behind the dgList history grid. LoadList clears its tables and refills
    ''' them on every search or filter change, so table 0 is always the latest query.
    ''' </summary>
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' Shared command created on cnnAcc when the form is constructed. LoadList reuses it for list
    ''' queries through DA, and FormClosed disposes it. SaveEntry builds its own commands instead.
    ''' </summary>
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDbDataAdapter(comm)
    Dim drow As DataRow
    ''' <summary>
    ''' Mode of the form: "" for browsing, "NEW", "EDIT" or "DELETE". SetControls and SaveEntry both
    ''' branch on it. btnDel_Click sets "DELETE" only for the length of its SaveEntry call.
    ''' </summary>
    Dim ActionFlag As String = ""

    ''' <summary>
    ''' Table names used when filling and updating the DataSet in SaveEntry. The adapters' Update
    ''' calls look the tables up by these names.
    ''' </summary>
    Private Const TableMaster As String = "Receipts"
    Private Const TableSub As String = "Inv_Settle"
    Private Const TableAcc As String = "Acc_Trans"
    ''' <summary>
    ''' Written to Trans_Type on every ledger and settlement row. Edits and deletes filter on 'REC'
    ''' so that rows of other voucher types that share a trans_no are left alone.
    ''' </summary>
    Private Const TransType As String = "REC"
    ''' <summary>
    ''' Serial key passed to SerialGetUpd and SerialReset when a new entry number is taken or handed
    ''' back.
    ''' </summary>
    Private Const VchrField As String = "REC_NO"
    Private Const VchName As String = "Receipts"

    Private Const qty_action As Integer = -1
    Dim activerow As DataRow
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True
    Dim cb As New OleDbCommandBuilder(DA)
    ''' <summary>
    ''' Stays True during Load so that StatusCmb_SelectedIndexChanged ignores the index set in Load.
    ''' LoadList then runs only once at startup.
    ''' </summary>
    Dim isStartup As Boolean = True
    Dim CurrRow As Integer = 0
    Dim Printer_Name, isCoNamePrint As String
    Dim dtAcc As New DataTable
    Dim dtRAcc As New DataTable
    ''' <summary>
    ''' Open invoices for the selected customer, plus an added Boolean "Select" column that the grid
    ''' edits. CheckNload and cmbAccount_SelectedIndexChanged replace it. SaveEntry, calctotinv and
    ''' the print routine read the ticked rows.
    ''' </summary>
    Dim dtinv As New DataTable
    ''' <summary>
    ''' Public flag that the opening code sets before the form is shown. When True, the access
    ''' checks are skipped, the list is limited to the current bill user's APRVDBY, new rows are
    ''' stamped with that user, and the receipt type is fixed to index 1.
    ''' </summary>
    Public isFromBill As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that the PrintPage and QueryPageSettings handlers below are attached
    ''' to this document.
    ''' </summary>
    Private WithEvents doctoprint As New Printing.PrintDocument
    Private Sub frmReceipt_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The global flag is raised elsewhere when an account is added. Resetting it here means
        ' the account list is reloaded once per addition, not on every activation.
        If newAccAdded Then
            LoadAccounts()
            newAccAdded = False
        End If

    End Sub

    Private Sub frmReceipt_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Ctrl+N, Ctrl+E and Ctrl+S press the matching buttons. PerformClick raises Click only when
    ''' the button can be selected, so a shortcut does nothing while SetControls has its button
    ''' disabled.
    ''' </summary>
    Private Sub frmReceipt_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    btnnew.PerformClick()
                Case Keys.E
                    btnEdit.PerformClick()
                Case Keys.S
                    btnSave.PerformClick()
            End Select
        Else
            ' Enter inside a TextBox moves focus to the next control the way Tab does. Suppressing
            ' the key press keeps the Enter from reaching the box itself.
            If e.KeyCode = Keys.Enter And TypeOf ActiveControl Is TextBox Then
                e.SuppressKeyPress = True
                e.Handled = True
                ProcessTabKey(True)
            End If
        End If
    End Sub
    Private Sub frmReceipt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress


    End Sub
    ''' <summary>
    ''' The order matters. StatusCmb is set while isStartup is still True, so its change handler
    ''' does nothing. LoadList then fills the grid once, and SetControls applies browse mode after
    ''' isformloading is cleared.
    ''' </summary>
    Private Sub frmReceipt_Load(sender As Object, e As EventArgs) Handles Me.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        newAccAdded = False
        lblhead.Text = VchName.ToUpper
        btnmoveFirst.BackgroundImage = My.Resources.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent
        InitialiseControls()
        StatusCmb.SelectedIndex = StatusCmb.Items.Count - 1
        LoadList()
        isformloading = False
        SetControls()
        isStartup = False
    End Sub
    ''' <summary>
    ''' Builds the list query. Single quotes in the search text are doubled. Account name and
    ''' voucher number match anywhere in the text, and the cheque number uses LIKE with no wildcard,
    ''' so it must match whole. Example: "AB" gives acc_name like '%AB%' or cheque_no like 'AB' or
    ''' voucher_no like '%AB%'.
    ''' </summary>
    Sub LoadList()
        Cursor = Cursors.WaitCursor
        Dim seltext As String = searchtxt.Text.Replace("'", "''")
        Dim strSQL As String
        Dim selstr As String = ""
        selstr &= IIf(Isempty(seltext), " where 1=1 ", " where (acc_name like '%" & seltext & "%' or cheque_no like '" & seltext & "' or voucher_no like '%" & seltext & "%') ")
        ' Unless the status combo shows "<ALL>", its SelectedIndex is used directly as the
        ' pay_type code. The order of the combo items must therefore match the stored pay_type
        ' values.
        If Not (StatusCmb.Text.ToUpper.Contains("<ALL>")) Then
            selstr = selstr & " and pay_type=" & StatusCmb.SelectedIndex.ToString
        End If
        If (isFromBill) Then
            selstr = selstr & " and APRVDBY='" & ActiveUserBill.userID & "' "
        End If

        strSQL = "Select Voucher_No , entry_date ,Amount,acc_name,cheque_No,cheque_date,Ref_No,Narration,Entry_no,pkey from Receipts " & selstr & " order by entry_No desc"
        ' The columns are cleared before rebinding so that the header, width and format settings
        ' below apply to freshly generated columns for the new table.
        dgList.Columns.Clear()
        comm.CommandText = strSQL
        DA.SelectCommand = comm
        ' Clearing the tables makes Fill create a new table 0 instead of merging rows into the
        ' previous result.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgList.DataSource = DsMaster.Tables(0)
        dgList.Columns("Entry_Date").HeaderText = "Rec Date"
        dgList.Columns("Voucher_no").HeaderText = "Vchr No"
        dgList.Columns("Voucher_no").Width = 55
        dgList.Columns("Amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True
        dgList.Columns("Entry_no").Visible = False
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs the licence check first, then field validation (skipped for DELETE), then the cheque
    ''' duplicate check, and only then SaveEntry. Each failed check puts focus on, or drops down,
    ''' the control at fault and leaves the form in its current mode.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If CheckIfEntryBlocked() = True Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not ActionFlag = "DELETE" Then
            If Val(amounttxt.Text) <= 0 Then
                MsgBox("A valid Amount is Required", MsgBoxStyle.Exclamation)
                amounttxt.Focus()
                Exit Sub
            End If
            If Val(disctxt.Text) < 0 Then
                MsgBox("Invalid Discount", MsgBoxStyle.Exclamation)
                disctxt.Focus()
                Exit Sub
            End If
            If cmbpaytype.SelectedIndex = -1 Then
                MsgBox("Rec type is Required", MsgBoxStyle.Exclamation)
                cmbpaytype.DroppedDown = True
                Exit Sub
            End If
            If cmbPaymode.SelectedIndex = -1 Then
                MsgBox("Rec Mode selection is Required", MsgBoxStyle.Exclamation)

                cmbPaymode.DroppedDown = True
                Exit Sub
            End If
            If cmbAccount.SelectedIndex = -1 Then
                MsgBox("Account selection is Required", MsgBoxStyle.Exclamation)
                cmbAccount.DroppedDown = True
                Exit Sub
            End If
            If cmbPayFrom.SelectedIndex = -1 Then
                MsgBox("Receipt to accoumnt selection is Required", MsgBoxStyle.Exclamation)
                cmbPayFrom.DroppedDown = True
                Exit Sub
            End If

            ' Pay mode index 1 needs a cheque number that no other receipt uses. In EDIT the
            ' receipt's own entry_no is excluded, so saving again with an unchanged cheque number
            ' passes.
            If cmbPaymode.SelectedIndex = 1 Then
                If Isempty(chequenotxt.Text) Then
                    MsgBox("Cheque No is  Required", MsgBoxStyle.Exclamation)
                    chequenotxt.Focus()
                    Exit Sub
                End If
                Dim querystr = "select entry_no from Receipts where cheque_no like '" & chequenotxt.Text.Trim.Replace("'", "''") & "'"
                If ActionFlag = "EDIT" Then
                    querystr = querystr & " and entry_no <> " & txtEntryNo.Text
                End If

                If GetRecordCount(querystr) > 0 Then
                    MsgBox("Cheque No already exists", MsgBoxStyle.Exclamation)
                    chequenotxt.Focus()
                    Exit Sub
                End If
            End If
            ' In mode index 0 the cheque field is blanked, so a leftover number is not saved or
            ' printed with the receipt.
            If cmbPaymode.SelectedIndex = 0 Then
                chequenotxt.Text = ""
            End If

        End If


        ' On success the form returns to browse mode with Edit, Delete and Print enabled for the
        ' receipt still on screen. picWA is enabled so that a message can be sent for it, and
        ' LoadList refreshes the history grid.
        If SaveEntry() Then
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
            End If
            If Not ActionFlag = "DELETE" Then
                picWA.Enabled = True
            End If
            ActionFlag = ""
            SetControls()
            StatusCmb.SelectedIndex = StatusCmb.Items.Count - 1
            Cursor = Cursors.Default
            btnSave.Enabled = False
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnPrint.Enabled = True
            LoadList()
        Else
            btnSave.Enabled = True
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Writes the receipt in three tables in one transaction. NEW takes a new serial and adds a
    ''' master row. EDIT loads the existing row and marks all its REC ledger and settlement rows
    ''' deleted. Both then add fresh ledger and settlement rows. Returns True only after a commit.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Dim command As OleDbCommand = cnnAcc.CreateCommand
        Dim comm3 As OleDbCommand = cnnAcc.CreateCommand
        Dim comm4 As OleDbCommand = cnnAcc.CreateCommand
        ' This local builder hides the form-level cb. It is pointed at each adapter in turn before
        ' that adapter's Update, so it generates commands for the right table.
        Dim cb As New OleDbCommandBuilder
        Dim da As New OleDbDataAdapter(command)
        Dim dasub As New OleDbDataAdapter(comm3)
        Dim daacc As New OleDbDataAdapter(comm4)

        Dim Ds As New DataSet
        Dim VchrNo As Long = 0
        Dim mySqlstr As String
        Dim transact As OleDbTransaction
        Dim ErrMsg As String
        Dim drw, drn, dr4 As DataRow
        Dim dtsub As New DataTable
        Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' The voucher text is returned, and the entry number is read from VchrNo after the
            ' call. Str puts a leading space before positive numbers (25 becomes " 25"). Val and
            ' the Trim calls in the SQL strings absorb that space.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, VchrNo, True)
            txtEntryNo.Text = Str(VchrNo)
            ' A zero entry number means no serial was obtained, so the save stops before anything
            ' is written.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                ErrMsg = "Unable to update Entry No, please try again "
                MsgBox(ErrMsg, MsgBoxStyle.Information, "Error getting next No")
                btnSave.Enabled = True
                Cursor = Cursors.Default
                Return False
            End If
        End If

        Select Case ActionFlag

            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    ' For NEW, a query on the new entry number should find nothing. A row found
                    ' means the number is already used, and the save aborts. The Fill also gives
                    ' the empty table its columns so that NewRow works.
                    mySqlstr = "Select * from Receipts where Entry_no=" & Trim(txtEntryNo.Text)
                    command.CommandText = mySqlstr
                    da.SelectCommand = command
                    da.Fill(Ds, TableMaster)
                    If Ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Ds.Tables.Clear()
                        Return False
                    End If
                    drw = Ds.Tables(TableMaster).NewRow()
                    drw("Entry_no") = Val(txtEntryNo.Text)
                    drw("Voucher_no") = Trim(vchrnotxt.Text)
                    If (isFromBill) Then
                        drw("APRVDBY") = ActiveUserBill.userID
                    End If
                    ' These selects are filled only to get the Acc_Trans and Inv_Settle schemas
                    ' for NewRow. Rows that come back are not modified.
                    comm4.CommandText = "select * from Acc_Trans where Pkey=0"
                    daacc.SelectCommand = comm4
                    daacc.Fill(Ds, TableAcc)
                    comm3.CommandText = "select * from Inv_Settle where Pkey=0"
                    dasub.SelectCommand = comm3
                    dasub.Fill(Ds, TableSub)
                Else
                    mySqlstr = "Select * from Receipts where Entry_no=" & Trim(txtEntryNo.Text)
                    command.CommandText = mySqlstr
                    da.SelectCommand = command
                    da.Fill(Ds, TableMaster)
                    ' An EDIT whose entry number has disappeared from Receipts stops here without
                    ' writing anything.
                    If Ds.Tables(0).Rows.Count = 0 Then ' no match is found
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        Ds.Tables.Clear()
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Return False
                    End If
                    drw = Ds.Tables(TableMaster).Rows(0)
                    comm4.CommandText = "select * from Acc_Trans where Trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like 'REC' "
                    daacc.SelectCommand = comm4
                    daacc.Fill(Ds, TableAcc)
                    ' Each existing ledger row is only marked Deleted. Unchanged rows stay in the
                    ' collection, so the loop is not disturbed, and Update later sends them as
                    ' deletes. The rows added below replace them completely.
                    For Each dr4 In Ds.Tables(TableAcc).Rows
                        dr4.Delete()
                    Next
                    comm3.CommandText = "select * from Inv_Settle where  Trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like 'REC' "
                    dasub.SelectCommand = comm3 : dasub.Fill(Ds, TableSub)
                    For Each drn In Ds.Tables(TableSub).Rows
                        drn.Delete()
                    Next
                End If

                ' A new DateTime is DateTime.MinValue. Receipts not paid by cheque store that
                ' value as cheque_Date.
                Dim DateNull As New DateTime
                drw("Entry_Date") = DtptransDate.Value.Date
                drw("cheque_Date") = IIf(cmbPaymode.SelectedIndex = 1, dtpChequeDate.Value.Date, DateNull.Date)

                drw("REF_NO") = RefNotxt.Text
                drw("narration") = Narrationtxt.Text
                drw("discount") = Val(disctxt.Text)
                drw("Amount") = Val(amounttxt.Text)
                ' The account name is copied into the receipt and cut to its first 40 characters.
                drw("Acc_Name") = Mid(cmbAccount.Text, 1, 40)
                drw("Acc_no") = cmbAccount.SelectedValue.ToString
                drw("rAcc_no") = cmbPayFrom.SelectedValue.ToString
                drw("cheque_no") = chequenotxt.Text
                drw("cheq_status") = 0
                drw("narration") = Narrationtxt.Text
                drw("pay_type") = cmbpaytype.SelectedIndex
                drw("pay_mode") = cmbPaymode.SelectedIndex
                ' Member details are stored only when the account number is 50, which is the same
                ' test that shows panelsubs. For any other account the member fields are blanked
                ' and mem_id is set to 0.
                If (Val(cmbAccount.SelectedValue.ToString) = 50) Then
                    drw("mahall_no") = MahNotxt.Text
                    drw("mem_id") = MahNotxt.Tag
                    drw("mem_name") = Mid(memnametxt.Text, 1, 40)
                Else
                    memnametxt.Text = ""
                    drw("mahall_no") = ""
                    drw("mem_id") = 0
                    drw("mem_name") = ""
                End If
                ' Only a new row has to be added. In EDIT the row came from the Fill, so the
                ' assignments above already mark it Modified.
                If ActionFlag = "NEW" Then
                    Ds.Tables(TableMaster).Rows.Add(drw)
                End If
                ' For receipt type index 1, each invoice ticked in dtinv becomes one Inv_Settle
                ' row. Its Amtpaid equals the invoice's full amount. Rows whose Select is DBNull
                ' count as unticked.
                If cmbpaytype.SelectedIndex = 1 Then
                    For Each drv In dtinv.Rows
                        If Not (IsDBNull(drv("Select"))) Then
                            If drv("Select") Then
                                drn = Ds.Tables(TableSub).NewRow()
                                drn("Trans_no") = Val(txtEntryNo.Text)
                                drn("doc_Vchr_no") = drv("Voucher_No")
                                drn("doc_Entryno") = drv("Entry_No")
                                drn("doc_type") = drv("trans_type")
                                drn("Inv_no") = drv("Inv_No")
                                drn("Amount") = drv("Amount")
                                drn("trans_type") = TransType
                                drn("Acc_No") = cmbAccount.SelectedValue.ToString
                                drn("Amtpaid") = drv("Amount")
                                Ds.Tables(TableSub).Rows.Add(drn)
                            End If
                        End If
                    Next
                End If
                ' Each mode writes one ledger row that credits the chosen account. Index 0 and
                ' index 2 debit the account picked in cmbPayFrom, and index 1 debits account 14.
                ' The narration joins the voucher number, the cheque or reference number and the
                ' narration text, cut to 100 characters.
                If cmbPaymode.SelectedIndex = 0 Then 'CASH
                    dr4 = Ds.Tables(TableAcc).NewRow
                    dr4("trans_no") = Val(txtEntryNo.Text)
                    ErrMsg = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", " No:" & chequenotxt.Text) & " " & Narrationtxt.Text
                    dr4("trans_Date") = DtptransDate.Value.Date
                    dr4("Vchr_no") = Trim(vchrnotxt.Text)
                    dr4("Amount") = Val(amounttxt.Text)
                    dr4("Narration") = Mid(ErrMsg, 1, 100)
                    dr4("CrAcc_No") = cmbAccount.SelectedValue.ToString
                    dr4("DrAcc_No") = cmbPayFrom.SelectedValue.ToString 'cash acount
                    dr4("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(dr4)
                ElseIf cmbPaymode.SelectedIndex = 1 Then
                    dr4 = Ds.Tables(TableAcc).NewRow
                    dr4("trans_no") = Val(txtEntryNo.Text)
                    ErrMsg = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", "  Cheq No:" & chequenotxt.Text) & " " & Narrationtxt.Text & " " & memnametxt.Text
                    dr4("trans_Date") = DtptransDate.Value.Date
                    dr4("Vchr_no") = Trim(vchrnotxt.Text)
                    dr4("Amount") = Val(amounttxt.Text)
                    dr4("Narration") = Mid(ErrMsg, 1, 100)
                    dr4("CrAcc_No") = cmbAccount.SelectedValue.ToString
                    dr4("DrAcc_No") = 14 'Deposit to bank
                    dr4("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(dr4)
                ElseIf cmbPaymode.SelectedIndex = 2 Then 'BANK/transfer
                    dr4 = Ds.Tables(TableAcc).NewRow
                    dr4("trans_no") = Val(txtEntryNo.Text)
                    ErrMsg = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", "  Ref No:" & chequenotxt.Text) & " " & Narrationtxt.Text & " " & memnametxt.Text

                    dr4("trans_Date") = DtptransDate.Value.Date
                    dr4("Vchr_no") = Trim(vchrnotxt.Text)
                    dr4("Amount") = Val(amounttxt.Text)
                    dr4("Narration") = Mid(ErrMsg, 1, 100)
                    dr4("CrAcc_No") = cmbAccount.SelectedValue.ToString
                    dr4("DrAcc_No") = cmbPayFrom.SelectedValue.ToString 'Bank acount
                    dr4("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(dr4)

                End If

                ' A discount on a customer receipt adds a second credit to the account, debited to
                ' account 10. Example: invoices of 1000 with a discount of 50 save amount 950 plus
                ' discount 50, so the account is credited 1000 in total.
                If Val(disctxt.Text) > 0 And cmbpaytype.SelectedIndex = 1 Then
                    dr4 = Ds.Tables(TableAcc).NewRow
                    dr4("trans_no") = Val(txtEntryNo.Text)
                    ErrMsg = "Discount Received, Pay #:" & vchrnotxt.Text
                    dr4("trans_Date") = DtptransDate.Value.Date
                    dr4("Vchr_no") = Trim(vchrnotxt.Text)
                    dr4("Amount") = Val(disctxt.Text)
                    dr4("Narration") = Mid(ErrMsg, 1, 100)
                    dr4("CrAcc_No") = cmbAccount.SelectedValue.ToString
                    dr4("DrAcc_No") = 10 'Discount
                    dr4("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(dr4)
                End If
                'Do processing now
                transact = cnnAcc.BeginTransaction()
                Try
                    ' Every select command is enlisted in the transaction before its adapter's
                    ' Update runs on cnnAcc.
                    comm4.Transaction = transact
                    command.Transaction = transact
                    comm3.Transaction = transact
                    ' The master row is written first, then the ledger rows, then the settlement
                    ' rows. An exception at any step rolls back all three.
                    cb.DataAdapter = da 'assign parent table to command builder - otherwise it tends to work on subtable ??
                    da.Update(Ds, TableMaster) 'update main table
                    cb.DataAdapter = daacc
                    daacc.Update(Ds, TableAcc)
                    cb.DataAdapter = dasub
                    dasub.Update(Ds, TableSub)
                    transact.Commit()
                    SaveEntry = True
                Catch ex As Exception
                    ' After a rollback, a NEW entry hands its serial back through SerialReset and
                    ' resets the number fields. The next Save then asks for a fresh number.
                    transact.Rollback()
                    MsgBox("Update failed..!" & vbNewLine & ex.Message & "  " & ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    SaveEntry = False
                    If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                        SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text))
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try

            Case "DELETE"
                ' The original colour is kept in Tag while the form turns red during the
                ' confirmation. DefaultButton2 makes No the default, and the colour is restored
                ' after either answer.
                Tag = BackColor
                BackColor = Color.Tomato
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "Deleting....!") = MsgBoxResult.Yes Then
                    transact = cnnAcc.BeginTransaction()
                    Try
                        comm4.Transaction = transact
                        command.Transaction = transact
                        comm3.Transaction = transact
                        ' Deleting is done with direct SQL inside one transaction. The ledger and
                        ' settlement deletes are limited to 'REC' rows with this trans_no.
                        mySqlstr = "DELETE FROM  Receipts  WHERE Entry_no=" & Trim(txtEntryNo.Text)
                        command.CommandText = mySqlstr
                        command.ExecuteNonQuery()
                        mySqlstr = "DELETE FROM  Acc_Trans  WHERE trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like 'REC' "
                        comm4.CommandText = mySqlstr
                        comm4.ExecuteNonQuery()
                        mySqlstr = "DELETE FROM  Inv_Settle  WHERE trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like 'REC' "
                        comm3.CommandText = mySqlstr
                        comm3.ExecuteNonQuery()
                        transact.Commit()
                        SaveEntry = True
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        transact.Rollback()
                        MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                        SaveEntry = False
                    End Try
                Else
                    SaveEntry = False
                End If
                Me.BackColor = Me.Tag
                Cursor = Cursors.Default

        End Select
        ' Disposes the local adapters, commands and DataSet created for this call, on every path
        ' that reaches the end of the Select.
        Cursor = Cursors.Default
        dasub.Dispose()
        da.Dispose()
        daacc.Dispose()
        command.Dispose()
        comm3.Dispose()
        comm4.Dispose()
        Ds.Dispose()
        cb.Dispose()
        drn = Nothing
        drw = Nothing
        dr4 = Nothing

    End Function
    ''' <summary>
    ''' Abandons a new or edited entry without saving, returns to browse mode and blanks every
    ''' field.
    ''' </summary>
    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
        picWA.Enabled = False
    End Sub
    ''' <summary>
    ''' Also empties dtinv and removes its row filter. It sets MahNotxt.Tag to 0, the same mem_id
    ''' that SaveEntry stores when there is no member.
    ''' </summary>
    Private Sub ClearScreen()
        lblinvtot.Text = ""
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        disctxt.Text = ""
        cmbAccount.SelectedIndex = -1
        cmbPayFrom.SelectedIndex = -1
        cmbpaytype.SelectedIndex = -1
        Narrationtxt.Text = ""
        chequenotxt.Text = ""
        RefNotxt.Text = ""
        amounttxt.Text = ""
        disctxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
        dtpChequeDate.Value = GetServerDateTime()
        dtpChequeDate.Checked = False
        dtinv.DefaultView.RowFilter = ""
        dtinv.Rows.Clear()
        MahNotxt.Text = ""
        MahNotxt.Tag = 0
        memnametxt.Text = ""
    End Sub
    Private Sub InitialiseControls()
        drow = Nothing
        btnSave.Text = "Save"
    End Sub
    ''' <summary>
    ''' Enables or disables controls for the current mode. In browse mode the voucher box is
    ''' editable so that typing a number loads it through vchrnotxt_Validating. Any other value,
    ''' including "DELETE", leaves the controls as they are.
    ''' </summary>
    Private Sub SetControls()
        Select Case ActionFlag
            Case ""
                Panelmain.Enabled = False
                btnnew.Enabled = True
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnAbort.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                btnEdit.Enabled = False
                Panelnavig.Enabled = True
                vchrnotxt.ReadOnly = False
                DtptransDate.Enabled = False
                DGInv.ReadOnly = True
            Case "NEW"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                vchrnotxt.Text = "<Auto>"
                DtptransDate.Enabled = True
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                cmbPaymode.SelectedIndex = -1
                dtpChequeDate.Value = GetServerDateTime()
                DGInv.ReadOnly = False
            Case "EDIT"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                DtptransDate.Enabled = True
                DGInv.ReadOnly = False
        End Select

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Access is checked unless the form was opened from billing. A receipt whose cheque status is
    ''' above zero cannot be deleted. SaveEntry asks for confirmation, and the screen is reset and
    ''' the list reloaded whatever the answer was.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If isFromBill OrElse CheckUserAccess(ActiveUser.userID, DtptransDate.Value, VchName, "Delete", False) Then
            If GetRecordCount("select entry_no from Receipts where cheq_Status >0 and  Entry_No=" & txtEntryNo.Text) > 0 Then
                MsgBox("Cheque cleared or bounced, Cannot delete", MsgBoxStyle.Exclamation, "Access denied")
                Exit Sub
            End If
            ActionFlag = "DELETE"
            SaveEntry()
            ActionFlag = ""
            SetControls()
            InitialiseControls()
            ClearScreen()
            LoadList()

        End If

    End Sub
    ''' <summary>
    ''' Clicks on headers give an index of -1 and are ignored. Clicks are also ignored while a NEW
    ''' or EDIT is open, so unsaved input is not overwritten by a loaded record.
    ''' </summary>
    Private Sub dgList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
                Exit Sub
            Else
                If ActionFlag <> "" Then Exit Sub
                Dim EntryNo As Long
                EntryNo = dgList.Rows(e.RowIndex).Cells("Entry_No").Value
                CheckNload(EntryNo, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Loads one receipt into the form, by entry number when Eno is above zero and by voucher
    ''' number otherwise. Returns False with a message when nothing matches. The error handler lets
    ''' type-mismatch errors (13) pass silently; any other error is shown, and loading continues
    ''' with the next line.
    ''' </summary>
    Function CheckNload(ByVal Eno As Long, VchrNo As String) As Boolean
        On Error GoTo errorout
        Dim dt As New DataTable
        Cursor = Cursors.WaitCursor
        InitialiseControls()
        If Eno > 0 Then
            dt = GetDatatable("SELECT * from Receipts where Entry_no=" & Eno, cnnAcc)
        Else
            dt = GetDatatable("SELECT * from Receipts where Voucher_no='" & Replace(VchrNo, "'", "''") & "'", cnnAcc)
        End If

        If dt.Rows.Count = 0 Then
            Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            dt = Nothing
            Return False
        End If

        Dim dr1 = dt.Rows(0)
        txtEntryNo.Text = Str(dr1("entry_no"))
        vchrnotxt.Text = dr1("Voucher_no")
        DtptransDate.Value = dr1("Entry_Date")
        ' Setting the type reloads the account list through its change handler. Setting the mode
        ' reloads cmbPayFrom and resets the cheque date, which is why the cheque date is assigned
        ' only afterwards.
        cmbpaytype.SelectedIndex = dr1("pay_type")
        cmbPaymode.SelectedIndex = dr1("pay_mode")
        RefNotxt.Text = dr1("REF_NO")
        Narrationtxt.Text = dr1("Narration")
        chequenotxt.Text = dr1("cheque_no")
        amounttxt.Text = dr1("amount")
        dtpChequeDate.Value = dr1("cheque_date")
        Narrationtxt.Text = dr1("narration")
        disctxt.Text = dr1("discount")
        MahNotxt.Text = dr1("mahall_no")
        MahNotxt.Tag = dr1("mem_id")
        memnametxt.Text = dr1("mem_name")

        ' The accounts are selected after their lists have been rebuilt. Selecting cmbAccount
        ' fires its change handler, which loads invoices. The block below reloads them so that
        ' invoices settled by this receipt are included.
        cmbAccount.SelectedValue = dr1("Acc_no")
        cmbPayFrom.SelectedValue = dr1("rAcc_no")
        If cmbpaytype.SelectedIndex = 1 Then
            Dim qry As String = " and trans_no <> " & txtEntryNo.Text
            dtinv.Columns.Clear()
            ' The customer's SLS and SRT invoices with pay_mode 1 that no settlement row uses,
            ' apart from this receipt's own. Example: Amount 1000, Tax_amt 50, additions 0,
            ' discount 20 and amt_action -1 give an amount of -1030.
            dtinv = GetDatatable("select Voucher_No,Entry_Date,Voucher_No as Inv_No,(Amount+Tax_amt+additions-discount)*amt_action as amount,Trans_Type,Entry_no from inventory_master where acc_no=" & cmbAccount.SelectedValue.ToString & " and pay_mode = 1 and trans_type in ('SLS','SRT') and Entry_no not in (select doc_EntryNo from Inv_Settle where doc_type=inventory_master.trans_type " & qry & " ) order by Entry_date ", cnnAcc)
            dtinv.Columns.Add("Select", Type.GetType("System.Boolean"))
            dtinv.Columns("Select").DefaultValue = False
            DGInv.DataSource = dtinv
            DGInv.Columns("amount").DefaultCellStyle.Format = "##,##0.000"
            DGInv.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGInv.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
            DGInv.Columns("Entry_Date").HeaderText = "Date"
            Dim drArr() As DataRow
            Dim dt2 As New DataTable
            ' Ticks the invoice rows that this receipt settled, matching them on entry number and
            ' document type.
            dt2 = GetDatatable("SELECT * from Inv_Settle where trans_no=" & txtEntryNo.Text & " and trans_type like 'REC'", cnnAcc)
            For Each drw As DataRow In dt2.Rows
                drArr = dtinv.Select("Entry_No=" & drw("doc_EntryNo") & " and trans_type='" & drw("doc_type") & "'")
                If drArr.Length > 0 Then
                    drArr(0)("Select") = True
                End If
            Next
            ' In browse mode only the ticked invoices are shown. btnEdit and btnnew clear the
            ' filter to list all open invoices again.
            dtinv.DefaultView.RowFilter = "select=true"
        End If
        Cursor = Cursors.Default
        CheckNload = True
        ' Edit, Delete and Print are enabled only when a voucher number was actually loaded.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        btnPrint.Enabled = btnEdit.Enabled
        dt.Dispose()
        picWA.Enabled = True
        Exit Function

errorout:
        ' Resume Next continues from the line after the failing one, so one bad column does not
        ' stop the rest of the record from loading.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Description)
        Resume Next
    End Function
    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs)
        dgList.FirstDisplayedScrollingRowIndex = e.NewValue
    End Sub
    Private Sub searchtxt_Click(sender As Object, e As EventArgs) Handles searchtxt.Click

    End Sub
    ''' <summary>
    ''' Every keystroke in the search box runs a new list query.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        LoadList()
    End Sub
    ''' <summary>
    ''' The receipt is reloaded from the database before EDIT starts, so the edit begins from stored
    ''' values. The receipt type is locked because the settlement rows depend on it. The invoice
    ''' filter is cleared so that more invoices can be ticked.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If isFromBill OrElse CheckUserAccess(ActiveUser.userID, DtptransDate.Value, VchName, "Edit", False) Then
            If GetRecordCount("select entry_no from Receipts where cheq_Status >0 and  Entry_No=" & txtEntryNo.Text) > 0 Then
                MsgBox("Cheque cleared or bounced, Cannot modify", MsgBoxStyle.Exclamation, "Access denied")
                Exit Sub
            End If
            CheckNload(Val(txtEntryNo.Text), "")
            InitialiseControls()
            ActionFlag = "EDIT"
            SetControls()
            dtinv.DefaultView.RowFilter = ""
            cmbpaytype.Enabled = False
            picWA.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Starts a blank receipt in mode index 0 (the single account with number 1001 is then selected
    ''' automatically). Billing callers get type index 1, locked; everyone else gets type index 0,
    ''' which they can change. Pay mode is set after SetControls because SetControls resets it to
    ''' -1.
    ''' </summary>
    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        If isFromBill OrElse CheckUserAccess(ActiveUser.userID, DtptransDate.Value, VchName, "New", False) Then
            ActionFlag = "NEW"
            InitialiseControls()
            ClearScreen()
            SetControls()
            cmbAccount.SelectedIndex = -1
            dtinv.DefaultView.RowFilter = ""
            cmbPaymode.SelectedIndex = 0
            DtptransDate.Focus()
            If (isFromBill) Then
                cmbpaytype.SelectedIndex = 1
                cmbpaytype.Enabled = False
            Else
                cmbpaytype.Enabled = True
                cmbpaytype.SelectedIndex = 0
            End If
            picWA.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each navigation button builds a query on Receipts entry numbers. The previous and next
    ''' queries compare against the number on screen, treated as 0 when blank.
    ''' </summary>
    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Receipts")
    End Sub
    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Receipts")
    End Sub
    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        NavigateTo("Select max(entry_no) as Entry_no from Receipts where entry_no < " & Val(txtEntryNo.Text))
    End Sub
    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from Receipts where entry_no > " & Val(txtEntryNo.Text))
    End Sub
    ''' <summary>
    ''' A result of 0 from GetNavigNo means there is nothing to move to, and the current record
    ''' stays on screen.
    ''' </summary>
    Private Sub NavigateTo(SQuery As String)
        Dim entryno As Long = GetNavigNo(SQuery)
        If entryno = 0 Then Exit Sub
        If CheckNload(entryno, "") Then
            btnEdit.Enabled = True
            btnDel.Enabled = btnEdit.Enabled
            btnPrint.Enabled = btnEdit.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Enter in the voucher box moves focus on. Leaving the box raises Validating, which loads the
    ''' typed voucher.
    ''' </summary>
    Private Sub vchrnotxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles vchrnotxt.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            ProcessTabKey(True)
        End If
    End Sub
    ''' <summary>
    ''' A lookup happens only in browse mode, when the box is editable and not empty.
    ''' </summary>
    Private Sub vchrnotxt_Validating(sender As Object, e As CancelEventArgs) Handles vchrnotxt.Validating
        If vchrnotxt.ReadOnly Or Isempty(vchrnotxt.Text) Then Exit Sub
        CheckNload(0, vchrnotxt.Text)
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        printdoc(True)
    End Sub
    Private Sub btnPrint_EnabledChanged(sender As Object, e As EventArgs) Handles btnPrint.EnabledChanged

    End Sub
    Private Sub StatusCmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatusCmb.SelectedIndexChanged
        If isStartup = True Then Exit Sub
        LoadList()
    End Sub
    ''' <summary>
    ''' Uses the printer saved in the registry if a printer with exactly that name is installed.
    ''' Otherwise a print dialog is shown, and cancelling it ends without printing. With isPreview
    ''' the page is shown in a 600x600 preview window instead of being sent to the printer.
    ''' </summary>
    Private Sub printdoc(Optional isPreview As Boolean = False)
        Printer_Name = GetRegistryKey("RecPayPrinter", "")
        isCoNamePrint = GetRegistryKey("PrintHRecPay", "YES").ToUpper.Equals("YES")
        Dim pd As New PrintDialog
        CurrRow = 0
        Dim devicefound As Boolean = False
        Try
            If Not Isempty(Printer_Name) Then
                For i As Integer = 0 To Printing.PrinterSettings.InstalledPrinters.Count - 1
                    If Printer_Name = Printing.PrinterSettings.InstalledPrinters.Item(i) Then
                        pd.PrinterSettings.PrinterName = Printing.PrinterSettings.InstalledPrinters.Item(i)
                        devicefound = True
                        Exit For
                    End If
                Next
            End If
            If devicefound Then
                pd.PrinterSettings.PrinterName = Printer_Name
            Else
                If pd.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If

            If pd.PrinterSettings.PrinterName <> "" Then
                Printer_Name = pd.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If (isPreview) Then
                Using preview = New PrintPreviewDialog
                    preview.Document = doctoprint
                    preview.Document.PrinterSettings.PrinterName = Printer_Name
                    preview.ClientSize = New Size(600, 600)
                    preview.ShowDialog()
                End Using
            Else
                doctoprint.PrinterSettings.PrinterName = Printer_Name
                doctoprint.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the whole receipt on one page. i is the vertical cursor, starting at 28. YPostion (60)
    ''' is used as the left margin. line_len is 827 - 60 = 767. Right-aligned text is placed at
    ''' line_len - width - 60 from that margin.
    ''' </summary>
    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles doctoprint.PrintPage
        Dim fontname As String = "Arial"
        Dim fontsize As Single = 9
        Dim font1 As New Drawing.Font(fontname, fontsize + 5, FontStyle.Bold)
        Dim fontCo As New Drawing.Font(fontname, fontsize + 3, FontStyle.Bold)
        Dim fontbold As New Drawing.Font(fontname, fontsize + 1, FontStyle.Bold)
        Dim fontreg As New Drawing.Font(fontname, fontsize, FontStyle.Regular)
        Dim fontsmall As New Drawing.Font(fontname, fontsize - 2, FontStyle.Regular)
        Dim fontnormalbold As New Drawing.Font(fontname, fontsize, FontStyle.Bold)
        Dim abrush As Brush = Brushes.Black
        Dim i As Integer = 0
        Dim Yvalues As New Dictionary(Of String, Integer)
        Dim XPvalues As New Dictionary(Of String, Integer)
        Dim SegmentValues As New Dictionary(Of String, String)
        Dim pagenowidth As Single = 827
        Dim YPostion As Single
        Dim XPostion As Single
        Dim pagenos As Long = 1

        i = 28
        YPostion = 60 : XPostion = YPostion
        Dim iStyle As Short = 0
        Dim ylnspacing As Single = 20
        Dim llines As String = ""
        Dim line_len As Single
        Dim llen As Single
        line_len = pagenowidth - YPostion
        'name, address and phone
        iStyle = 1
        ' The company heading is drawn only when the registry setting allows it. Otherwise the
        ' cursor skips 60 units, close to the 70 units the heading takes up.
        If isCoNamePrint = True Then
            llen = e.Graphics.MeasureString(ActiveCompany.Name, fontCo, line_len, StringFormat.GenericTypographic).Width
            If iStyle = 1 Then
                ' Centring: for text 200 units wide, XPostion = 767/2 - 100 = 283.5, so drawing
                ' starts at 60 + 283.5 = 343.5. iStyle is always 1 here, so this branch is the one
                ' taken.
                XPostion = line_len / 2 - llen / 2 'center allignment

            ElseIf iStyle = 2 Then
                XPostion = line_len - llen - 10
            Else : XPostion = 0
            End If

            e.Graphics.DrawString(ActiveCompany.Name, fontCo, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
            i = i + ylnspacing
            llines = ActiveCompany.Add1 & "  " & ActiveCompany.Add2
            llen = e.Graphics.MeasureString(llines, fontreg, line_len, StringFormat.GenericTypographic).Width

            If iStyle = 1 Then
                XPostion = line_len / 2 - llen / 2 'center allignment
            ElseIf iStyle = 2 Then
                XPostion = line_len - llen - 10
            Else : XPostion = 0
            End If
            e.Graphics.DrawString(llines, fontreg, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
            i = i + ylnspacing
            llines = ActiveCompany.Phone
            llen = e.Graphics.MeasureString(llines, fontreg, line_len, StringFormat.GenericTypographic).Width

            If iStyle = 1 Then
                XPostion = line_len / 2 - llen / 2 'center allignment
            ElseIf iStyle = 2 Then
                XPostion = line_len - llen - 10
            Else : XPostion = 0
            End If
            e.Graphics.DrawString(llines, fontreg, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
            i = i + 30
        Else
            i = i + 60
        End If


        llines = "RECEIPT VOUCHER"
        llen = e.Graphics.MeasureString(llines, fontbold, line_len, StringFormat.GenericTypographic).Width
        XPostion = line_len / 2 - llen / 2 - 20
        e.Graphics.DrawString(llines, fontbold, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + ylnspacing
        'print page # at right of page heading
        llen = e.Graphics.MeasureString("Page: " & pagenos.ToString.Trim, fontsmall, line_len - 15, StringFormat.GenericTypographic).Width
        XPostion = line_len - llen - 60
        e.Graphics.DrawString("Page: " & pagenos.ToString.Trim, fontsmall, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + ylnspacing

        ' The receipt type is drawn on the left and the voucher number on the right of the same
        ' line. The cursor moves down only after both are drawn.
        llines = "Receipt type   : " & cmbpaytype.Text
        e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)


        llines = "Voucher No : " & vchrnotxt.Text
        llen = e.Graphics.MeasureString(llines, fontnormalbold, line_len, StringFormat.GenericTypographic).Width
        XPostion = line_len - llen - 60
        e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + ylnspacing
        ' A cheque receipt adds a second line with the bank account, 15 units lower. The receipt
        ' date is then drawn on the right of whichever line was drawn last.
        If cmbPaymode.SelectedIndex = 1 Then
            llines = "Receipt mode : " & cmbPaymode.Text & "   No : " & chequenotxt.Text & ", dated : " & Format(dtpChequeDate.Value, DateFormat)
            e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)
            i = i + 15
            llines = "Bank Account  : " & cmbPayFrom.Text
            e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)

        Else
            llines = "Receipt mode : " & cmbPaymode.Text
            e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)

        End If
        llines = "Rec Date : " & Format(DtptransDate.Value, DateFormat)
        llen = e.Graphics.MeasureString(llines, fontnormalbold, line_len, StringFormat.GenericTypographic).Width
        XPostion = line_len - llen - 60
        e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + ylnspacing
        e.Graphics.DrawLine(Pens.Black, YPostion, i, line_len, i)


        i = i + 7

        Dim willpayinvs As String = ""
        ' A customer receipt collects every ticked invoice as "number dated date : amount" for the
        ' settlement text printed further down.
        If cmbpaytype.SelectedIndex = 1 Then
            llines = "Received from : M/S " & cmbAccount.Text
            For Each drw As DataRow In dtinv.Rows
                If drw("select") Then
                    willpayinvs += drw("inv_no") & " dated " & Format(drw("entry_date"), DateFormat) & " : " & Format(drw("Amount"), Amountformat).Trim & " "
                End If
            Next
        Else
            llines = "Account : " & cmbAccount.Text

        End If

        e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)
        i = i + 15
        llines = "Amount Received  :   " & Format(Val(amounttxt.Text), Amountformat).Trim
        llen = e.Graphics.MeasureString(llines, fontnormalbold, line_len, StringFormat.GenericTypographic).Width
        XPostion = line_len - llen - 60
        e.Graphics.DrawString(llines, fontnormalbold, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + 15

        ' The amount is repeated in words under the figure, right-aligned.
        llines = "(" & NoInWords(Val(amounttxt.Text), "", "") & ")"
        llen = e.Graphics.MeasureString(llines, fontreg, line_len, StringFormat.GenericTypographic).Width
        XPostion = line_len - llen - 60
        e.Graphics.DrawString(llines, fontreg, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
        i = i + ylnspacing
        If Val(disctxt.Text) > 0 Then
            llines = "Discount   :   " & Format(Val(disctxt.Text), Amountformat).Trim
            llen = e.Graphics.MeasureString(llines, fontreg, line_len, StringFormat.GenericTypographic).Width
            XPostion = line_len - llen - 60
            e.Graphics.DrawString(llines, fontreg, Brushes.Black, YPostion + XPostion, i, StringFormat.GenericTypographic)
            i = i + ylnspacing
        End If
        ' Word-free wrapping: the substring grows one character at a time from an initial 10 until
        ' it reaches line_len or the end of the text, and is drawn as one line. Drawing then
        ' continues from the next character with a one-character start. For example, 25 characters
        ' that fit on one line print as one line.
        If Narrationtxt.Text.Length > 0 Then
            Dim selStart As Integer = 1
            Dim selLen As Integer = 10
            Dim ln_limit = line_len
            llines = Narrationtxt.Text
ProcPrex:
            Do
                If e.Graphics.MeasureString(Mid(llines, selStart, selLen), fontsmall, Integer.MaxValue, StringFormat.GenericTypographic).Width < ln_limit Then
                    selLen = selLen + 1
                Else
                    Exit Do
                End If
            Loop While Not selStart + selLen > llines.Length
            e.Graphics.DrawString(Mid(llines, selStart, selLen), fontsmall, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)
            i = i + 15
            If selStart + selLen <= llines.Length Then
                selStart = selStart + selLen
                selLen = 1
                GoTo ProcPrex
            End If
            i = i + ylnspacing
        End If
        ' The settlement list is wrapped in the same way as the narration, under a fixed heading.
        If willpayinvs.Length > 0 Then
            willpayinvs = "Received in settlement of inv# :" & willpayinvs
            Dim selStart As Integer = 1
            Dim selLen As Integer = 10
            Dim ln_limit = line_len
            llines = willpayinvs
ProcPre:
            Do
                If e.Graphics.MeasureString(Mid(llines, selStart, selLen), fontsmall, Integer.MaxValue, StringFormat.GenericTypographic).Width < ln_limit Then
                    selLen = selLen + 1
                Else
                    Exit Do
                End If
            Loop While Not selStart + selLen > llines.Length
            e.Graphics.DrawString(Mid(llines, selStart, selLen), fontsmall, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)
            i = i + 15
            If selStart + selLen <= llines.Length Then
                selStart = selStart + selLen
                selLen = 1
                GoTo ProcPre
            End If
            i = i + ylnspacing
        End If

        e.Graphics.DrawLine(Pens.Black, YPostion, i, line_len, i)
        i = i + 5
        e.Graphics.DrawString("Received by (Name and Sign) :", fontnormalbold, Brushes.Black, YPostion, i, StringFormat.GenericTypographic)
        ' The user name and the current time are printed as a stamp in small italic type between
        ' the two signature labels.
        e.Graphics.DrawString("User :" & ActiveUser.user_Name & " " & Format(Now, DateFormat & " - h:mm:tt"), New Font("Courier", 7, FontStyle.Italic), Brushes.Black, YPostion + line_len / 2 - 150, i, StringFormat.GenericTypographic)

        e.Graphics.DrawString("Manager", fontnormalbold, Brushes.Black, YPostion + line_len - 150, i, StringFormat.GenericTypographic)

        ' There is never a second page; everything is drawn on this one.
        e.HasMorePages = False

    End Sub
    ''' <summary>
    ''' PaperSize is measured in hundredths of an inch, so this page is 8.27 by 5.53 inches. Its
    ''' width matches the 827 used as pagenowidth in PrintPage.
    ''' </summary>
    Private Sub doctoprint_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        Dim size As New PaperSize("Custom", 827, 553)
        e.PageSettings.PaperSize = size
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40
    End Sub
    ''' <summary>
    ''' Filters the account list by receipt type index. Index 0 takes groups under schedules ID or
    ''' II, except groups 12 and 13. Index 1 takes group 15, index 2 group 1, and index 3 group 32.
    ''' Index 4 takes every account except 1001. With no type selected, every visible account is
    ''' listed.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim qry As String = "Select Acc_no,Acc_Name,Address,Phone from Accounts where isVisible  "
        If cmbpaytype.SelectedIndex = 0 Then
            qry &= " and grp_code in (select grp_code from acc_group where schedule ='ID' or schedule ='II') and grp_code <>12 and grp_code <> 13 "
        ElseIf cmbpaytype.SelectedIndex = 1 Then
            qry &= " and grp_code=15 "
        ElseIf cmbpaytype.SelectedIndex = 2 Then
            qry &= " and grp_code=1 "
        ElseIf cmbpaytype.SelectedIndex = 3 Then
            qry &= " and grp_code=32 "
        ElseIf cmbpaytype.SelectedIndex = 4 Then
            qry &= " and acc_no <>1001 "
        End If
        qry &= " order by acc_name"

        dtAcc = GetDatatable(qry, cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        cmbAccount.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' The invoice grid, the discount field and the invoice total are shown only for type index 1.
    ''' Clearing the type also unbinds the account list.
    ''' </summary>
    Private Sub cmbpaytype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbpaytype.SelectedIndexChanged
        DGInv.Visible = cmbpaytype.SelectedIndex = 1
        lbldisc.Visible = cmbpaytype.SelectedIndex = 1
        disctxt.Visible = cmbpaytype.SelectedIndex = 1
        lblinvtot.Visible = cmbpaytype.SelectedIndex = 1
        If cmbpaytype.SelectedIndex = -1 Then
            cmbAccount.DataSource = Nothing
            Exit Sub
        End If
        LoadAccounts()
    End Sub
    ''' <summary>
    ''' Fills cmbPayFrom for the chosen mode. Index 0 lists only account 1001, and indexes 1 and 2
    ''' list group 1. A list with exactly one row is selected automatically. The cheque panel is
    ''' shown only for index 1, and the cheque date is reset to the server time on every change.
    ''' </summary>
    Private Sub cmpPaymode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPaymode.SelectedIndexChanged
        If cmbPaymode.SelectedIndex = -1 Then
            cmbPayFrom.DataSource = Nothing
            Exit Sub

        End If
        If cmbPaymode.SelectedIndex = 0 Then
            dtRAcc = GetDatatable("select acc_name ,acc_no from accounts where acc_no=1001", cnnAcc)
        ElseIf cmbPaymode.SelectedIndex = 1 Then
            dtRAcc = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
        ElseIf cmbPaymode.SelectedIndex = 2 Then
            dtRAcc = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1 ", cnnAcc)
        End If
        cmbPayFrom.DisplayMember = "acc_name"
        cmbPayFrom.ValueMember = "acc_No"
        cmbPayFrom.DataSource = dtRAcc
        If dtRAcc.Rows.Count = 1 Then
            cmbPayFrom.SelectedIndex = 0
        Else
            cmbPayFrom.SelectedIndex = -1
        End If
        PanelCheque.Visible = cmbPaymode.SelectedIndex = 1
        dtpChequeDate.Value = GetServerDateTime()
    End Sub

    Private Sub cmbAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAccount.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ProcessTabKey(True)
        End If

    End Sub
    ''' <summary>
    ''' Deselecting the account empties the invoices and hides the member panel. For type index 1
    ''' the account's open invoices are loaded; in EDIT the query excludes this receipt's own
    ''' settlements so that its invoices stay available.
    ''' </summary>
    Private Sub cmbAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAccount.SelectedIndexChanged
        If cmbAccount.SelectedIndex = -1 Then
            dtinv.Rows.Clear()
            panelsubs.Visible = False
            Exit Sub
        End If
        lblAcBalance.Text = "Balance ?"
        If cmbpaytype.SelectedIndex = 1 Then

            Cursor = Cursors.WaitCursor
            Dim qry As String = ""
            If ActionFlag = "EDIT" Then
                qry = " and trans_no <> " & txtEntryNo.Text
            End If
            dtinv.Columns.Clear()
            dtinv = GetDatatable("select Voucher_No,Entry_Date,Voucher_No as Inv_No,(Amount+Tax_amt+additions-discount)*amt_action as amount,Trans_Type,Entry_no from inventory_master where acc_no=" & cmbAccount.SelectedValue.ToString & " and pay_mode = 1 and trans_type in ('SLS','SRT') and Entry_no not in (select doc_EntryNo from Inv_Settle where doc_type=inventory_master.trans_type " & qry & " ) order by Entry_date ", cnnAcc)
            dtinv.Columns.Add("Select", Type.GetType("System.Boolean"))
            dtinv.Columns("Select").DefaultValue = False
            DGInv.DataSource = dtinv
            DGInv.Columns("amount").DefaultCellStyle.Format = "##,##0.000"
            DGInv.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGInv.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
            DGInv.Columns("Entry_Date").HeaderText = "Date"
            Cursor = Cursors.Default
        Else
            dtinv.Rows.Clear()
        End If
        ' The member panel is shown only for account number 50, the same test SaveEntry uses to
        ' keep member fields.
        panelsubs.Visible = Val(cmbAccount.SelectedValue.ToString) = 50

    End Sub
    ''' <summary>
    ''' Sums the ticked invoices and sets the amount to the total minus the discount. Example: 600 +
    ''' 400 with a discount of 50 gives 950. The thousands separator is removed from the format so
    ''' that Val can read the amount back. The label turns red when amount plus discount, formatted,
    ''' differs from the total.
    ''' </summary>
    Private Sub calctotinv()
        Dim totinv As Decimal = 0
        For Each drv In dtinv.Rows
            If Not (IsDBNull(drv("Select"))) Then
                If drv("Select") Then
                    totinv += drv("Amount")
                End If
            End If
        Next
        lblinvtot.Text = "Inv Selected : " & Format(totinv, "##,##0.000")
        lblinvtot.Tag = totinv
        amounttxt.Text = Format(Convert.ToDouble(totinv) - Val(disctxt.Text), Amountformat.Replace(",", ""))
        If Format(Val(amounttxt.Text) + Val(disctxt.Text), Amountformat) <> Format(totinv, Amountformat) Then
            lblinvtot.ForeColor = Color.Red
        Else
            lblinvtot.ForeColor = Color.Black
        End If

    End Sub
    ''' <summary>
    ''' Only the Select checkbox can be edited; every other cell refuses to enter edit mode.
    ''' </summary>
    Private Sub DGInv_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGInv.CellBeginEdit
        If Not (DGInv.Columns(e.ColumnIndex).Name = "Select") Then
            e.Cancel = True
        End If
    End Sub

    Private Sub DGInv_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGInv.CellValueChanged
        If (DGInv.Columns(e.ColumnIndex).Name = "Select") Then
            calctotinv()
        End If
    End Sub
    ''' <summary>
    ''' Commits the checkbox as soon as it is clicked. CellValueChanged then fires at once and the
    ''' total updates without the user leaving the cell.
    ''' </summary>
    Private Sub DGInv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGInv.CurrentCellDirtyStateChanged

        If TypeOf (DGInv.CurrentCell) Is DataGridViewCheckBoxCell Then
            DGInv.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If
    End Sub

    Private Sub lbltype_Click(sender As Object, e As EventArgs) Handles lbltype.Click

    End Sub

    ''' <summary>
    ''' HelpMembers returns the chosen member id in HelpSelectStr, and an empty result means the
    ''' search was cancelled. The member's house number, id, and name with house name (cut to 100
    ''' characters) are copied into the form.
    ''' </summary>
    Private Sub Searchmembtn_Click(sender As Object, e As EventArgs) Handles Searchmembtn.Click
        HelpMembers("", Me, 0, 0)
        If Isempty(HelpSelectStr) Then Exit Sub
        Dim dt = GetDatatable("SELECT MEM_id,MAH_HOUSE_NO ,MEM_NAME,HOUSE_NAME FROM HOUSE_MEMBERS INNER JOIN HOUSE_MASTER ON HOUSE_MEMBERS.ENTRYNO=HOUSE_MASTER.ENTRY_NO where mem_id=" & HelpSelectStr, cnnAcc)
        If dt.Rows.Count = 0 Then Exit Sub
        MahNotxt.Text = dt.Rows(0)("MAH_HOUSE_NO")
        MahNotxt.Tag = dt.Rows(0)("mem_id")
        memnametxt.Text = Mid(dt.Rows(0)("mem_name") & " , " & dt.Rows(0)("house_name"), 1, 100)
    End Sub

    Private Sub lblAcBalance_Click(sender As Object, e As EventArgs) Handles lblAcBalance.Click
        If cmbAccount.SelectedIndex < 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' The balance is fetched only on click. A negative value is shown without its sign and
        ' marked Cr, and a positive value is marked Dr. Example: -250.5 becomes "250.50 (Cr) ".
        ' Zero shows plain "0.00".
        lblAcBalance.Text = GetAccBalance(cmbAccount.SelectedValue.ToString, Now.Date).ToString("0.00")
        If Val(lblAcBalance.Text) < 0 Then
            lblAcBalance.Text = lblAcBalance.Text.Replace("-", "") & " (Cr) "
        ElseIf Val(lblAcBalance.Text) > 0 Then
            lblAcBalance.Text = lblAcBalance.Text & " (Dr) "
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub cmbPayFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPayFrom.SelectedIndexChanged
        ' A new selection puts the placeholder back, so an earlier account's balance is never left
        ' on display.
        lblBal1.Text = "Balance ?"
    End Sub

    Private Sub lblBal1_Click(sender As Object, e As EventArgs) Handles lblBal1.Click
        If cmbPayFrom.SelectedIndex < 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        lblBal1.Text = GetAccBalance(cmbPayFrom.SelectedValue.ToString, Now.Date).ToString("0.00")
        If Val(lblBal1.Text) < 0 Then
            lblBal1.Text = lblBal1.Text.Replace("-", "") & " (Cr) "
        ElseIf Val(lblBal1.Text) > 0 Then
            lblBal1.Text = lblBal1.Text & " (Dr) "
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub picWA_Click(sender As Object, e As EventArgs) Handles picWA.Click
        If cmbpaytype.SelectedIndex <> 1 Then
            MsgBox("For Customer receipts only", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim dr() As DataRow = dtAcc.Select("Acc_No=" & cmbAccount.SelectedValue.ToString)
        If dr.Length > 0 Then
            Phonetxt.Text = dr(0)("phone")
        End If
        If Isempty(Phonetxt.Text) Then
            MsgBox("Mobile number not updated", MsgBoxStyle.Information)
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim sMailString As String
        sMailString = "പ്രിയപ്പെട്ട ഉപഭോക്താവേ, താങ്കളിൽ  നിന്നും  ₹ " & Val(amounttxt.Text) & " റസീപ്റ്റ നമ്പർ  " & vchrnotxt.Text & " പ്രകാരം ലഭിച്ചത്  ഈ  സ്ഥാപനത്തിന്റെ  കണക്ക് ബുക്കിൽ വരവ്  വച്ചിരിക്കുന്നു." & vbNewLine & " താങ്കളെ സേവിക്കാൻ അവസരം  നൽകിയതിന്  നന്ദി."
        sMailString &= vbNewLine & ActiveCompany.Name & vbNewLine & ActiveCompany.Add1 & vbNewLine & ActiveCompany.Add2 & vbNewLine & ActiveCompany.Phone
        Dim sMailString1 As String
        sMailString1 = HttpUtility.UrlEncode(sMailString)
        Dim scontactNumber As String = Phonetxt.Text
        ' A leading "00" or "+" is removed, and any other number gets 91 in front. Example:
        ' "12345" becomes "9112345" and "+4412" becomes "4412".
        If scontactNumber.StartsWith("00") Then
            scontactNumber = Mid(scontactNumber, 3)
        ElseIf scontactNumber.StartsWith("+") Then
            scontactNumber = Mid(scontactNumber, 2)
        Else
            scontactNumber = "91" & scontactNumber
        End If

        Clipboard.SetData(DataFormats.Text, sMailString)

        Process.Start("xdg-open", """whatsapp://send?phone=" + scontactNumber + """")

        Process.Start("xdg-open", """whatsapp://send?phone=" + scontactNumber + "&text=" + sMailString1 + """")

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' HelpSelectStr2 is cleared before frmBillAccs opens as a dialog. The account list is reloaded
    ''' afterwards so that accounts added there appear.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        HelpSelectStr2 = ""
        frmBillAccs.ShowDialog()
        LoadAccounts()
    End Sub

    ''' <summary>
    ''' Setting SelectedValue from the search result fires cmbAccount_SelectedIndexChanged, which
    ''' loads that customer's invoices.
    ''' </summary>
    Private Sub btnCustSearch_Click(sender As Object, e As EventArgs) Handles btnCustSearch.Click
        HelpCustomer("", Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            cmbAccount.SelectedValue = CInt(HelpSelectStr)
        End If
    End Sub
End Class
