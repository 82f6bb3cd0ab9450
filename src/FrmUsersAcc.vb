' Manages the user accounts in the Users table. The form shows a list of non-built-in users, text
' boxes for one user's details, and new, edit, save, delete and abort buttons, with F6 to F9 as
' shortcuts. The Actionflag field holds the current mode: "" when browsing, or "NEW", "EDIT" or
' "DELETE". setcontrols enables and disables controls to match that mode, and Update_User reads it
' to choose between insert, update and delete. Saves and deletes go through SaveCall or DeleteCall
' into Update_User, after which the mode returns to "" and LoadExisting refills the list.
Imports System.Data.OleDb

Public Class FrmUsersAcc
    ''' <summary>
    ''' Holds "" while browsing, "NEW" or "EDIT" while data is entered, and "DELETE" during a
    ''' delete; the list selection handler only fills the fields while it is "".
    ''' </summary>
    Dim Actionflag As String                          'flag for checking add or edit event
    ''' <summary>
    ''' One command, built from cnnAcc when the form is created, is reused for every query in
    ''' Update_User, so its parameters are cleared before each use; it is disposed when the form
    ''' closes.
    ''' </summary>
    Private Cmd As OleDbCommand = cnnAcc.CreateCommand
    Private DA As New OleDbDataAdapter                'adapter
    ''' <summary>
    ''' Gets the adapter only just before DA.Update, so it builds the insert and update commands
    ''' from whichever select the adapter last ran.
    ''' </summary>
    Dim cb As New OleDbCommandBuilder                 'Command builder
    Dim Dset As DataSet                               'dataset
    Dim ds As DataSet
    'enables or disables text boxes
    Private Sub setcontrols(ByVal flag As String)

        ' Only top-level controls and the direct children of containers are scanned, so a text box
        ' nested two containers deep is never cleared or enabled here. Any flag other than "NEW",
        ' "EDIT" or "", such as "DELETE", matches no Case and leaves every control as it is.
        Select Case flag
            Case "NEW"
                For Each ctx As Control In Me.Controls
                    If ctx.HasChildren Then
                        For Each ctr As Control In ctx.Controls
                            If TypeOf ctr Is System.Windows.Forms.TextBox Then
                                ctr.Text = ""
                                ctr.Enabled = True
                            End If
                        Next
                    Else
                        If TypeOf ctx Is System.Windows.Forms.TextBox Then
                            ctx.Text = ""
                            ctx.Enabled = True
                        End If
                    End If
                Next ctx
                Me.Text = "Create New User"
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnnew.Enabled = False
                chkAdmin.Enabled = True
                chkIsApproval.Enabled = True
                cmbUserType.Enabled = True
            Case "EDIT"
                For Each ctx As Control In Me.Controls
                    If ctx.HasChildren Then
                        For Each ctr As Control In ctx.Controls
                            If TypeOf ctr Is System.Windows.Forms.TextBox Then
                                ctr.Enabled = True
                            End If
                        Next
                    Else
                        If TypeOf ctx Is System.Windows.Forms.TextBox Then

                            ctx.Enabled = True
                        End If
                    End If
                Next ctx
                Me.Text = "Modify User"
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                ' The ID stays locked while editing because Update_User finds the row to change by
                ' this ID.
                codetxt.Enabled = False
                btnnew.Enabled = False
                cmbUserType.Enabled = True
                chkAdmin.Enabled = True
                chkIsApproval.Enabled = True
            Case ""
                For Each ctx As Control In Me.Controls
                    If ctx.HasChildren Then
                        For Each ctr As Control In ctx.Controls
                            If TypeOf ctr Is System.Windows.Forms.TextBox Then
                                ctr.Enabled = False
                            End If
                        Next
                    Else
                        If TypeOf ctx Is System.Windows.Forms.TextBox Then
                            ctx.Enabled = False
                        End If
                    End If
                Next ctx
                Me.Text = "Manage Users"
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnEdit.Enabled = False
                btnDel.Enabled = False
                ListView1.Enabled = True
                chkAdmin.Enabled = False
                chkIsApproval.Enabled = False
                btnnew.Enabled = True
                cmbUserType.Enabled = False
        End Select
    End Sub
    'dispose the command when form is closed
    Private Sub FrmUsers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Cmd.Dispose()
    End Sub


    'When key is pressed
    Private Sub FrmUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Tab to next control when return (Enter) is pressed in Textboxs
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Asc 13 is the carriage return sent by Enter, and ProcessTabKey(True) moves focus
            ' forward in tab order, as Tab would.
            If Asc(e.KeyChar) = 13 Then Me.ProcessTabKey(True)
        End If
        'Uppercase all inputs
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub FrmUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Each shortcut runs only when its button is enabled, so the keys obey the same mode rules
        ' that setcontrols sets; F10 to F12 do nothing.
        Select Case e.KeyCode
            Case Keys.F7
                'new
                If btnnew.Enabled Then AddNewCall()
            Case Keys.F6
                'edit
                If btnEdit.Enabled Then EditCall()
            Case Keys.F8
                'save
                If btnSave.Enabled Then SaveCall()
            Case Keys.F9
                'delete
                If btnDel.Enabled Then DeleteCall()
            Case Keys.F10
                'close
            Case Keys.F11
                'edit lines
            Case Keys.F12
                'save lines
        End Select
    End Sub

    'Load Event
    Private Sub FrmUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ThemeSet(Me, G_BackColor, G_FontColor)
        Me.MdiParent = frmHome
        ' The form starts in browse mode with empty fields before the list is filled.
        setcontrols("")
        ClearText()
        LoadExisting()
        'load data into grid initially
        cb.ConflictOption = ConflictOption.OverwriteChanges
    End Sub

    'Add New Buttom
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        AddNewCall()
    End Sub
    Private Sub ClearText()
        txtdaysB.Text = ""
        txtdaysF.Text = ""
        txtPW1.Text = ""
        txtPW2.Text = ""
        nametxt.Text = ""
        codetxt.Text = ""
        chkAdmin.Checked = False
        chkIsApproval.Checked = False
    End Sub

    Private Sub AddNewCall()
        ' When CheckUserAccess returns False, the mode and fields are left unchanged.
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "User", "New", False) = False Then Exit Sub
        Me.Text = "New User"
        Actionflag = "NEW"
        setcontrols("NEW")                                      'call setcontrols for enabling text boxes
        codetxt.Focus()
        chkAdmin.Checked = False
        ' -1 forces the user to pick a type, which SaveCall checks first; if the index was not
        ' already -1, the change also runs cmbUserType_SelectedIndexChanged, which unchecks
        ' chkAdmin.
        cmbUserType.SelectedIndex = -1
    End Sub

    'Edit buttom
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditCall()
    End Sub
    Private Sub EditCall()
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "User", "Edit", False) = False Then Exit Sub
        Me.Text = "Modify User"
        Actionflag = "EDIT"
        setcontrols("EDIT")
        codetxt.Focus()
    End Sub

    'Delete Buttom
    Private Sub Btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DeleteCall()
    End Sub
    Private Sub DeleteCall()
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "User", "Delete", False) = False Then Exit Sub
        Me.Text = "Delete User"
        ' "DELETE" matches no Case in setcontrols, so the fields keep the selected user's ID while
        ' Update_User asks for confirmation and deletes.
        Actionflag = "DELETE"
        setcontrols("DELETE")
        ' Whatever Update_User returns, the form then goes back to browse mode with cleared fields
        ' and a reloaded list.
        Update_User(Actionflag)
        Actionflag = ""
        setcontrols("")                                  'call setcontrol function to disable text boxes
        ClearText()
        LoadExisting()
    End Sub

    'Abort Button
    Private Sub BtnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        ' Abort only leaves edit mode; the fields keep what was typed until another list item is
        ' selected.
        Me.Text = "Users"
        Actionflag = ""
        setcontrols("")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim enteredUser As String
        enteredUser = codetxt.Text
        SaveCall()
        ' enteredUser is read before SaveCall. The message shows when it equals the logged-in
        ' ID and the save succeeded, which resets Actionflag to "".
        If ActiveUser.userID = enteredUser AndAlso Actionflag = "" Then
            MsgBox("You have to re-Login to get the changes effected", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub SaveCall()
        ' The checks run in order and stop at the first failure: user type, then ID and name, then
        ' matching passwords, then a trimmed password of at least 3 characters, so "ab" fails and
        ' " abc " passes.
        If cmbUserType.SelectedIndex < 0 Then
            MsgBox("Please Select User Type ", MsgBoxStyle.Exclamation)
            cmbUserType.DroppedDown = True
        ElseIf String.IsNullOrEmpty(codetxt.Text) Or String.IsNullOrEmpty(nametxt.Text) Then
            MsgBox("Please enter ID and Name ", MsgBoxStyle.Exclamation)
            codetxt.Focus()
        ElseIf txtPW1.Text <> txtPW2.Text Then
            MsgBox("Passwords does not match ", MsgBoxStyle.Exclamation)
            txtPW1.Focus()
        ElseIf Trim$(txtPW1.Text).Length < 3 Then
            MsgBox("Password must be atleast 3 charetors long ", MsgBoxStyle.Exclamation)
            txtPW1.Focus()
        Else
            ' Save stays disabled after a successful save, in browse mode; if Update_User fails it
            ' is re-enabled so the fields can be corrected and saved again.
            btnSave.Enabled = False
            If Update_User(Actionflag) Then
                If Actionflag = "DELETE" Then ClearText()
                Actionflag = ""
                setcontrols(Actionflag)
                Me.Cursor = Cursors.Default
                btnSave.Enabled = False
                LoadExisting()
            Else
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    'updates the Users Account table
    Private Function Update_User(ByVal actionflag As String) As Boolean
        Dim dr As DataRow
        Dim DT As DataTable

        Dim query As String
        Dim sqlstr As String = ""

        Me.Cursor = Cursors.WaitCursor
        Cmd.Parameters.Clear()
        ' OleDb binds the ? placeholders by position, not by name, so parameters must be added in
        ' the order the ? marks appear: name first, then ID. For a new user, any existing row with
        ' the same name or the same ID blocks the insert.
        If actionflag = "NEW" Then
            query = "Select * from Users where User_name="
            query &= "? or User_Id=?"
            Cmd.Parameters.AddWithValue("@User_name", UCase$(Trim$(nametxt.Text)))
            Cmd.Parameters.AddWithValue("@User_Id", UCase$(Trim$(codetxt.Text)))
        Else
            query = "Select * from Users where User_Id="
            query &= "?"
            Cmd.Parameters.AddWithValue("@User_Id", UCase$(Trim$(codetxt.Text)))
        End If

        Select Case actionflag
            Case "NEW", "EDIT"
                Cmd.CommandText = query
                DA.SelectCommand = Cmd
                Dset = New DataSet
                DA.Fill(Dset)
                DT = Dset.Tables(0)
                If actionflag = "NEW" Then
                    If DT.Rows.Count > 0 Then
                        ' For example, entering ID "AB" with name "JOHN" while JOHN exists under
                        ' ID "XY" returns that row, and the message reads "AB - JOHN" followed by
                        ' the line "Aleady Exists".
                        MsgBox(codetxt.Text & " - " & DT.Rows(0).Item("User_name") & Chr(13) & " Aleady Exists", MsgBoxStyle.Information, "ID/Name already exists")
                        Dset.Tables.Clear()
                        codetxt.Focus()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    Else
                        ' NewRow takes its columns from the filled table, which is why the select
                        ' still runs before an insert even when it finds no rows.
                        dr = DT.NewRow
                        dr.Item("user_id") = UCase$(Trim$(codetxt.Text))
                    End If
                Else
                    If DT.Rows.Count = 0 Then
                        MsgBox(codetxt.Text, MsgBoxStyle.Information, "ID does not exist")
                        codetxt.Focus()
                        btnSave.Enabled = True
                        Dset.Tables.Clear()
                        Return False
                    Else
                        ' EDIT changes the single row matched by ID, and the ID column itself is
                        ' never rewritten.
                        dr = DT.Rows(0)
                    End If
                End If
                dr.Item("User_NAME") = UCase$(Trim$(nametxt.Text))
                ' The password is trimmed here as in the length check, so "  ab " is rejected
                ' there as 2 characters.
                dr.Item("user_Pass") = Crypt_pass(Trim$(txtPW1.Text))
                ' Val reads leading digits and gives 0 for non-numeric text, so "12x" stores 12
                ' and an empty box stores 0.
                dr.Item("daysf") = Val(txtdaysF.Text)
                dr.Item("daysb") = Val(txtdaysB.Text)
                dr.Item("isbuiltin") = False
                dr.Item("isadmin") = IIf(chkAdmin.Checked = True, 1, 0)
                dr.Item("isApprover") = IIf(chkIsApproval.Checked = True, 1, 0)
                ' The combo's index is stored as the type, so the item order in cmbUserType must
                ' match the stored values; index 1 is the one cmbUserType_SelectedIndexChanged
                ' treats as admin.
                dr.Item("user_type") = cmbUserType.SelectedIndex
                If actionflag = "NEW" Then
                    ' Only new rows are added here; an edited row is already in DT, and its
                    ' modified state is what makes DA.Update issue an UPDATE.
                    DT.Rows.Add(dr)
                End If
                Try
                    cb.DataAdapter = DA
                    ' The command builder generates the INSERT and UPDATE from the last select;
                    ' with ConflictOption.OverwriteChanges set at load, the UPDATE matches on the
                    ' key columns only.
                    DA.Update(Dset)
                Catch ex As Exception
                    MsgBox("Update failed : " & ex.Message, MsgBoxStyle.Exclamation)
                    ' The cursor is restored by SaveCall when False comes back.
                    Return False
                End Try
            Case "DELETE"
                ' A No answer skips the rest of this case and falls through to the common return
                ' of True below.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Critical + MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2, "Deleting User") = vbYes Then
                    'First check for related details
                    Cmd.CommandText = "Select User_Id from User_Log  WHERE User_Id=?"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@User_Id", UCase$(Trim$(codetxt.Text)))
                    DA.SelectCommand = Cmd
                    Dset = New DataSet
                    DA.Fill(Dset)
                    ' Any User_Log row for this ID blocks the delete, so log entries are never
                    ' left without their user.
                    If Dset.Tables(0).Rows.Count > 0 Then
                        MsgBox("Transaction exists under this User, Cannot Delete", MsgBoxStyle.Information, "Unable to delete")
                    Else
                        Try
                            Cmd.Connection = cnnAcc
                            Cmd.Parameters.Clear()
                            Cmd.Parameters.AddWithValue("@User_Id", Trim$(codetxt.Text))
                            sqlstr = "DELETE FROM  Users  WHERE User_Id=?;"
                            Cmd.CommandText = sqlstr
                            Cmd.ExecuteNonQuery()

                            ' The parameter added before the first DELETE is still attached, so
                            ' the same ID applies to the UserPermissions delete.
                            sqlstr = "DELETE FROM  UserPermissions  WHERE User_Id=?;"
                            Cmd.CommandText = sqlstr
                            Cmd.ExecuteNonQuery()

                            Update_User = True
                        Catch ex As Exception
                            MsgBox("Delete un successfull", MsgBoxStyle.Exclamation, ex.Message)
                        End Try
                    End If
                    Dset.Tables.Clear()
                    Me.Cursor = Cursors.Default
                    Return True
                End If
        End Select
        Me.Cursor = Cursors.Default
        ' Dset is a field kept across calls, so its tables are cleared to avoid holding user rows
        ' between saves.
        If Dset IsNot Nothing Then Dset.Tables.Clear()
        Return True

    End Function

    'Load users in to the list
    Private Sub LoadExisting()
        Dim dr
        Dim dt As DataTable
        Dim item As ListViewItem
        Dim lviSubitems(2) As String

        ' Built-in accounts are left out, so they can never be selected here for edit or delete.
        ' Column 0 shows the name and column 1 the ID, which the selection handler reads back as
        ' SubItems(1).
        dt = GetDatatable("Select * from Users  where  isbuiltin = 0 order by User_name;", cnnAcc)
        ListView1.Items.Clear()
        For Each dr In dt.Rows
            lviSubitems(0) = dr("User_name")
            lviSubitems(1) = dr("User_Id")
            item = New ListViewItem(lviSubitems)
            ListView1.Items.Add(item)
        Next
        dt.Dispose()
    End Sub

    'load values when item is selected
    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        ' Skipped while adding or editing, so a click in the list cannot overwrite fields that are
        ' being typed; the event also fires on deselection and then reloads the same item.
        If Actionflag = "" Then
            codetxt.Text = e.Item.SubItems(1).Text
            If UserCheck(codetxt.Text, "E", False) = True Then
                nametxt.Text = UserDetails.user_Name
                txtPW1.Text = UserDetails.Password
                txtPW2.Text = UserDetails.Password
                txtdaysF.Text = UserDetails.DaysForward
                txtdaysB.Text = UserDetails.DaysBackward
                chkAdmin.Checked = UserDetails.IsAdmin
                chkIsApproval.Checked = UserDetails.IsApprover
                ' chkAdmin was set just above, but if this changes the index,
                ' cmbUserType_SelectedIndexChanged overwrites it from the type.
                cmbUserType.SelectedIndex = UserDetails.UserType
            Else
                nametxt.Text = ""
                txtPW1.Text = ""
                txtPW2.Text = ""
                txtdaysF.Text = ""
                txtdaysB.Text = ""
                chkAdmin.Checked = False
                codetxt.Text = ""
            End If
            ' Edit and delete are enabled only when a user was loaded, and btnEdit_EnabledChanged
            ' then copies this state to btnPermissions.
            btnEdit.Enabled = Not String.IsNullOrEmpty(codetxt.Text)
            btnDel.Enabled = btnEdit.Enabled
        End If
    End Sub

    'validation check
    Private Sub codetxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles codetxt.Validating

    End Sub

    Private Sub btnEdit_EnabledChanged(sender As Object, e As EventArgs) Handles btnEdit.EnabledChanged
        btnPermissions.Enabled = btnEdit.Enabled
    End Sub

    Private Sub btnPermissions_Click(sender As Object, e As EventArgs) Handles btnPermissions.Click
        ' Non-admins get no response at all, even though the button may be enabled.
        If ActiveUser.IsAdmin = False Then Exit Sub
        frmUserPermission.Hide()
        ' The ID is set before LoadPermissions, and the form is hidden first, so an already open
        ' form is refreshed and shown again as an MDI child.
        frmUserPermission.codetxt.Text = codetxt.Text
        frmUserPermission.LoadPermissions()
        frmUserPermission.MdiParent = frmHome
        frmUserPermission.Show()
    End Sub

    Private Sub cmbUserType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUserType.SelectedIndexChanged
        ' Index 1 checks admin, and every other index, including -1, clears it, so the checkbox
        ' follows the type whenever the type changes.
        chkAdmin.Checked = (cmbUserType.SelectedIndex = 1)
    End Sub
End Class
