' Records AEPS entries: each entry stores an amount, a service charge, customer name and mobile, a
' service type and two account numbers in the AEPS table, and posts matching double-entry rows
' into Acc_Trans. The form's mode is kept in ActionFlag ("" to browse, "NEW", "EDIT", "DELETE").
' SetControls enables controls for that mode, btnSave_Click validates the fields, and SaveEntry
' writes the master row and its postings inside one transaction. CheckNload fills the form from
' one stored record and is reached from a grid click, the navigation buttons and the voucher box.
' LoadList refreshes the grid through the shared comm/DA/DsMaster objects. Printing draws a
' single-page voucher from the values currently on screen.
Imports ADODB
Imports System.Drawing.Printing
Imports System.Collections.Generic
Public Class frmAEPS
    ''' <summary>
    ''' Holds the grid's result set only; LoadList clears its tables and refills it on every call.
    ''' </summary>
    Dim DsMaster As DataSet = New DataSet()
    ''' <summary>
    ''' Shared by LoadList for the grid query. It is created when the form is constructed, so cnnAcc
    ''' must already exist by then.
    ''' </summary>
    Dim comm As OleDb.OleDbCommand = cnnAcc.CreateCommand()
    Dim DA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(comm)
    Dim drow As DataRow
    ''' <summary>
    ''' Mode switch read by SetControls, SaveEntry, btnSave_Click and dgList_CellClick; an empty
    ''' string means browse mode.
    ''' </summary>
    Dim ActionFlag As String = ""

    Const TableMaster As String = "AEPS"
    ''' <summary>
    ''' Together with TransType, identifies this form's postings: Acc_Trans rows whose trans_no
    ''' equals the entry number and whose trans_type is 'AEP'.
    ''' </summary>
    Const TableAcc As String = "Acc_Trans"
    Const TransType As String = "AEP"
    ''' <summary>
    ''' Key passed to SerialGetUpd and SerialReset when an entry number is taken or handed back.
    ''' </summary>
    Const VchrField As String = "AEPS_NO"
    Const VchName As String = "AEPS"
    Const qty_action = -1
    Dim activerow As DataRow
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True

    Dim cb As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(DA)
    ''' <summary>
    ''' Stays True until Load finishes, so StatusCmb_SelectedIndexChanged does not reload the list
    ''' during start-up.
    ''' </summary>
    Dim isStartup As Boolean = True
    Dim CurrRow As Integer = 0
    Dim Printer_Name As String
    ''' <summary>
    ''' printdoc stores a Boolean in it and PrintPage tests it as a condition, so VB's conversion of
    ''' "True"/"False" text decides whether the company header prints.
    ''' </summary>
    Dim isCoNamePrint As String
    ''' <summary>
    ''' Backing table for the Receive To combo; dtRAcc backs the Pay From combo.
    ''' </summary>
    Dim dtAcc As DataTable = New DataTable
    Dim dtRAcc As DataTable = New DataTable

    ''' <summary>
    ''' Reloads both account lists when the global newAccAdded flag is set, so an account added on
    ''' another screen shows up when the user returns here. Clearing the flag makes the reload
    ''' happen once per addition.
    ''' </summary>
    Private Sub frmPayment_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        'called every time Form is displayed...
        If newAccAdded Then
            LoadAccounts()
            newAccAdded = False
        End If
    End Sub

    ''' <summary>
    ''' Releases the form-level command, command builder and DataSet when the form closes.
    ''' </summary>
    Private Sub frmPayment_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+E and Ctrl+S press the matching buttons. PerformClick does nothing on a
    ''' disabled button, so the shortcuts follow the state set by SetControls.
    ''' </summary>
    Private Sub frmJournal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            ' Enter inside a TextBox acts like Tab. SuppressKeyPress stops the key from reaching
            ' the box itself.
            If e.KeyCode = Keys.Enter And TypeOf Me.ActiveControl Is TextBox Then
                e.SuppressKeyPress = True
                e.Handled = True
                Me.ProcessTabKey(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the accounts are bound before the list loads, and the list loads before the
    ''' startup flags clear and SetControls puts the form in browse mode.
    ''' </summary>
    Private Sub frmPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        newAccAdded = False
        '-----------------------------------------
        Me.MdiParent = frmBillMDI
        lblhead.Text = "AEPS".ToUpper
        InitialiseControls()
        LoadAccounts()
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent

        LoadList(True)
        isformloading = False
        SetControls()
        isStartup = False

    End Sub

    ''' <summary>
    ''' Builds the grid query with an optional search filter, refills DsMaster and rebinds the grid,
    ''' newest entry first.
    ''' </summary>
    Sub LoadList(ByVal isComboLoad As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim searchstr As String = ""
        comm.Parameters.Clear()
        If Not IsEmptyol(searchtxt.Text) Then
            ' OleDb matches "?" placeholders by position, not by name. The four parameters added
            ' below fill them in order with the same value. For a search of "98", each of
            ' cust_name, mobile, Voucher_no and notes is tested with like '%98%'.
            searchstr = " where cust_name like ? or mobile like ? or Voucher_no like ? or notes like ?"
            For i As Integer = 1 To 4
                comm.Parameters.AddWithValue("@p" & i, "%" & searchtxt.Text & "%")
            Next
        End If

        Dim qrystr As String = "Select Voucher_No , entry_date,Amount,Charge,Cust_Name,Service_Name as Type,Mobile,User_Id as Created_By,Edited_by,notes,Entry_no,pkey from AEPS " & searchstr & " order by entry_No desc"

        ' Columns are cleared so the grid regenerates them from the new table; the formats below
        ' must then be applied again after every bind.
        dgList.Columns.Clear()
        comm.CommandText = qrystr
        DA.SelectCommand = comm
        ' Without clearing, Fill would merge the new rows into the existing table and the list
        ' would keep stale rows.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgList.DataSource = DsMaster.Tables(0)
        dgList.Columns("Entry_Date").HeaderText = "Date"
        dgList.Columns("voucher_no").HeaderText = "Vchr No"
        dgList.Columns("voucher_no").Width = 55
        dgList.Columns("Amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgList.Columns("charge").DefaultCellStyle.Format = Amountformat
        dgList.Columns("charge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Hidden rather than removed, because dgList_CellClick still reads the Entry_No cell of
        ' the clicked row.
        dgList.Columns("Pkey").Visible = False
        dgList.ReadOnly = True
        dgList.Columns("Entry_No").Visible = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs the licence check, validates the fields for NEW and EDIT, then calls SaveEntry. DELETE
    ''' skips validation through the SaveIt label.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If ActionFlag = "DELETE" Then GoTo SaveIt
        If Val(amounttxt.Text) <= 0 Then
            MsgBox("A valid Amount is Required", vbOKOnly + vbExclamation)
            amounttxt.Focus()
            Exit Sub
        ElseIf Val(chargetxt.Text) <= 0 AndAlso MsgBox("Enter Service Charge ?", vbYesNo + vbQuestion) = vbYes Then
            chargetxt.Focus()
            Exit Sub
        ElseIf cmbPayfrom.SelectedIndex = -1 Then
            MsgBox("Pay From  selection is Required", vbOKOnly + vbExclamation)
            cmbPayfrom.DroppedDown = True
            Exit Sub
        ElseIf cmbReciveTo.SelectedIndex = -1 Then
            MsgBox("Receive to accoumnt selection is Required", vbOKOnly + vbExclamation)
            cmbReciveTo.DroppedDown = True
            Exit Sub
        ElseIf cmbPayfrom.SelectedValue.ToString = cmbReciveTo.SelectedValue.ToString Then
            MsgBox("Debit & Credit Account should be different", vbOKOnly + vbExclamation)
            cmbReciveTo.DroppedDown = True
            Exit Sub
        End If
