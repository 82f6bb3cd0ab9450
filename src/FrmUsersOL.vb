' Maintains the rows of the Users table over the shared OLE DB connection cnnConnect, with a list
' for browsing and a form for creating, changing or deleting one user. On load, the form adds any
' missing columns, fills the group checklist from client_groups and lists the users. Picking a
' list row copies that user into the fields. Save checks the input, then Update_User writes the
' row through the data adapter and command builder, and LoadExisting refreshes the list. The mode
' string Actionflag is "" while browsing, or "NEW", "EDIT" or "DELETE", and it decides both which
' controls setcontrols enables and what Update_User does. Cmd is one shared command reused by
' LoadExisting and Update_User, so each query clears its parameters first.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.OleDb

Public Class FrmUsersOL
    ''' <summary>
    ''' Current mode: "" browse, "NEW", "EDIT" or "DELETE". ItemSelectionChanged only loads a record
    ''' when it is "".
    ''' </summary>
    Dim Actionflag As String
    ''' <summary>
    ''' Shared by every query in the form. Its Connection is first set in LoadExisting, which
    ''' FrmUser_Load calls before any save can use Cmd through DA.
    ''' </summary>
    Dim Cmd As New OleDb.OleDbCommand
    Dim DA As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Linked to DA in Update_User so DA.Update can build the INSERT and UPDATE statements from the
    ''' SELECT * query.
    ''' </summary>
    Dim cb As New OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Holds the single Users row read by Update_User. It is cleared on every exit path.
    ''' </summary>
    Dim Dset As DataSet
    Dim ds As DataSet
    ''' <summary>
    ''' Walks the form's controls and their direct children only, so a TextBox nested two containers
    ''' deep is never cleared or toggled. A flag that matches no Case, such as "DELETE" from
    ''' DeleteCall, changes nothing but searchtxt.
    ''' </summary>
    Private Sub setcontrols(ByVal flag) ' set the controls
        Select Case flag
            ' New-user mode: every reachable TextBox is blanked and enabled, and the list-related
            ' buttons are locked until Save or Abort.
            Case "NEW"
                For Each ctrl As Control In Me.Controls
                    If ctrl.HasChildren Then
                        For Each C As Control In ctrl.Controls
                            If TypeOf C Is TextBox Then
                                C.Text = ""
                                C.Enabled = True
                            End If
                        Next
                    Else
                        If TypeOf ctrl Is TextBox Then
                            ctrl.Text = ""
                            ctrl.Enabled = True
                        End If
                    End If
                Next
                Me.Text = "Create New User"
                btnSave.Enabled = True
                btnAbort.Enabled = True
                BtnPrint.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnNew.Enabled = False
                chkAdmin.Enabled = True
                chkListgroup.Enabled = True

            ' Edit mode keeps the loaded values, but locks codetxt because the ID is the key
            ' Update_User looks the row up by. ListView1 is disabled so that a new selection
            ' cannot overwrite the fields being edited.
            Case "EDIT"
                For Each ctrl As Control In Me.Controls
                    If ctrl.HasChildren Then
                        For Each C As Control In ctrl.Controls
                            If TypeOf C Is TextBox Then
                                C.Enabled = True
                            End If
                        Next
                    Else
                        If TypeOf ctrl Is TextBox Then
                            ctrl.Enabled = True
                        End If
                    End If
                Next
                Me.Text = "Modify User"
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                codetxt.Enabled = False
                btnNew.Enabled = False
                BtnPrint.Enabled = False
                ListView1.Enabled = False
                chkAdmin.Enabled = True
                chkListgroup.Enabled = True
            ' Browse mode: fields are read-only. Edit and Delete stay off until
            ' ListView1_ItemSelectionChanged finds a valid user.
            Case ""
                For Each ctrl As Control In Me.Controls
                    If ctrl.HasChildren Then
                        For Each C As Control In ctrl.Controls
                            If TypeOf C Is TextBox Then
                                C.Enabled = False
                            End If
                        Next
                    Else
                        If TypeOf ctrl Is TextBox Then
                            ctrl.Enabled = False
                        End If
                    End If
                Next
                Me.Text = "Manage Users"
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                BtnPrint.Enabled = True
                ListView1.Enabled = True
                chkAdmin.Enabled = False
                chkListgroup.Enabled = False
                btnNew.Enabled = True


        End Select
        ' Search stays usable in every mode, because typing there only reloads the list.
        searchtxt.Enabled = True
    End Sub

    Private Sub FrmUsers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Cmd is a form field, so it is released once the form is gone.
        Cmd.Dispose()
    End Sub

    Private Sub FrmUser_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Enter (character 13) in a TextBox moves focus to the next control in tab order, as
            ' Tab would.
            If Asc(e.KeyChar) = 13 Then
                ProcessTabKey(True)
            End If
        End If
    End Sub

    Private Sub FrmUser_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Each function key acts only when its button is enabled, so a shortcut can never run an
        ' action the current mode has locked.
        Select Case e.KeyCode
            Case Keys.F7
                If btnNew.Enabled Then
                    AddNewCall()
                End If
            Case Keys.F6
                If btnEdit.Enabled Then
                    EditCall()
                End If
            Case Keys.F8
                If btnSave.Enabled Then
                    btnSave_Click(sender, e)
                End If
            Case Keys.F9
                If btnDelete.Enabled Then
                    DeleteCall()
                End If
        End Select
    End Sub

    Private Sub FrmUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Centerme(Me)
        setcontrols("")

        ' Adds columns that older Users tables lack, and only when ExistFieldOL reports them
        ' missing, so repeated loads do not alter the table again.
        If ExistFieldOL("Mobile", "Users", cnnConnect) = False Then
            RunSQLcmdOL(cnnConnect, "alter table users add  Mobile varchar(30) ")
        End If
        If ExistFieldOL("Amount", "Users", cnnConnect) = False Then
            ' Rows that exist before the column is added get 0, so Amount and PC_Count never start
            ' as Null.
            RunSQLcmdOL(cnnConnect, "alter table users add  Amount decimal")
            RunSQLcmdOL(cnnConnect, "update users set Amount =0 where amount is null")
        End If
        If ExistFieldOL("PC_Count", "Users", cnnConnect) = False Then
            RunSQLcmdOL(cnnConnect, "alter table users add  PC_Count Short ")
            RunSQLcmdOL(cnnConnect, "update users set PC_Count =0 where PC_Count is null")
        End If
        If ExistFieldOL("Scheme", "Users", cnnConnect) = False Then
            RunSQLcmdOL(cnnConnect, "alter table users add  Scheme varchar(30) ")
        End If
        LoadExisting()
        ' With OverwriteChanges, the generated UPDATE matches on the key only, so a save replaces
        ' the row even if someone else changed it after it was read.
        cb.ConflictOption = ConflictOption.OverwriteChanges
        Dim usergroup = GetDatatableOL( _
                            "Select " & _
                            "Group_ID,Group_name " & _
                            "from client_groups " & _
                            " order by group_id ;", cnnConnect)
        chkListgroup.Items.Clear()
        For Each row As DataRow In usergroup.Rows
            ' Each entry is stored as "id-name", for example "3-Wholesale". setgrpselection and
            ' the selection handler recover the ID by splitting on "-".
            chkListgroup.Items.Add((row("group_id").ToString.Trim & "-") & row("group_name"))
        Next
        usergroup.Dispose()
    End Sub

    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        AddNewCall()
    End Sub

    Private Sub AddNewCall()
        Me.Text = "New User"
        Actionflag = "NEW"
        ' setcontrols("NEW") blanks the TextBoxes. The remaining lines reset what it does not
        ' touch: the admin box, the hidden group string and the web-status button, which needs a
        ' saved user.
        setcontrols("NEW")
        codetxt.Focus()
        chkAdmin.Checked = False
        btnwebstatus.Enabled = False
        usergrouptxt.Text = ""
        ' ClearSelected only removes the highlight. The checkmarks on chkListgroup stay as they
        ' were.
        chkListgroup.ClearSelected()

    End Sub

    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        EditCall()
    End Sub

    Private Sub EditCall()
        Me.Text = "Modify User"
        Actionflag = "EDIT"
        setcontrols("EDIT")
        codetxt.Focus()

    End Sub

    Private Sub Btndelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        DeleteCall()
    End Sub

    ''' <summary>
    ''' Deletion needs no Save step. Update_User asks for confirmation and deletes at once, and the
    ''' form then returns to browse mode and reloads the list whatever the result.
    ''' </summary>
    Private Sub DeleteCall()
        Me.Text = "Delete User"
        Actionflag = "DELETE"
        setcontrols("DELETE")
        Update_User(Actionflag)
        Actionflag = ""
        setcontrols("")
        LoadExisting()
    End Sub

    Private Sub BtnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click

        Me.Text = "Users"
        Actionflag = ""
        setcontrols("")
        codetxt.Text = ""
        nametxt.Text = ""
        txtPW1.Text = ""
        txtMobile.Text = ""
    End Sub

    ''' <summary>
    ''' Checks happen in order: at least one group, then the scheme, then the rest in SaveCall.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim neweditedid As String
        ' Also rebuilds usergrouptxt from the checked items, and Update_User writes that text to
        ' user_group.
        If setgrpselection() = False Then
            MsgBox("Please select user groups", MsgBoxStyle.Information)
            Exit Sub
        End If
        Schemetxt.Text = Schemetxt.Text.ToUpper.Trim
        ' After upper-casing and trimming, only the single letters B, S, P or D pass. For example,
        ' " s " becomes "S" and is accepted.
        If Not (Schemetxt.Text.Equals("B") Or Schemetxt.Text.Equals("S") Or Schemetxt.Text.Equals("P") Or Schemetxt.Text.Equals("D")) Then
            MsgBox("Scheme must be B, S,P or D", MsgBoxStyle.Information)
            Exit Sub
        End If
        neweditedid = codetxt.Text.ToUpper
        SaveCall()
        ' The ID is compared upper-cased, so a change to the signed-in user's own record triggers
        ' the re-login notice.
        If ActiveUserOL.userID = neweditedid Then
            MsgBox("You have to re-Login to get the changes effected", MsgBoxStyle.Information)

        End If


    End Sub

    Private Sub SaveCall()
        ' Field checks before any database work. Each failure returns focus to the field at fault
        ' and leaves Actionflag unchanged, so the user can correct and save again.
        If String.IsNullOrEmpty(codetxt.Text) Or String.IsNullOrEmpty(nametxt.Text) Then
            MsgBox("Please enter ID and Name ", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        ' Surrounding spaces are ignored, so "  ab " counts as 2 characters and is refused.
        If Trim$(txtPW1.Text).Length < 3 Then
            MsgBox("Password must be atleast 3 charetors long ", MsgBoxStyle.Exclamation)
            txtPW1.Focus()
            Exit Sub
        End If
        If codetxt.Text.Contains(",") Then
            MsgBox("comma not accepted for user id", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        ' Disabled while the write runs. The failure branch turns it back on so the user can
        ' retry.
        btnSave.Enabled = False
        If Update_User(Actionflag) = True Then
            If Actionflag = "DELETE" Then
                ClearNEnable(Me, False, True)
            End If
            Actionflag = ""
            setcontrols(Actionflag)
            Cursor = Cursors.Default
            btnSave.Enabled = False
            LoadExisting()
        Else
            btnSave.Enabled = True
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the caller should go back to browse mode and reload: after a successful
    ''' insert or update, and after any DELETE path, including a cancelled one. It returns False
    ''' when a NEW ID or name already exists, when an EDIT ID is not found, or when DA.Update
    ''' throws.
    ''' </summary>
    Private Function Update_User(ByVal actionflag As String) As Boolean
        Dim Sql As String
        Dim drow As DataRow
        Dim strmessage As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' OLE DB parameters are positional, so each "?" is filled by AddWithValue order, not by
        ' the names given.
        Cmd.Parameters.Clear()
        If actionflag = "NEW" Then
            ' A new user is refused if either the name or the ID is already taken by any row.
            Sql = "Select * from Users where User_name=? or User_Id=?"
            Cmd.Parameters.AddWithValue("@User_name", Trim(nametxt.Text))
            Cmd.Parameters.AddWithValue("@User_Id", Trim(codetxt.Text))
        Else
            Sql = "Select * from Users where User_Id=?"
            ' EDIT looks up the upper-cased ID, while NEW stores the ID only trimmed.
            Cmd.Parameters.AddWithValue("@User_Id", UCase(Trim(codetxt.Text)))
        End If
        Dset = New DataSet()
        Select Case actionflag
            Case "NEW", "EDIT"
                Cmd.CommandText = Sql
                DA.SelectCommand = Cmd
                ' Fill also gives Dset.Tables(0) the Users column layout, which NewRow relies on
                ' even when no row matched.
                DA.Fill(Dset)

                Dim detTable As DataTable = Dset.Tables(0)
                If actionflag = "NEW" Then
                    If detTable.Rows.Count > 0 Then
                        MsgBox(codetxt.Text & " - " & detTable.Rows(0)("User_name") & Chr(13) & " Aleady Exists", MsgBoxStyle.Information, "ID/Name already exists")
                        Dset.Tables.Clear()
                        codetxt.Focus()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return (False)
                    Else
                        drow = detTable.NewRow
                        drow("user_id") = Trim(codetxt.Text)
                    End If
                Else
                    If detTable.Rows.Count = 0 Then
                        MsgBox(codetxt.Text, MsgBoxStyle.Information, "ID does not exist")
                        codetxt.Focus()
                        btnSave.Enabled = True
                        Dset.Tables.Clear()
                        Return (False)
                    Else
                        ' Editing changes the fetched row in place, so DA.Update sends an UPDATE
                        ' rather than an INSERT.
                        drow = detTable.Rows(0)
                    End If
                End If

                drow("User_NAME") = Trim(nametxt.Text)


                ' The stored password is Crypt_pass applied to the trimmed text, not the text
                ' itself.
                drow("user_Pass") = Crypt_pass(Trim(txtPW1.Text))

                drow("Mobile") = txtMobile.Text
                ' Stored as not built-in, so the row passes the isbuiltin = 0 filter in
                ' LoadExisting and shows in the list.
                drow("isbuiltin") = False
                drow("isadmin") = IIf(chkAdmin.Checked, 1, 0)
                drow("isApprover") = 0
                drow("notes1") = Trim(notes1txt.Text)
                drow("notes2") = Trim(notes2txt.Text)
                drow("notes3") = Trim(notes3txt.Text)
                drow("user_group") = Trim(usergrouptxt.Text)
                ' Val reads the leading number and gives 0 when there is none. For example,
                ' "12.5kg" is stored as 12.5 and "" as 0.
                drow("Amount") = Val(Amounttxt.Text)
                drow("PC_Count") = Val(PCCounttxt.Text)
                drow("Scheme") = Schemetxt.Text.ToUpper

                If actionflag = "NEW" Then
                    ' Only NEW rows are added to the table. An edited row is already in it.
                    detTable.Rows.Add(drow)
                End If
                Try
                    cb.DataAdapter = DA
                    ' DA.Update sends the inserted or changed row using the commands generated by
                    ' cb.
                    DA.Update(Dset)
                Catch ex As Exception
                    MsgBox("Update failed : " & ex.Message, MsgBoxStyle.Exclamation)
                    Return (False)
                End Try
            Case "DELETE"
                ' DefaultButton2 makes No the default, so pressing Enter at once does not delete.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Deleting User") = MsgBoxResult.Yes Then
                    Try
                        ' The DELETE runs directly on Cmd rather than through DA, so the
                        ' connection is set here explicitly.
                        Cmd.Connection = cnnConnect
                        strmessage = "DELETE FROM  Users " _
                                   & " WHERE User_Id=?;"
                        Cmd.CommandText = strmessage
                        Cmd.Parameters.Clear()
                        Cmd.Parameters.AddWithValue("@User_Id", Trim(codetxt.Text))
                        Cmd.ExecuteNonQuery()
                        Update_User = True
                        codetxt.Text = ""
                        nametxt.Text = ""
                        txtPW1.Text = ""
                        txtMobile.Text = ""
                    Catch ex As Exception
                        MsgBox("Delete un successfull", MsgBoxStyle.Exclamation, ex.Message)
                    End Try
                    Dset.Tables.Clear()
                    Me.Cursor = Cursors.Default
                    Return (True)
                Else
                    Me.Cursor = Cursors.Default
                    Dset.Tables.Clear()
                    Return (True)
                End If
        End Select
        Me.Cursor = Cursors.Default
        Dset.Tables.Clear()
        Return (True)
    End Function

    ''' <summary>
    ''' Rebuilds ListView1 from Users. It runs at load, after each save or delete, and on every
    ''' keystroke in searchtxt.
    ''' </summary>
    Private Sub LoadExisting()
        Cmd.Connection = cnnConnect
        Dim dReader As DbDataReader
        Dim str As String = "Select * from Users  where  isbuiltin = 0 "
        Cmd.Parameters.Clear()
        If Not (Isempty(searchtxt.Text)) Then
            ' The same "%text%" value fills both placeholders, so "an" finds any user whose name
            ' or ID contains "an".
            str = str + " and (user_name like ? or user_id like ?) "
            Cmd.Parameters.AddWithValue("@user_name", "%" + searchtxt.Text + "%")
            Cmd.Parameters.AddWithValue("@user_id", "%" + searchtxt.Text + "%")
        End If
        str = str + " order by user_name "
        Cmd.CommandText = str
        dReader = Cmd.ExecuteReader
        Dim lvi As ListViewItem
        ListView1.Items.Clear()
        ' Column order is name, ID, mobile, amount, scheme, notes2. ListView1_ItemSelectionChanged
        ' reads the ID from sub-item 1.
        Dim items(5) As String
        While dReader.Read()
            items(0) = dReader("User_name")
            items(1) = dReader("User_Id")
            items(2) = StrDBNotEmpty(dReader("Mobile"))
            items(3) = StrDBNotEmpty(dReader("Amount"))
            items(4) = StrDBNotEmpty(dReader("Scheme"))
            items(5) = StrDBNotEmpty(dReader("notes2"))
            lvi = New ListViewItem(items)
            ListView1.Items.Add(lvi)
        End While
        ' The reader must be closed before Cmd runs another command on the same connection.
        dReader.Close()


    End Sub

    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        ' Records are loaded only in browse mode, so the fields being typed during NEW or EDIT are
        ' not overwritten.
        If Actionflag = "" Then
            codetxt.Text = e.Item.SubItems(1).Text
            ' When UserCheckOL returns False, the else branch blanks the fields and codetxt, which
            ' in turn disables Edit and Delete.
            If UserCheckOL(codetxt.Text, "E", False) = True Then
                nametxt.Text = UserDetails.user_Name
                txtPW1.Text = UserDetails.Password
                chkAdmin.Checked = UserDetails.IsAdmin

                ' Single quotes are doubled so that an ID such as O'Neil stays inside the SQL
                ' string literal.
                Dim usergroup = GetDatatableOL("select * from users where user_id='" & codetxt.Text.Replace("'", "''") & "'", cnnConnect)
                If usergroup.Rows.Count > 0 Then
                    notes1txt.Text = StrDBNotEmpty(usergroup.Rows(0)("notes1"))
                    notes2txt.Text = StrDBNotEmpty(usergroup.Rows(0)("notes2"))
                    notes3txt.Text = StrDBNotEmpty(usergroup.Rows(0)("notes3"))
                    usergrouptxt.Text = StrDBNotEmpty(usergroup.Rows(0)("user_group"))
                    txtMobile.Text = StrDBNotEmpty(usergroup.Rows(0)("Mobile"))
                    Amounttxt.Text = StrDBNotEmpty(usergroup.Rows(0)("Amount"))
                    PCCounttxt.Text = (usergroup.Rows(0)("PC_Count"))
                    Schemetxt.Text = StrDBNotEmpty(usergroup.Rows(0)("Scheme"))
                    Dim strarr() As String
                    ' usergrouptxt holds comma-separated group IDs, for example "1,3".
                    strarr = usergrouptxt.Text.Split(",")
                    chkListgroup.ClearSelected()
                    For i As Integer = 0 To chkListgroup.Items.Count - 1
                        Dim chr() As String = chkListgroup.Items.Item(i).ToString.Split("-")
                        ' Array.Find returns the matching ID or Nothing, so equality means the
                        ' group is listed. With "1,3", item "3-Wholesale" is checked and
                        ' "2-Retail" is cleared.
                        If (Array.Find(Of String)(strarr, Function(s) s = chr(0))) = chr(0) Then
                            chkListgroup.SetItemChecked(i, True)
                        Else
                            chkListgroup.SetItemChecked(i, False)
                        End If

                    Next

                End If
                usergroup.Dispose()
                ' Web status is offered only for a user that was found and loaded.
                btnwebstatus.Enabled = True
            Else
                nametxt.Text = ""
                txtPW1.Text = ""
                txtMobile.Text = ""
                chkAdmin.Checked = False
                codetxt.Text = ""
            End If
            ' Edit and Delete are allowed only while an ID is shown.
            btnEdit.Enabled = Not String.IsNullOrEmpty(codetxt.Text)
            btnDelete.Enabled = btnEdit.Enabled
        End If
    End Sub

    Private Sub codename_LostFocus(sender As Object, e As EventArgs) Handles nametxt.LostFocus
        ' Restores the colour kept in the control's Tag.
        nametxt.BackColor = nametxt.Tag
    End Sub
    Private Sub codetxt_Validating(sender As Object, e As CancelEventArgs) Handles codetxt.Validating
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        LoadExisting()
    End Sub

    Private Sub btnwebstatus_Click(sender As Object, e As EventArgs) Handles btnwebstatus.Click
        ' Outside NEW mode only, because the subscription form needs a saved user ID.
        If Actionflag <> "NEW" Then
            ' The form is hidden first, because ShowDialog cannot be called on a form that is
            ' already visible.
            frmSubsManage.Hide()
            frmSubsManage.codetxt.Text = codetxt.Text
            frmSubsManage.nametxt.Text = nametxt.Text

            frmSubsManage.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Joins the IDs of the checked groups with commas, for example "1-A" and "3-C" checked gives
    ''' "1,3". It returns False when nothing is checked, and btnSave_Click then stops.
    ''' </summary>
    Private Function setgrpselection() As Boolean
        Dim idarr() As String
        usergrouptxt.Text = ""
        For i As Integer = 0 To chkListgroup.Items.Count - 1
            If chkListgroup.GetItemChecked(i) Then
                idarr = chkListgroup.Items.Item(i).ToString.Split("-")

                If usergrouptxt.Text.Length > 0 Then
                    usergrouptxt.Text = usergrouptxt.Text & "," & idarr(0)
                Else
                    usergrouptxt.Text = idarr(0)
                End If
            End If
        Next
        Return usergrouptxt.Text.Length > 0
    End Function
    Private Sub chkListgroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles chkListgroup.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Opens the expiry form without blocking this one.
        frmSubsExpiry.Show()
    End Sub
End Class
