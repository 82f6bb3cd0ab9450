Imports System.Data.OleDb
Imports System.Web
Public Class frmToDos
    Dim DsMaster As New DataSet
    Dim drow As DataRow
    ''' <summary>
    ''' TableMaster names the DataSet table that SaveEntry fills and updates. VchrField is the
    ''' serial key that SerialGetUpdOL advances for each new entry.
    ''' </summary>
    Const TableMaster As String = "ToDo_Reminder", TransType As String = "TDO", VchrField As String = "TODO_NO", VchName As String = "TODO", qty_action As Integer = -1
    ''' <summary>
    ''' Mode switch read by SetControls, SaveEntry, the grid click and the doc-type handler. An
    ''' empty string means browse mode, where no record is being edited.
    ''' </summary>
    Dim ActionFlag As String = ""
    Dim activerow As DataRow
    ''' <summary>
    ''' isformloading stays True until the Load handler has bound the item list, so any LoadList
    ''' call made before then returns at once.
    ''' </summary>
    Dim isformloading As Boolean = True, isProdValidationNeeded As Boolean = True, isStartup As Boolean = True
    Dim CurrRow As Integer = 0, Printer_Name As String, isCoNamePrint As String
    Dim dtItems As New DataTable
    Dim dtlist As DataTable
    Dim dtCustomer As DataTable
    Dim LoginOk As Boolean = False
    Private WithEvents doctoprint As New Printing.PrintDocument

    ''' <summary>
    ''' Reloads the grid each time the form gains focus, so the list shows rows saved from
    ''' elsewhere.
    ''' </summary>
    Private Sub frmToDos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        LoadList()
    End Sub

    Private Sub frmBill_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DsMaster.Dispose()
    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab in text boxes and combo boxes, so the user can move through the
    ''' fields from the keyboard.
    ''' </summary>
    Private Sub frmServSlip_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If TypeOf Me.ActiveControl Is System.Windows.Forms.TextBox Or TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                Me.ProcessTabKey(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps run in order: apply the theme, clear the fields, bind the item combo, then clear
    ''' isformloading and apply browse-mode control states.
    ''' </summary>
    Private Sub frmBilling_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        btnAbort.BackColor = G_tbrbtncolor6
        btnnew.BackColor = G_tbrbtncolor6
        btnSave.BackColor = G_tbrbtncolor6
        btnDel.BackColor = G_tbrbtncolor6
        btnEdit.BackColor = G_tbrbtncolor6
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent
        InitialiseControls()
        Dim strSQL As String = "Select * from items order by item_name"
        dtItems = GetDatatableOL(strSQL, cnnAcc)
        cmbItem.ValueMember = "Item_id"
        cmbItem.DisplayMember = "item_Name"
        cmbItem.DataSource = dtItems
        ' Binding the DataSource selects the first item, so the index is reset to leave the combo
        ' blank.
        cmbItem.SelectedIndex = -1
        isformloading = False
        SetControls()
        isStartup = False
        lbluserlog.Text = ""
        partytxt.Text = ""
    End Sub

    ''' <summary>
    ''' Runs only in NEW mode, and only while the party name is still empty. It takes the party name
    ''' from the newest reminder with the same phone, and if none is found, from the newest bill.
    ''' Single quotes are doubled so they stay inside the SQL literal.
    ''' </summary>
    Private Sub Phonetxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Phonetxt.Validating
        If ActionFlag = "NEW" Then
            If Not Isempty(Phonetxt.Text) And Isempty(partytxt.Text) Then
                Dim dtResp As DataTable = GetDatatableOL("select top 1 party_name from ToDo_Reminder where phone='" & Phonetxt.Text.Trim.Replace("'", "''") & "' order by entry_date desc", cnnAcc)
                If dtResp.Rows.Count > 0 Then
                    partytxt.Text = CStr(dtResp.Rows(0).Item(0))
                End If
                dtResp.Dispose()
            End If

            ' This second lookup runs only when the reminder lookup left partytxt empty. A name
            ' found in reminders therefore takes priority over one found in bills.
            If Not Isempty(Phonetxt.Text) And Isempty(partytxt.Text) Then
                Dim dtResp As DataTable = GetDatatableOL("select top 1 party_name from bills where phone_no='" & Phonetxt.Text.Trim.Replace("'", "''") & "' order by entry_date desc", cnnAcc)
                If dtResp.Rows.Count > 0 Then
                    partytxt.Text = CStr(dtResp.Rows(0).Item(0))
                End If
                dtResp.Dispose()
            End If


        End If
    End Sub

    Public Sub LoadList()
        If isformloading Then Exit Sub
        Dim SQuery As String, SqCriteria As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Quote, % and * are stripped from the search box itself before its text goes into the
        ' LIKE pattern.
        searchtxt.Text = searchtxt.Text.Replace("'", "")
        searchtxt.Text = searchtxt.Text.Replace("%", "")
        searchtxt.Text = searchtxt.Text.Replace("*", "")
        ' One search term is matched anywhere in party_name, notes or description. For example,
        ' "tax" matches a description "Road tax renewal".
        If Not Isemptyol(searchtxt.Text) Then SqCriteria = SqCriteria & " and (party_name like '%" & searchtxt.Text & "%' or notes like '%" & searchtxt.Text & "%' or description like '%" & searchtxt.Text & "%') "
        If chkhidefin.Checked Then SqCriteria = SqCriteria & " and is_done = false "
        ' "where 1=1" lets every optional criterion start with " and ". Rows are sorted newest
        ' entry number first.
        SQuery = "Select  entry_date,Phone ,party_name,Due_Date,Exp_Date,Description,is_Done as Finished,notes,User_ID,Entry_no,pkey from ToDo_Reminder where 1=1 " & SqCriteria & " order by Entry_No desc "
        dgList.Columns.Clear()
        If dgList.Rows.Count > 0 Then
            dgList.Rows.Clear()
        End If
        dtlist = (GetDatatableOL(SQuery, cnnAcc))
        dgList.DataSource = dtlist
        dgList.Columns("Entry_Date").HeaderText = "Entry Date"
        dgList.Columns("pKey").Visible = False
        dgList.ReadOnly = True
        ' Entry_No is hidden but kept in the grid, because dgList_CellClick reads it to load the
        ' clicked record.
        dgList.Columns("Entry_No").Visible = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fields are checked in a fixed order, and the first failure stops the save. The expiry date
    ''' is required only when the document type index is 1.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Isempty(Messagetxt.Text) Or Isempty(partytxt.Text) Then
            MsgBox("Please fill message and party name", vbExclamation)
            Exit Sub
        ElseIf Not dtpDueDate.Checked Then
            MsgBox("Due date is required", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf Isempty(cmbItem.Text) Then
            MsgBox("Item / Description is required", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf cmbDocType.SelectedIndex = 1 And Not dtpExpiry.Checked Then
            MsgBox("Expiry Date is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' On failure the mode is kept and Save is re-enabled, so the user can correct the input
        ' and try again.
        If Not SaveEntry() Then
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If ActionFlag = "DELETE" Then
            InitialiseControls()
            ActionFlag = ""
            SetControls()
        ElseIf ActionFlag = "NEW" Then
        End If
        If ActionFlag <> "DELETE" Then
            picWA.Enabled = True
        End If
        ' After a successful save the form returns to browse mode with the saved record still
        ' shown, so Edit and Delete stay usable. The grid is then reloaded without a search
        ' filter.
        ActionFlag = ""
        SetControls()
        Me.Cursor = Cursors.Default
        btnSave.Enabled = False
        btnEdit.Enabled = True
        btnDel.Enabled = True
        searchtxt.Text = ""
        LoadList()
    End Sub
    ''' <summary>
    ''' Returns True only after a committed insert, update or delete. Every early exit, including a
    ''' missing login, leaves the default False.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        If Isempty(frmBillMDI.BillUser) Then
            MsgBox("Login Required")
            Exit Function
        End If
        Dim odb1 As OleDbCommand = cnnAcc.CreateCommand
        Dim odb2 As OleDbCommand = cnnAcc.CreateCommand
        Dim odb3 As OleDbCommand = cnnAcc.CreateCommand
        Dim odtsCBdr As New OleDbCommandBuilder
        Dim oda1 As OleDbDataAdapter = New OleDbDataAdapter(odb1)
        Dim oda2 As OleDbDataAdapter = New OleDbDataAdapter(odb2)
        Dim oda3 As OleDbDataAdapter = New OleDbDataAdapter(odb3)
        Dim otrn As OleDbTransaction, StrAc As String, drMs As DataRow, ds As New DataSet
        Dim SqNo As Long = 0, dtTbx As New DataTable
        Dim AddStr As String
        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' For a new entry, the next serial is taken first and SqNo receives it. Str gives a
            ' leading space for positive numbers, so 57 shows as " 57". Later Val and Trim calls
            ' read the number past that space.
            vchrnotxt.Text = SerialGetUpdOL("SERIAL", VchrField, True, 1, SqNo, True)
            txtEntryNo.Text = Str(SqNo)
            vchrnotxt.Text = Str(SqNo)
            ' A zero number means no serial was obtained, so the save stops before any row is
            ' built.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                MsgBox("Unable to update Entry No, please try again ", MsgBoxStyle.Information, "Error getting next No")
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag
            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    ' This select has two jobs. It checks that the new number is not already in
                    ' use, and it gives the DataSet table the column schema that NewRow needs even
                    ' when no rows come back.
                    AddStr = "Select * from ToDo_Reminder where Entry_no=" & Trim(txtEntryNo.Text)
                    odb1.CommandText = AddStr
                    oda1.SelectCommand = odb1
                    oda1.Fill(ds, TableMaster)
                    If ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        ds.Tables.Clear()
                        Return False
                    End If
                    ' The new row is stamped with its number, the server time and the creating
                    ' user. For an edit, these creation fields stay as stored.
                    drMs = ds.Tables(TableMaster).NewRow
                    drMs!Entry_no = Val(txtEntryNo.Text)
                    drMs!add_time = GetServerDateTime()
                    drMs!user_id = ActiveUserBill.userID
                Else
                    AddStr = "Select * from ToDo_Reminder where Entry_no=" & Trim(txtEntryNo.Text)
                    odb1.CommandText = AddStr
                    oda1.SelectCommand = odb1
                    oda1.Fill(ds, TableMaster)
                    If ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        ds.Tables.Clear()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    ' An edit changes the fetched row in place, so oda1.Update later issues an
                    ' UPDATE for it instead of an INSERT.
                    drMs = ds.Tables(TableMaster).Rows(0)
                    drMs!edit_time = GetServerDateTime()
                    drMs!edited_by = ActiveUserBill.userID
                End If
                drMs!Entry_Date = DtptransDate.Value.Date
                drMs!Due_Date = dtpDueDate.Value.Date
                drMs!party_Name = partytxt.Text
                drMs!Description = cmbItem.Text
                drMs!Phone = Phonetxt.Text
                drMs!Message = Messagetxt.Text
                drMs!notes = notestxt.Text
                drMs!is_Done = chkFinished.Checked
                ' Document type 0 stores a null expiry date. Any other type stores the picker's
                ' date part.
                drMs!Exp_Date = IIf(cmbDocType.SelectedIndex = 0, DBNull.Value, dtpExpiry.Value.Date)
                ' The combo index is stored as Doc_Type, and CheckNload puts it straight back into
                ' SelectedIndex.
                drMs!Doc_Type = CInt(cmbDocType.SelectedIndex)
                If ActionFlag = "NEW" Then
                    ds.Tables(TableMaster).Rows.Add(drMs)
                End If
                ' All three commands join the transaction, since OleDb requires a command on a
                ' connection with an open transaction to be enlisted in it. Only oda1 actually
                ' writes.
                otrn = cnnAcc.BeginTransaction
                Try
                    odb1.Transaction = otrn
                    odb2.Transaction = otrn
                    odb3.Transaction = otrn
                    ' The command builder generates the INSERT or UPDATE from oda1's SELECT.
                    ' UPDATE generation needs a key column among the selected ones.
                    odtsCBdr.DataAdapter = oda1
                    oda1.Update(ds, TableMaster)
                    otrn.Commit()
                    SaveEntry = True
                Catch ex As Exception
                    otrn.Rollback()
                    MsgBox("Update failed..!" & vbNewLine & ex.Message & "  " & ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    SaveEntry = False
                    ' When an insert fails, the number is cleared from the screen and the number
                    ' box shows <AUTO> again.
                    If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try
            Case "DELETE"
                ' The form turns red while the prompt is up; Tag keeps its colour for the restore below.
                Me.Tag = Me.BackColor
                Me.BackColor = Color.Tomato
                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Deleting....!") = MsgBoxResult.Yes Then
                    otrn = cnnAcc.BeginTransaction
                    Try
                        odb1.Transaction = otrn
                        AddStr = "DELETE FROM  ToDo_Reminder  WHERE Entry_no=" & Trim(txtEntryNo.Text)
                        odb1.CommandText = AddStr
                        odb1.ExecuteNonQuery()
                        otrn.Commit()
                        SaveEntry = True
                        ClearScreen()
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        otrn.Rollback()
                        MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                        SaveEntry = False
                    End Try
                Else
                    ' Declining leaves the record untouched and returns False.
                    SaveEntry = False
                End If
                Me.BackColor = CType(Me.Tag, System.Drawing.Color)
                Me.Cursor = Cursors.Default
        End Select
        ' Adapters, commands, the DataSet and the builder are disposed on every path that reaches
        ' the end of the Select. The early Return False exits skip this step.
        Me.Cursor = Cursors.Default
        oda2.Dispose()
        oda1.Dispose()
        oda3.Dispose()
        odb1.Dispose()
        odb2.Dispose()
        odb3.Dispose()
        ds.Dispose()
        odtsCBdr.Dispose()
        drMs = Nothing
    End Function

    ''' <summary>
    ''' Leaves NEW or EDIT mode without saving, then clears the panel. The grid is not reloaded.
    ''' </summary>
    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub
    ''' <summary>
    ''' Clears the entry number and text fields, and resets both date pickers to the server's
    ''' current time.
    ''' </summary>
    Private Sub ClearScreen()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        Messagetxt.Text = ""
        partytxt.Text = ""
        notestxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
        dtpDueDate.Value = GetServerDateTime()
    End Sub
    ''' <summary>
    ''' Clears the message, party and notes fields so text from an earlier record does not carry
    ''' over into a load or a new entry.
    ''' </summary>
    Private Sub InitialiseControls()
        drow = Nothing
        Messagetxt.Text = ""
        partytxt.Text = ""
        notestxt.Text = ""
    End Sub
    ''' <summary>
    ''' In browse mode ("") only New and navigation are usable, and vchrnotxt accepts a typed
    ''' number. NEW and EDIT unlock the panel, lock navigation and allow only Save and Abort.
    ''' "DELETE" has no case, so controls keep their previous state.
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
                btnEdit.Enabled = False
                Panelnavig.Enabled = True
                vchrnotxt.ReadOnly = False
                Panelmain.Enabled = False
            Case "NEW"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                vchrnotxt.Text = "<Auto>"
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                Panelmain.Enabled = True
            Case "EDIT"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                Panelmain.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Deletion reuses SaveEntry through the DELETE mode, then returns to browse mode and refreshes
    ''' the list whatever the outcome.
    ''' </summary>
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList()
    End Sub

    ''' <summary>
    ''' Clicks on header cells (index -1) are ignored. Clicks made while a record is being added or
    ''' edited are ignored too, so unsaved input is not overwritten.
    ''' </summary>
    Private Sub dgList_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If ActionFlag <> "" Then Exit Sub
            Dim TnoStr As String = dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString
            If Isemptyol(TnoStr) Then Exit Sub
            CheckNload(TnoStr)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads one record by number into the panel and returns True when found. For users of type 0,
    ''' a record made by someone else still loads, but first shows its creator. NoOwnercheck skips
    ''' that message and also leaves the form view-only by disabling the grid and the action
    ''' buttons.
    ''' </summary>
    Public Function CheckNload(ByVal ENoStr As String, Optional ByVal NoOwnercheck As Boolean = False) As Boolean
        ' Any runtime error skips to the next statement. Error 13 (type mismatch) is skipped
        ' silently, and every other error is first shown. For example, a null Exp_Date makes CDate
        ' raise error 13, so dtpExpiry keeps its previous value while Checked is False.
        On Error GoTo L1
        Dim dtTemp1 As DataTable = New DataTable
        Dim drTemp1 As DataRow
        Me.Cursor = Cursors.WaitCursor
        InitialiseControls()
        dtTemp1 = GetDatatableOL("SELECT * from ToDo_Reminder where Entry_no=" & Val(ENoStr), cnnAcc)
        If dtTemp1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            dtTemp1 = Nothing
            Return False
        End If
        drTemp1 = dtTemp1.Rows.Item(0)
        If ActiveUserBill.UserType = 0 And Not NoOwnercheck Then
            If drTemp1!user_id <> ActiveUserBill.userID Then
                Me.Cursor = Cursors.Default
                MsgBox("Created by : " & drTemp1!user_id, MsgBoxStyle.Information)
            End If
        End If
        txtEntryNo.Text = Str(drTemp1!entry_no)
        vchrnotxt.Text = Str(drTemp1!entry_no)
        DtptransDate.Value = CDate(drTemp1!Entry_Date)
        partytxt.Text = CStr(drTemp1!party_Name)
        Messagetxt.Text = StrDBNotEmpty(drTemp1!Message)
        cmbItem.Text = StrDBNotEmpty(drTemp1!Description)
        Phonetxt.Text = StrDBNotEmpty(drTemp1!Phone)
        notestxt.Text = StrDBNotEmpty(drTemp1!Notes)
        dtpDueDate.Value = CDate(drTemp1!due_date)
        dtpDueDate.Checked = True
        chkFinished.Checked = drTemp1!is_done
        dtpExpiry.Checked = IIf(IsDBNull(drTemp1!Exp_Date), False, True)
        dtpExpiry.Value = CDate(drTemp1!Exp_Date)
        cmbDocType.SelectedIndex = drTemp1!Doc_Type
        picWA.Enabled = True
        lbluserlog.Text = "Created : " & StrDBNotEmpty(drTemp1!user_id) & " " & drTemp1!add_time
        If Not IsDBNull(drTemp1!edited_by) Then lbluserlog.Text = lbluserlog.Text + " Edited : " & drTemp1!edited_by & " " & drTemp1!edit_time
        Me.Cursor = Cursors.Default
        CheckNload = True
        ' Edit and Delete become available only when a record number is on screen.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        dtTemp1.Dispose()
        If NoOwnercheck Then
            dgList.Enabled = False
            btnDel.Enabled = False
            btnAbort.Enabled = False
            btnEdit.Enabled = False
            btnnew.Enabled = False
        End If
        Exit Function
L1:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Description)
        Resume Next
    End Function
    ''' <summary>
    ''' Reloads the record from the database first, so edits start from the stored values. It then
    ''' enters EDIT mode. Users of type 0 cannot change the entry date.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        CheckNload(txtEntryNo.Text)
        ActionFlag = "EDIT"
        SetControls()
        chkFinished.Enabled = True
        picWA.Enabled = False
        If ActiveUserBill.UserType = 0 Then DtptransDate.Enabled = False
    End Sub
    ''' <summary>
    ''' ActionFlag is set before SetControls, so the number box shows &lt;Auto&gt;. The due date
    ''' starts unchecked, and Save refuses to run until the user checks it.
    ''' </summary>
    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        dtpDueDate.Checked = False
        chkFinished.Checked = False
        chkFinished.Enabled = False
        DtptransDate.Value = TodaysDt

        lbluserlog.Text = ""
        picWA.Enabled = False

        cmbItem.SelectedIndex = -1
        If ActiveUserBill.UserType = 0 Then DtptransDate.Enabled = False
        ' Setting index 0 raises SelectedIndexChanged when the index actually changes. Because
        ' ActionFlag is already NEW, that handler unchecks and disables the expiry picker.
        cmbDocType.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each navigation button passes a query that yields one entry number: the lowest, the highest,
    ''' the highest below the current one, or a number above the current one.
    ''' </summary>
    Private Sub btnmovefirst_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from ToDo_Reminder")
    End Sub
    Private Sub btnmovelast_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from ToDo_Reminder")
    End Sub
    Private Sub btnmoveprev_Click(sender As System.Object, e As System.EventArgs) Handles btnmovePrev.Click
        ' A blank entry box gives Val 0, so the query looks below 0.
        NavigateTo("Select  max(entry_no) from ToDo_Reminder where entry_no < " & Val(txtEntryNo.Text))
    End Sub
    Private Sub btnmovenext_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from ToDo_Reminder where entry_no > " & Val(txtEntryNo.Text))
    End Sub
    ''' <summary>
    ''' A result of 0 is treated as no record found and leaves the screen as it is. Otherwise the
    ''' number is loaded, and Edit and Delete are enabled.
    ''' </summary>
    Private Sub NavigateTo(ByVal SQuery As String)
        Dim SqNav As Long
        SqNav = GetNavigNoOL(SQuery, cnnAcc)
        If Not SqNav = 0 Then
            If CheckNload(SqNav) Then
                btnEdit.Enabled = True
                btnDel.Enabled = btnEdit.Enabled
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter moves focus away from the number box, which raises its Validating event and loads the
    ''' typed record.
    ''' </summary>
    Private Sub vchrnotxt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles vchrnotxt.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    ''' <summary>
    ''' The number box is editable only in browse mode. A typed number loads that record, and a
    ''' read-only or empty box is ignored.
    ''' </summary>
    Private Sub vchrnotxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles vchrnotxt.Validating
        If vchrnotxt.ReadOnly Or Isemptyol(vchrnotxt.Text) Then Exit Sub
        CheckNload(vchrnotxt.Text)
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Every keystroke in the search box rebuilds the grid.
    ''' </summary>
    Private Sub searchtxt_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles searchtxt.TextChanged
        LoadList()
    End Sub
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        ExporttoExcelDG("Reminder List ", dgList, 0)
    End Sub

    ''' <summary>
    ''' Toggling the hide-finished box reruns the query with or without the is_done filter.
    ''' </summary>
    Private Sub chkhidefin_Click(sender As Object, e As System.EventArgs) Handles chkhidefin.Click
        LoadList()
    End Sub

    Private Sub picWA_Click(sender As System.Object, e As System.EventArgs) Handles picWA.Click
        If Isempty(Phonetxt.Text) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim MessageStr As String = Messagetxt.Text
        MessageStr = MessageStr & vbNewLine & ActiveCompany.Name & vbNewLine & ActiveCompany.Add2 & vbNewLine & ActiveCompany.Phone

        Dim MsgUrlEncoded As String = HttpUtility.UrlEncode(MessageStr)
        Dim MobStr As String = Phonetxt.Text
        ' The phone is normalised before use. "0044123" becomes "44123" and "+4412" becomes
        ' "4412". Any other number gets "91" in front, so "98765" becomes "9198765".
        If MobStr.StartsWith("00") Then
            MobStr = Mid(MobStr, 3)
        ElseIf MobStr.StartsWith("+") Then
            MobStr = Mid(MobStr, 2)
        Else
            MobStr = "91" & MobStr
        End If

        Clipboard.SetData(DataFormats.Text, MessageStr)
        ' The first link carries only the phone number. The second adds the URL-encoded text, and
        ' each link is wrapped in quotes so xdg-open receives it as one argument.
        Process.Start("xdg-open", """whatsapp://send?phone=" & MobStr & """")
        Process.Start("xdg-open", """whatsapp://send?phone=" & MobStr & "&text=" & MsgUrlEncoded & """")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ignored in browse mode, so loading a record through CheckNload does not change the expiry
    ''' picker. While adding or editing, type 0 unchecks and disables the expiry picker, and any
    ''' other type enables it.
    ''' </summary>
    Private Sub cmbDocType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocType.SelectedIndexChanged
        If ActionFlag = "" Then Exit Sub
        If cmbDocType.SelectedIndex = 0 Then
            dtpExpiry.Checked = False
            dtpExpiry.Enabled = False
        Else
            dtpExpiry.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the frmToDoExpiry form as a child of frmBillMDI and brings it to the front.
    ''' </summary>
    Private Sub lblExp_Click(sender As Object, e As EventArgs) Handles lblExp.Click
        frmToDoExpiry.Hide()
        frmToDoExpiry.MdiParent = frmBillMDI
        frmToDoExpiry.Show()
        frmToDoExpiry.BringToFront()
    End Sub

    ''' <summary>
    ''' HelpCustomer leaves its choice in HelpSelectStr, and an empty string means nothing was
    ''' picked. When AccCheck succeeds, the phone comes from AccValues.Mobile and the party field
    ''' gets the name followed by the address.
    ''' </summary>
    Private Sub btnCustSearch_Click(sender As Object, e As EventArgs) Handles btnCustSearch.Click
        HelpCustomer("", Me, 0, 0)
        If Isempty(HelpSelectStr) Then Exit Sub
        If AccCheck(CInt(HelpSelectStr), "E", False) Then
            Phonetxt.Text = AccValues.Mobile
            partytxt.Text = AccValues.Name & " " & AccValues.Address
        End If
    End Sub
End Class