SaveIt:
        If SaveEntry() Then
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
            End If
            ' After a successful save the form returns to browse mode, but Edit, Delete and Print
            ' are re-enabled because the saved entry is still on screen.
            ActionFlag = ""
            SetControls()
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnPrint.Enabled = True
            LoadList(False)
        Else
            ' On failure the mode is left unchanged, so the user can correct the fields and save
            ' again.
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when its transaction commits. Paths that never assign SaveEntry return the
    ''' default False. In NEW mode it first takes the next voucher and entry numbers. It then builds
    ''' the master row and two or three posting rows in a local DataSet and writes them with
    ''' command-builder adapters.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Dim Supcmd As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim stkcmd As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim acramtcmd As OleDb.OleDbCommand = cnnAcc.CreateCommand
        ' Local builder, separate from the form field of the same name. It is pointed at each
        ' adapter in turn before Update, so each adapter's write commands come from its own
        ' select.
        Dim cb As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder
        Dim daMast As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(Supcmd)
        Dim daStkTran As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(stkcmd)
        Dim daAcTran As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(acramtcmd)
        Dim SQLstr As String
        Dim trans As OleDb.OleDbTransaction

        Dim drMast, drTrn As DataRow
        Dim dsAdd As DataSet = New DataSet
        Dim dtStkTran As DataTable = New DataTable
        Dim IDNo As Long = 0

        Dim Msgstr As String

        Me.Cursor = Cursors.WaitCursor

        If ActionFlag = "NEW" Then
            ' IDNo is read back after the call. Str puts a leading space before positive numbers
            ' (5 becomes " 5"), which the later Val and Trim calls tolerate.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, IDNo, True)
            txtEntryNo.Text = Str(IDNo)
            ' An entry number of 0 means no number was obtained, so the save stops before anything
            ' is written.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                Msgstr = "Unable to update Entry No, please try again "
                MsgBox(Msgstr, vbInformation, "Error getting next No")
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        'SELECT AND POPULATE TABLES FROM DATABASE
        Select Case ActionFlag
            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    ' Checks that the new entry number is not already stored. The Fill also loads
                    ' the AEPS column layout into dsAdd, which NewRow needs even when no row comes
                    ' back.
                    SQLstr = "Select * from " & TableMaster & " where Entry_no=" & Trim(txtEntryNo.Text)
                    Supcmd.CommandText = SQLstr
                    daMast.SelectCommand = Supcmd
                    daMast.Fill(dsAdd, TableMaster)
                    If dsAdd.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        dsAdd.Tables.Clear()
                        Return False
                    End If
                    drMast = dsAdd.Tables(TableMaster).NewRow
                    drMast("Entry_no") = Val(txtEntryNo.Text)
                    drMast("Voucher_no") = Trim(vchrnotxt.Text)
                    drMast("user_id") = ActiveUserBill.userID
                    ' Creation audit fields are set only for new rows; EDIT sets edit_time and
                    ' edited_by instead.
                    drMast("add_time") = GetServerDateTime()

                    ' Loads the Acc_Trans column layout into dsAdd so new posting rows can be
                    ' made. It also gives daAcTran the select statement the builder works from.
                    ' Any row it returns is left unchanged and is not written back.
                    acramtcmd.CommandText = "select * from Acc_Trans where Pkey=0"
                    daAcTran.SelectCommand = acramtcmd
                    daAcTran.Fill(dsAdd, TableAcc)
                Else
                    SQLstr = "Select * from " & TableMaster & " where Entry_no=" & Trim(txtEntryNo.Text)
                    Supcmd.CommandText = SQLstr
                    daMast.SelectCommand = Supcmd
                    daMast.Fill(dsAdd, TableMaster)

                    If dsAdd.Tables(0).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        dsAdd.Tables.Clear()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    drMast = dsAdd.Tables(TableMaster).Rows(0)
                    ' Fetches this entry's existing postings. Without wildcards, like 'AEP'
                    ' matches the type exactly.
                    acramtcmd.CommandText = "select * from " & TableAcc & " where Trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                    daAcTran.SelectCommand = acramtcmd
                    daAcTran.Fill(dsAdd, TableAcc)
                    ' Every old posting is marked deleted and fresh ones are added below. Update
                    ' then issues the DELETEs and INSERTs together, so postings are rebuilt rather
                    ' than patched. An edit that drops the charge leaves two rows where there were
                    ' three.
                    For Each drTrn In dsAdd.Tables(TableAcc).Rows
                        drTrn.Delete()
                    Next
                    drMast("edit_time") = GetServerDateTime()
                    drMast("edited_by") = ActiveUserBill.userID
                End If

                drMast("Entry_Date") = DtptransDate.Value.Date
                drMast("fromAcc_No") = cmbPayfrom.SelectedValue.ToString
                drMast("Notes") = Narrationtxt.Text
                drMast("Amount") = Val(amounttxt.Text)
                drMast("Charge") = Val(chargetxt.Text)
                drMast("Rec_AccNo") = cmbReciveTo.SelectedValue.ToString
                drMast("Cust_Name") = nametxt.Text
                drMast("Mobile") = mobiletxt.Text
                drMast("Service_Name") = cmbType.Text
                ' In EDIT the row already belongs to the table, so the assignments above mark it
                ' Modified. Only a NEW row has to be added.
                If ActionFlag = "NEW" Then
                    dsAdd.Tables(TableMaster).Rows.Add(drMast)
                End If

                ' The first two postings move the amount through account 86, which is debited and
                ' credited by the same amount and nets to zero. With amount 500: row 1 is Dr
                ' Receive To 500 / Cr 86 500; row 2 is Dr 86 500 / Cr Pay From 500.
                drTrn = dsAdd.Tables(TableAcc).NewRow
                drTrn("trans_no") = Val(txtEntryNo.Text)
                Msgstr = cmbType.Text & ", Receipt for " & cmbType.Text & nametxt.Text
                drTrn("trans_Date") = DtptransDate.Value.Date
                drTrn("Vchr_no") = Trim(vchrnotxt.Text)
                drTrn("Amount") = Val(amounttxt.Text)
                ' Narration is cut to its first 100 characters.
                drTrn("Narration") = Mid(Msgstr, 1, 100)
                drTrn("DrAcc_No") = cmbReciveTo.SelectedValue.ToString
                drTrn("CrAcc_No") = 86
                drTrn("Trans_Type") = TransType
                dsAdd.Tables(TableAcc).Rows.Add(drTrn)

                drTrn = dsAdd.Tables(TableAcc).NewRow
                drTrn("trans_no") = Val(txtEntryNo.Text)
                Msgstr = cmbType.Text & " Payment " & nametxt.Text
                drTrn("trans_Date") = DtptransDate.Value.Date
                drTrn("Vchr_no") = Trim(vchrnotxt.Text)
                drTrn("Amount") = Val(amounttxt.Text)
                drTrn("Narration") = Mid(Msgstr, 1, 100)
                drTrn("DrAcc_No") = 86
                drTrn("CrAcc_No") = cmbPayfrom.SelectedValue.ToString
                drTrn("Trans_Type") = TransType
                dsAdd.Tables(TableAcc).Rows.Add(drTrn)

                ' The charge posting exists only for a positive charge, and the master row stores
                ' the charge either way. A charge of 20 adds Dr Pay From 20 / Cr 12 20.
                If Val(chargetxt.Text) > 0 Then
                    drTrn = dsAdd.Tables(TableAcc).NewRow
                    drTrn("trans_no") = Val(txtEntryNo.Text)
                    Msgstr = cmbType.Text & " Charge " & nametxt.Text
                    drTrn("trans_Date") = DtptransDate.Value.Date
                    drTrn("Vchr_no") = Trim(vchrnotxt.Text)
                    drTrn("Amount") = Val(chargetxt.Text)
                    drTrn("Narration") = Mid(Msgstr, 1, 100)
                    drTrn("DrAcc_No") = cmbPayfrom.SelectedValue.ToString
                    drTrn("CrAcc_No") = 12
                    drTrn("Trans_Type") = TransType
                    dsAdd.Tables(TableAcc).Rows.Add(drTrn)
                End If

                ' Master and posting writes share one transaction, so either all of them are
                ' stored or none are.
                trans = cnnAcc.BeginTransaction
                Try
                    ' OleDb commands on a connection with an open transaction must carry that
                    ' transaction, so every command is enlisted before Update runs.
                    acramtcmd.Transaction = trans
                    Supcmd.Transaction = trans
                    stkcmd.Transaction = trans

                    ' The master row is written before the postings; both updates sit inside the
                    ' same Try, so either failure rolls back both.
                    cb.DataAdapter = daMast
                    daMast.Update(dsAdd, TableMaster)

                    cb.DataAdapter = daAcTran
                    daAcTran.Update(dsAdd, TableAcc)

                    trans.Commit()
                    SaveEntry = True
                Catch ex As Exception
                    trans.Rollback()
                    MsgBox("Update failed..!" & vbCrLf & ex.Message & "  " & ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    SaveEntry = False
                    ' A failed NEW hands the taken entry number to SerialReset and puts the form
                    ' back to <AUTO> numbering.
                    If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                        SerialReset("SERIAL", VchrField, CLng(Val(txtEntryNo.Text)))
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try

            ' The form turns red while the user confirms; DefaultButton2 makes No the default. The
            ' AEPS row and its 'AEP' postings are deleted together inside one transaction.
            Case "DELETE"
                Me.BackColor = Color.Tomato
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + vbYesNo, "Deleting....!") = vbYes Then
                    trans = cnnAcc.BeginTransaction
                    Try
                        acramtcmd.Transaction = trans
                        Supcmd.Transaction = trans
                        stkcmd.Transaction = trans

                        SQLstr = "DELETE FROM  AEPS  WHERE Entry_no=" & Trim(txtEntryNo.Text)
                        Supcmd.CommandText = SQLstr
                        Supcmd.ExecuteNonQuery()

                        SQLstr = "DELETE FROM  Acc_Trans  WHERE trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                        acramtcmd.CommandText = SQLstr
                        acramtcmd.ExecuteNonQuery()
                        trans.Commit()
                        SaveEntry = True
                        MsgBox("Deleted Successfully", vbInformation)
                    Catch ex As Exception
                        trans.Rollback()
                        MsgBox("Delete NOT successfull", vbExclamation, ex.Message)
                        SaveEntry = False
                    End Try
                Else
                    ' Declining the prompt returns False. btnDel_Click still clears the screen
                    ' afterwards.
                    SaveEntry = False
                End If
                ' Relies on Me.Tag holding the form's normal background colour.
                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default
        End Select

        ' Runs after any branch that reaches the end of the Select; the early Return False exits
        ' above do not reach it.
        Me.Cursor = Cursors.Default
        daStkTran.Dispose()
        daMast.Dispose()
        daAcTran.Dispose()
        Supcmd.Dispose()
        stkcmd.Dispose()
        acramtcmd.Dispose()
        dsAdd.Dispose()
        cb.Dispose()
        drMast = Nothing
        drTrn = Nothing
    End Function

    ''' <summary>
    ''' Drops any unsaved changes, returns to browse mode and blanks the fields.
    ''' </summary>
    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Blanks the entry fields and resets the date to server time; cmbType keeps its current text.
    ''' </summary>
    Private Sub ClearScreen()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        cmbPayfrom.SelectedIndex = -1
        cmbReciveTo.SelectedIndex = -1
        Narrationtxt.Text = ""
        mobiletxt.Text = ""
        nametxt.Text = ""
        chargetxt.Text = ""
        amounttxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
    End Sub

    Private Sub InitialiseControls()
        drow = Nothing
        btnSave.Text = "Save"
    End Sub
    ''' <summary>
    ''' Enables controls for the current mode. In browse mode the voucher box is editable, so typing
    ''' a voucher number loads it through vchrnotxt_Validating. NEW and EDIT lock the voucher box
    ''' and the navigation panel. "DELETE" has no case, so controls stay as they were.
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
            Case "NEW"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                ' Placeholder only; SaveEntry replaces it with the real voucher number on a NEW
                ' save.
                vchrnotxt.Text = "<Auto>"
                DtptransDate.Enabled = True
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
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
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Runs SaveEntry in DELETE mode and ignores its result, then always returns to browse mode,
    ''' clears the fields and reloads the list.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList(True)
    End Sub

    Private Sub dgList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            ' Index -1 means a header cell was clicked. While a NEW or EDIT is in progress, clicks
            ' are ignored so unsaved input is not overwritten.
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If ActionFlag <> "" Then Exit Sub
            Dim tno As Long = CType(dgList.Rows(e.RowIndex).Cells("Entry_No").Value, Long)
            CheckNload(tno, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from one AEPS record, by entry number when Eno &gt; 0, otherwise by voucher
    ''' number. Returns True only after a successful load; "Not Found" leaves it False.
    ''' </summary>
    Function CheckNload(ByVal Eno As Long, ByVal ENoStr As String) As Boolean
        On Error GoTo err_Renamed

        Dim tbl As DataTable = New DataTable
        Me.Cursor = Cursors.WaitCursor

        InitialiseControls()

        If Eno > 0 Then
            tbl = GetDatatable("SELECT * from AEPS where Entry_no=" & Eno, cnnAcc)
        Else
            ' Doubles single quotes so the voucher text stays inside the SQL literal: O'K becomes
            ' O''K.
            tbl = GetDatatable("SELECT * from AEPS where Voucher_no='" & Replace(ENoStr, "'", "''") & "'", cnnAcc)
        End If
        If tbl.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Not Found", vbInformation, "Load Voucher")
            tbl = Nothing
            Exit Function
        End If

        Dim dro As DataRow = tbl.Rows(0)
        ' Str adds a leading space; Val and Trim elsewhere ignore it.
        txtEntryNo.Text = Str(dro("entry_no"))
        vchrnotxt.Text = dro("Voucher_no")
        DtptransDate.Value = CDate(dro("Entry_Date"))
        ' A DBNull column here raises a type-mismatch error. The handler below resumes at the next
        ' line, so one empty field does not stop the rest of the form from loading.
        Narrationtxt.Text = dro("Notes")
        amounttxt.Text = dro("amount")
        chargetxt.Text = dro("charge")
        nametxt.Text = dro("cust_name")
        mobiletxt.Text = dro("mobile")
        cmbPayfrom.SelectedValue = dro("fromAcc_No")
        cmbReciveTo.SelectedValue = dro("Rec_AccNo")
        cmbType.Text = StrDBNotEmpty(dro("Service_Name"))
        lbluserlog.Text = "Log - "
        If Not IsDBNull(dro("user_id")) Then
            lbluserlog.Text += ("Created : " & dro("user_id") & " " & dro("add_time"))
        End If
        If Not IsDBNull(dro("edited_by")) Then
            lbluserlog.Text += (" Edited : " & dro("edited_by") & " " & dro("edit_time"))
        End If

        Me.Cursor = Cursors.Default
        CheckNload = True
        ' Edit, Delete and Print become available only when a voucher number was actually loaded.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        btnPrint.Enabled = btnEdit.Enabled

        tbl.Dispose()
        Exit Function
err_Renamed:
        ' Error 13 (type mismatch, typically from DBNull values) is skipped silently. Any other
        ' error is shown, and loading then continues at the next statement.
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Description)

        Resume Next
    End Function


    Private Sub searchtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadList(False)
    End Sub

    ''' <summary>
    ''' Reloads the record from the database before switching to EDIT, so editing starts from the
    ''' stored values. The load result is not checked.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim success As Boolean
        success = CheckNload(Val(txtEntryNo.Text), "")

        InitialiseControls()
        ActionFlag = "EDIT"
        SetControls()
    End Sub

    ''' <summary>
    ''' ClearScreen runs before SetControls, so the "&lt;Auto&gt;" placeholder set by SetControls is
    ''' not wiped. The first Pay From account and the first service type are preselected.
    ''' </summary>
    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        cmbPayfrom.SelectedIndex = 0
        cmbType.SelectedIndex = 0
        amounttxt.Focus()
        lbluserlog.Text = ""
    End Sub

    ''' <summary>
    ''' First and Last use min/max of entry_no. Prev and Next search relative to the entry shown.
    ''' </summary>
    Private Sub btnmovefirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveFirst.Click
        Me.NavigateTo("Select min(entry_no) as Entry_no from AEPS")
    End Sub

    Private Sub btnmovelast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveLast.Click
        Me.NavigateTo("Select max(entry_no) as Entry_no from AEPS")
    End Sub

    Private Sub btnmoveprev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmovePrev.Click
        ' With no entry loaded, Val gives 0. Prev then finds nothing below 0, while Next lands on
        ' the smallest entry number.
        Me.NavigateTo("Select  entry_no from AEPS where entry_no < " & Val(txtEntryNo.Text) & " order by entry_no desc")
    End Sub

    Private Sub btnmovenext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveNext.Click
        Me.NavigateTo("Select  entry_no from AEPS where entry_no > " & Val(txtEntryNo.Text) & " order by entry_no")
    End Sub

    ''' <summary>
    ''' GetNavigNo's result of 0 is treated as no record, so the current entry stays on screen.
    ''' </summary>
    Private Sub NavigateTo(ByVal SQuery As String)
        Dim ENo As Long = GetNavigNo(SQuery)
        If (ENo <> 0) Then
            If CheckNload(ENo, "") Then
                btnEdit.Enabled = True
                btnDel.Enabled = btnEdit.Enabled
                btnPrint.Enabled = btnEdit.Enabled
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus on, which fires vchrnotxt_Validating and loads the typed voucher.
    ''' </summary>
    Private Sub vchrnotxt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vchrnotxt.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub vchrnotxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles vchrnotxt.Validating
        ' Acts only in browse mode (box not read-only) with non-empty text. It never cancels
        ' validation, so focus leaves even when the voucher is not found.
        If vchrnotxt.ReadOnly Or Isempty(vchrnotxt.Text) Then Exit Sub
        CheckNload(0, vchrnotxt.Text)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The Print button always opens a preview; direct printing happens only when printdoc is
        ' called with False.
        printdoc(True)
    End Sub

    Private Sub btnPrint_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.EnabledChanged

    End Sub

    Private Sub StatusCmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If isStartup = True Then Exit Sub
        LoadList(False)
    End Sub

    'Printing
    Private WithEvents doctoprint As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Uses the printer saved under "RecPayPrinter" without asking when that name is among the
    ''' installed printers; otherwise it shows a PrintDialog, and Cancel ends printing. The
    ''' company-header flag defaults to "YES".
    ''' </summary>
    Private Sub printdoc(Optional ByVal isPreview As Boolean = False)
        Printer_Name = GetRegistryKey("RecPayPrinter", "")
        isCoNamePrint = GetRegistryKey("PrintHRecPay", "YES").ToUpper.Equals("YES")
        Dim isPrinterFound As Boolean = False

        Dim PrintDialog1 As New PrintDialog()
        CurrRow = 0
        Try
            If Not Isempty(Printer_Name) Then
                For i As Integer = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
                    If Printer_Name = System.Drawing.Printing.PrinterSettings.InstalledPrinters(i) Then
                        PrintDialog1.PrinterSettings.PrinterName = System.Drawing.Printing.PrinterSettings.InstalledPrinters(i)
                        isPrinterFound = True
                        Exit For
                    End If
                Next
            End If
            If isPrinterFound Then PrintDialog1.PrinterSettings.PrinterName = Printer_Name

            If Not isPrinterFound Then
                If PrintDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If

            ' An empty printer name after the dialog stops printing with a warning.
            If Not PrintDialog1.PrinterSettings.PrinterName = "" Then
                Printer_Name = PrintDialog1.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If isPreview Then
                Using dlg As PrintPreviewDialog = New PrintPreviewDialog
                    dlg.Document = doctoprint
                    dlg.Document.PrinterSettings.PrinterName = Printer_Name
                    dlg.ClientSize = New System.Drawing.Size(600, 600)
                    dlg.ShowDialog()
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
    ''' Draws the whole voucher on one page from the controls' current values, not from the
    ''' database. Units are hundredths of an inch, matching the 827 x 553 custom paper. Lines move
    ''' down by advancing iTop.
    ''' </summary>
    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doctoprint.PrintPage
        Dim baseFont As String = "Arial"
        Dim baseFontSize As Single = 9
        Dim fontBig As Font = New Font(baseFont, baseFontSize + 5, FontStyle.Bold)
        Dim fontMid2 As Font = New Font(baseFont, baseFontSize + 3, FontStyle.Bold)
        Dim fontMid As Font = New Font(baseFont, baseFontSize + 1, FontStyle.Bold)
        Dim fontNormal As Font = New Font(baseFont, baseFontSize, FontStyle.Regular)
        Dim fontSmall As Font = New Font(baseFont, baseFontSize - 2, FontStyle.Regular)
        Dim fontNormalbold As Font = New Font(baseFont, baseFontSize, FontStyle.Bold)
        Dim forecolor As Brush = Brushes.Black

        Dim iTop As Integer = 0
        Dim irow As New Dictionary(Of String, Integer) 'keeps track of rows on each page
        Dim pg As New Dictionary(Of String, Integer)
        Dim secno As New Dictionary(Of String, String)

        Dim PW As Single = 827
        Dim PH As Single = 553
        Dim pagenum As Long = 1

        iTop = 28
        Dim bMargin As Single = 550

        Dim tMargin As Single = 60
        Dim lMargin As Single = 60
        Dim printWidth As Single = tMargin

        Dim lineWidth As Single = 20

        ' rMargin = 827 - 60 = 767, the width used for centring and right alignment below.
        Dim rMargin As Single = PW - lMargin

        Dim SecType As String = ""

        'Normal Layout

        Dim isTitlePrint As Integer = 1
        ' isTitlePrint is fixed at 1, so header lines are centred: x = lMargin + rMargin/2 -
        ' width/2. A 200-unit name starts at 60 + 383.5 - 100 = 343.5.
        If (isTitlePrint > 0) Then
            If isCoNamePrint Then
                printWidth = e.Graphics.MeasureString(ActiveCompany.Name, fontMid2, rMargin, StringFormat.GenericTypographic).Width
                If isTitlePrint = 1 Then
                    printWidth = (rMargin / 2) - (printWidth / 2)
                ElseIf isTitlePrint = 2 Then
                    printWidth = rMargin - printWidth - 10
                Else
                    printWidth = 0
                End If
                e.Graphics.DrawString(ActiveCompany.Name, fontMid2, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
                iTop += lineWidth

                SecType = ActiveCompany.Add1 & "  " & ActiveCompany.Add2
                printWidth = e.Graphics.MeasureString(SecType, fontNormal, rMargin, StringFormat.GenericTypographic).Width
                If isTitlePrint = 1 Then
                    printWidth = (rMargin / 2) - (printWidth / 2)
                ElseIf isTitlePrint = 2 Then
                    printWidth = rMargin - printWidth - 10
                Else : printWidth = 0
                End If
                e.Graphics.DrawString(SecType, fontNormal, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
                iTop += lineWidth

                SecType = ActiveCompany.Phone
                printWidth = e.Graphics.MeasureString(SecType, fontNormal, rMargin, StringFormat.GenericTypographic).Width
                If isTitlePrint = 1 Then
                    printWidth = (rMargin / 2) - (printWidth / 2)
                ElseIf isTitlePrint = 2 Then
                    printWidth = rMargin - printWidth - 10
                Else : printWidth = 0
                End If
                e.Graphics.DrawString(SecType, fontNormal, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
                iTop += 30
            Else
                ' Without the company header, the same vertical space is left blank so the layout
                ' below keeps its position.
                iTop += 60
            End If
        End If

        SecType = "AEPS VOUCHER"
        printWidth = e.Graphics.MeasureString(SecType, fontMid, rMargin, StringFormat.GenericTypographic).Width
        ' The title is centred and then shifted 20 units to the left.
        printWidth = (rMargin / 2) - (printWidth / 2) - 20
        e.Graphics.DrawString(SecType, fontMid, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += lineWidth
        printWidth = e.Graphics.MeasureString("Page: " & pagenum.ToString.Trim, fontSmall, rMargin - 15, StringFormat.GenericTypographic).Width
        ' Right-aligned items end at lMargin + rMargin - 60 = 767. A 100-unit text starts at 60 +
        ' 767 - 100 - 60 = 667.
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString("Page: " & pagenum.ToString.Trim, fontSmall, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += lineWidth

        ' SecType still holds "AEPS VOUCHER", so the title is drawn again in bold at the left
        ' margin, on the Voucher No line.
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin, iTop, StringFormat.GenericTypographic)
        SecType = "Voucher No : " & vchrnotxt.Text
        printWidth = e.Graphics.MeasureString(SecType, fontNormalbold, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += lineWidth
        SecType = "Date : " & Format(DtptransDate.Value, DateFormat)
        printWidth = e.Graphics.MeasureString(SecType, fontNormalbold, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += lineWidth
        e.Graphics.DrawLine(Pens.Black, lMargin, iTop, rMargin, iTop)

        iTop += 7
        SecType = "Customer : " & nametxt.Text
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin, iTop, StringFormat.GenericTypographic)
        iTop += 15
        SecType = "Mobile : " & mobiletxt.Text
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin, iTop, StringFormat.GenericTypographic)
        iTop += 15
        SecType = "Amount Paid  :   " & Format(Val(amounttxt.Text), Amountformat).Trim
        printWidth = e.Graphics.MeasureString(SecType, fontNormalbold, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += 15
        ' The amount in words is printed in brackets under the figure.
        SecType = "(" & NoInWords(CDec(Val(amounttxt.Text)), "", "") & ")"
        printWidth = e.Graphics.MeasureString(SecType, fontNormal, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormal, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += 15
        SecType = "Service Charge :   " & Format(Val(chargetxt.Text), Amountformat).Trim
        printWidth = e.Graphics.MeasureString(SecType, fontNormalbold, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormalbold, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)
        iTop += 15
        SecType = "(" & NoInWords(CDec(Val(chargetxt.Text)), "", "") & ")"
        printWidth = e.Graphics.MeasureString(SecType, fontNormal, rMargin, StringFormat.GenericTypographic).Width
        printWidth = rMargin - printWidth - 60
        e.Graphics.DrawString(SecType, fontNormal, Brushes.Black, lMargin + printWidth, iTop, StringFormat.GenericTypographic)

        iTop += lineWidth
        ' Word-wraps the notes by character count. A chunk grows until its width reaches rMargin -
        ' lMargin (707) or the text ends, is drawn, and the next chunk starts where it stopped.
        ' The first chunk starts at 10 characters, later ones at 1.
        If Narrationtxt.Text.Length > 0 Then
            Dim aNoteStart As Integer = 1
            Dim aNoteLen As Integer = 10
            Dim tmpMargin As Single = rMargin
            SecType = Narrationtxt.Text
            Do
                Do While e.Graphics.MeasureString(Mid(SecType, aNoteStart, aNoteLen), fontSmall, Integer.MaxValue, StringFormat.GenericTypographic).Width < tmpMargin - lMargin
                    aNoteLen += 1
                    If aNoteStart + aNoteLen > SecType.Length Then Exit Do
                Loop
                e.Graphics.DrawString(Mid(SecType, aNoteStart, aNoteLen), fontSmall, Brushes.Black, lMargin, iTop, StringFormat.GenericTypographic)
                iTop += 15
                If aNoteStart + aNoteLen <= SecType.Length Then
                    aNoteStart += aNoteLen
                    aNoteLen = 1
                Else
                    Exit Do
                End If
            Loop
            iTop += lineWidth
        End If

        e.Graphics.DrawLine(Pens.Black, lMargin, iTop, rMargin, iTop)
        iTop += 5
        e.Graphics.DrawString("Received by (Name and Sign) :", fontNormalbold, Brushes.Black, lMargin, iTop, StringFormat.GenericTypographic)
        Using fontUser As Font = New Font("Courier", 7, FontStyle.Italic)
            ' The footer shows the logged-in user and the print time in a small italic font. Using
            ' disposes the font.
            e.Graphics.DrawString("User :" & ActiveUser.user_Name & " " & Format(Now, DateFormat & " - h:mm:tt"), fontUser, forecolor, lMargin + (rMargin / 2) - 150, iTop, StringFormat.GenericTypographic)
        End Using
        e.Graphics.DrawString("Manager", fontNormalbold, Brushes.Black, lMargin + rMargin - 150, iTop, StringFormat.GenericTypographic)

        fontBig.Dispose()
        fontMid2.Dispose()
        fontMid.Dispose()
        fontNormal.Dispose()
        fontSmall.Dispose()
        fontNormalbold.Dispose()

        ' Only one page is ever printed.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Sets a custom 8.27 x 5.53 inch paper size. PrintPage draws at fixed coordinates, so these
    ''' margins do not shift its layout.
    ''' </summary>
    Private Sub doctoprint_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        Dim CustomPaper As New Printing.PaperSize("Custom", 827, 553)
        e.PageSettings.PaperSize = CustomPaper
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40
    End Sub

    ''' <summary>
    ''' The Pay From list is limited to account 1001. Receive To lists visible accounts with
    ''' grp_code 1 and starts with no selection, so the save validation forces a choice.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim qrystr As String

        qrystr = "Select Acc_no,Acc_Name,Address,Phone from Accounts where acc_no=1001  "
        dtRAcc = GetDatatable(qrystr, cnnAcc)
        cmbPayfrom.ValueMember = "Acc_No"
        cmbPayfrom.DisplayMember = "Acc_Name"
        cmbPayfrom.DataSource = dtRAcc
        ' The query must return at least one row; on an empty table, setting index 0 raises an
        ' error.
        cmbPayfrom.SelectedIndex = 0

        qrystr = "Select Acc_no,Acc_Name,Address,Phone from Accounts where grp_code=1  and isVisible "
        dtAcc = GetDatatable(qrystr, cnnAcc)
        cmbReciveTo.ValueMember = "Acc_No"
        cmbReciveTo.DisplayMember = "Acc_Name"
        cmbReciveTo.DataSource = dtAcc
        cmbReciveTo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Enter in the Receive To combo moves focus to the next control.
    ''' </summary>
    Private Sub cmbDebitAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbReciveTo.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the Pay From combo moves focus to the next control.
    ''' </summary>
    Private Sub cmbCrAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPayfrom.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    ''' <summary>
    ''' Every change to the search text re-runs the grid query.
    ''' </summary>
    Private Sub searchtxt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged
        LoadList(False)
    End Sub

    Private Sub lblExport_Click(sender As Object, e As EventArgs) Handles lblExport.Click
        ' Exports the grid's current contents, including any search filter in effect.
        ExporttoExcelDG(TableMaster, dgList, 0)
    End Sub
End Class
