' Maintains the client_groups table from one form. A grid of groups sits beside a name box, and a
' second grid ticks which websites belong to the selected group through group_items. Buttons and
' F-keys route to AddNewCall, EditCall, DeleteCall and SaveCall, which set Actionflag. UpdateRec
' reads Actionflag to choose between insert, update and delete, and setcontrols reads it to lock
' or unlock inputs. Entering a group row runs CheckNload, which sets mgroupID, fills the name box
' and rebuilds the website list. UpdateRec's edit and delete paths and the tick handler all key on
' mgroupID, while each website tick is written to the database at once, apart from Save.
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Public Class frmCleintGroup
    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim DtCo As DataTable
    ''' <summary>
    ''' Key under which UpdateRec keeps the fetched rows in its DataSet and later writes them back;
    ''' the SQL text names the table itself.
    ''' </summary>
    Private Const MasterTable As String = "client_groups"

    ''' <summary>
    ''' Holds "NEW", "EDIT", "DELETE" or "" for idle; FormClosing asks for confirmation whenever it
    ''' is not empty.
    ''' </summary>
    Dim Actionflag As String ' used for finding the changes in the item
    ''' <summary>
    ''' Set by CheckNload from the chosen row and zeroed by AddNewCall; UpdateRec (except NEW), the
    ''' delete check and the tick handler build their SQL from it.
    ''' </summary>
    Dim mgroupID As Long 'selected Groupid
    Dim PhotoChanged As Boolean

    ''' <summary>
    ''' Holds the group list that LoadExisting binds to DataGridView1.
    ''' </summary>
    Dim dtWebs As DataTable 'weblist
    Private m_OldActiveControl As Control

    ''' <summary>
    ''' Blanks text boxes placed directly on the form or one level inside a container; anything
    ''' nested deeper, and rich text boxes, keep their text.
    ''' </summary>
    Private Sub ClearText()

        Dim c As Control
        For Each c In Me.Controls
            If c.HasChildren Then
                For Each d As Control In c.Controls
                    If TypeOf d Is TextBox Then
                        d.Text = ""
                    End If
                Next d
            Else
                If TypeOf c Is TextBox Then
                    c.Text = ""
                End If

            End If
        Next c

    End Sub

    ''' <summary>
    ''' set the control while adding, editing , saving
    ''' </summary>
    ''' <param name="flag"></param>
    ''' <remarks></remarks>
    Private Sub setcontrols(ByVal flag)
        ' The flag is untyped and compared as a string; a value matching no case, such as "DELETE"
        ' from DeleteCall, leaves every control as it was.
        Dim c, d As Control
        Select Case flag
            ' DataGridView1 is disabled so that entering another row cannot run CheckNload and
            ' overwrite the name being typed.
            Case "NEW" 'initial state ,when click add button

                For Each c In Me.Controls
                    If c.HasChildren Then
                        For Each d In c.Controls
                            If TypeOf d Is TextBox Or TypeOf d Is RichTextBox Then
                                d.Text = ""
                                d.Enabled = True
                            End If
                        Next d
                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then
                            c.Text = ""
                            c.Enabled = True
                        End If
                    End If
                Next c
                Me.Text = "Create New Group"
                btnSave.Enabled = True
                BtnAbort.Enabled = True
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                BtnNew.Enabled = False
                DataGridView1.Enabled = False
                PhotoChanged = False

            ' Unlike NEW, the loaded text is kept, so the current name can be changed in place.
            Case "EDIT" ' when click edit button
                For Each c In Me.Controls
                    If c.HasChildren Then
                        For Each d In c.Controls
                            If TypeOf d Is TextBox Or TypeOf d Is RichTextBox Then

                                d.Enabled = True
                            End If
                        Next d
                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then

                            c.Enabled = True
                        End If
                    End If
                Next c
                Me.Text = "Modify Group"
                btnSave.Enabled = True
                BtnAbort.Enabled = True

                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                BtnNew.Enabled = False
                DataGridView1.Enabled = False

                PhotoChanged = False

            ' Edit and Delete stay off here and are turned on again only by CheckNload once a
            ' group row is found.
            Case "" 'initial stage

                For Each c In Me.Controls
                    If c.HasChildren Then
                        For Each d In c.Controls
                            If TypeOf d Is TextBox Or TypeOf d Is RichTextBox Then

                                d.Enabled = False
                            End If
                        Next d
                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then

                            c.Enabled = False
                        End If
                    End If
                Next c

                Me.Text = "Manage Groups"
                btnSave.Enabled = False
                BtnAbort.Enabled = False

                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                BtnNew.Enabled = True
                DataGridView1.Enabled = True

                PhotoChanged = False

        End Select

    End Sub

    Private Sub frmCategoryMaster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's resources once it has closed.
        Me.Dispose()
    End Sub

    Private Sub frmCategoryMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While an add or edit is pending, answering No cancels the close and keeps the form open.
        If Actionflag <> "" Then
            If MsgBox("Abandon Changes ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmCategoryMaster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Form-level key events only see keys typed in child controls when KeyPreview is on. Enter
        ' in a text box is swallowed and moves focus forward, like Tab.
        If TypeOf Me.ActiveControl Is TextBox Then
            If Asc(e.KeyChar) = Keys.Enter Then
                e.Handled = True
                Me.ProcessTabKey(True)
            End If
        End If
    End Sub

    Private Sub frmCategoryMaster_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Each shortcut checks its button's Enabled state first, so the keys obey the same mode
        ' rules that setcontrols applies to the buttons.
        Select Case e.KeyCode
            Case Keys.F7
                If BtnNew.Enabled Then AddNewCall()
            Case Keys.F6
                If BtnEdit.Enabled Then EditCall()
            Case Keys.F8
                If btnSave.Enabled Then SaveCall()
            Case Keys.F9
                If BtnDelete.Enabled Then DeleteCall()
            ' Up and Down step focus backwards and forwards through the text boxes.
            Case Keys.Up
                If TypeOf Me.ActiveControl Is TextBox Then
                    Me.ProcessTabKey(False)
                End If
            Case Keys.Down
                If TypeOf Me.ActiveControl Is TextBox Then
                    Me.ProcessTabKey(True)
                End If
            Case Keys.F10

            Case Keys.F11

            Case Keys.F12


        End Select
    End Sub

    Private Sub frmCategoryMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The normal back colour is kept in Tag so SaveCall and UpdateRec can restore it after
        ' tinting the form green or red.
        Me.Tag = Me.BackColor
        nametxt.Tag = nametxt.BackColor

        setcontrols("")
        Call ClearText()
        Call LoadExisting(False)

        ' Tick handling is attached to CellContentClick, so it reacts to clicks on the check box
        ' itself rather than anywhere in the cell.
        AddHandler dgItems.CellContentClick, AddressOf DataGridView_CellClick
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Call AddNewCall()
    End Sub
    ''' <summary>
    ''' A new group has no ID yet, so mgroupID becomes 0 and the website grid is unbound, since
    ''' there is no membership to show.
    ''' </summary>
    Private Sub AddNewCall()
        Me.Text = "New Group"
        Actionflag = "NEW"

        setcontrols("NEW")
        mgroupID = 0

        dgItems.DataSource = Nothing
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call EditCall()
    End Sub
    Private Sub EditCall()
        Me.Text = "Modify Group"
        Actionflag = "EDIT"

        setcontrols("EDIT")

    End Sub

    Private Sub Btndelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DeleteCall()
    End Sub
    ''' <summary>
    ''' UpdateRec's result is not checked here, so the form returns to idle and reloads the list
    ''' whether the delete ran, was refused or was declined.
    ''' </summary>
    Private Sub DeleteCall()
        Me.Text = "Delete Group"
        Actionflag = "DELETE"
        setcontrols("DELETE")


        Call UpdateRec(Actionflag)

        Actionflag = ""
        setcontrols("")

        Call ClearText()
        Call LoadExisting(False)

    End Sub

    Private Sub BtnAbort_Click(sender As Object, e As EventArgs) Handles BtnAbort.Click

        Me.Text = "Manage Group"
        Actionflag = ""
        setcontrols("")
        If DataGridView1.CurrentRow IsNot Nothing Then
            CheckNload(DataGridView1.CurrentRow.Cells("Group_ID").Value)
        End If

        BtnNew.Focus()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Call SaveCall()
    End Sub
    Private Sub SaveCall()

        ' Only an empty name is rejected here; the name is trimmed later inside UpdateRec.
        If String.IsNullOrEmpty(nametxt.Text) Then
            MsgBox("Please enter  Group Name ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The green tint marks a save in progress; it is restored from Tag at the end on both
        ' success and failure.
        Me.BackColor = Color.GreenYellow
        btnSave.Enabled = False

        ' Success returns the form to idle and refreshes the list; on failure Save is re-enabled
        ' so the user can correct the name and retry.
        If UpdateRec(Actionflag) Then 'successful

            If Actionflag = "DELETE" Then
                ClearText()
            End If
            Actionflag = ""
            setcontrols(Actionflag)
            Cursor = Cursors.Default
            btnSave.Enabled = False
            LoadExisting(False)

        Else
            btnSave.Enabled = True
            Cursor = Cursors.Default
        End If

        If BtnNew.Enabled Then
            BtnNew.Focus()
        End If
        Me.BackColor = Me.Tag

    End Sub
    ''' <summary>
    ''' Returns False when a NEW name already exists, an EDIT target is gone, the adapter update
    ''' throws, or group 1 is to be deleted; the caller then stays in its current mode.
    ''' </summary>
    Private Function UpdateRec(ByVal actionflag As String) As Boolean
        Me.Cursor = Cursors.WaitCursor

        Dim flg As Boolean

        Dim strsql As String
        If actionflag = "NEW" Then
            ' For a new group the lookup is by name, to catch duplicates; for the other modes it
            ' is by mgroupID.
            strsql = "Select * from client_groups where  group_name=?;"
        Else
            strsql = "Select * from client_groups where group_ID=" & mgroupID & ";"
        End If
        Dim CMD As OleDbCommand = New OleDbCommand(strsql, cnnConnect)
        If actionflag = "NEW" Then
            ' The name is trimmed and upper-cased for the duplicate lookup, but the stored value
            ' at the row assignment below is only trimmed.
            CMD.Parameters.AddWithValue("@group_name", Trim(UCase(nametxt.Text)))
        End If
        Dim da = New OleDbDataAdapter(CMD)
        ' The builder generates INSERT and UPDATE commands from the SELECT, which lets da.Update
        ' write the row back; this needs the SELECT to return the table's key column.
        Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(da)
        Dim ds As New DataSet

        da.Fill(ds, MasterTable)
        Dim row As DataRow
        Select Case actionflag
            Case "NEW", "EDIT"

                If actionflag = "NEW" Then
                    ' Any row found means the name is taken. For example, typing " sales " looks
                    ' up "SALES" and, on a match, shows the stored name with "Aleady Exists".
                    If ds.Tables(MasterTable).Rows.Count <> 0 Then
                        MsgBox(ds.Tables(MasterTable).Rows(0)("group_name") & Chr(13) &
                            " Aleady Exists", vbInformation + MsgBoxStyle.OkOnly, "already exists")

                        nametxt.Focus()
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        da.Dispose()
                        Return False
                    Else
                        row = ds.Tables(MasterTable).NewRow
                    End If
                Else
                    If ds.Tables(MasterTable).Rows.Count = 0 Then
                        MsgBox(nametxt.Text, vbInformation, " does not exist")

                        nametxt.Focus()
                        da.Dispose()
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Return False
                    Else
                        row = ds.Tables(MasterTable).Rows(0)
                    End If
                End If
                ' The same assignment fills a new row and overwrites the fetched row, so NEW and
                ' EDIT differ only in whether the row is added below.
                row("group_name") = Trim(nametxt.Text)

                If actionflag = "NEW" Then
                    ds.Tables(MasterTable).Rows.Add(row)
                End If
                Try
                    ' The adapter sends an added row as an INSERT and a changed row as an UPDATE,
                    ' using the builder's commands.
                    da.Update(ds, MasterTable)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    da.Dispose()
                    Return False
                End Try

            Case "DELETE"
                Me.BackColor = Color.Tomato

                ' Group ID 1 is treated as built in and is refused before any prompt.
                If mgroupID = 1 Then ' the first row
                    Me.Cursor = Cursors.Default

                    Me.BackColor = Me.Tag
                    MsgBox("Built in group, delete denied", MsgBoxStyle.Information, "Built in group")
                    Return False
                End If

                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Delete ?") = MsgBoxResult.Yes Then

                    Try

                        ' A group still referenced by any group_items row is kept, so the user
                        ' must first untick all of its websites.
                        If GetRecordCountOL("select * from group_items where group_ID=" & mgroupID) > 0 Then
                            Me.Cursor = Cursors.Default
                            Me.BackColor = Me.Tag
                            MsgBox("Records exists under this group", MsgBoxStyle.Information, "Records Exist")
                            Return False
                        End If

                        ' The delete runs as a direct command on the shared connection rather than
                        ' through the adapter.
                        strsql = "DELETE FROM  client_groups  WHERE group_ID=" & mgroupID & ";"
                        Dim CMD1 As OleDbCommand = New OleDbCommand(strsql, cnnConnect)
                        CMD1.ExecuteNonQuery()
                        flg = True
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)

                    Catch ex As Exception
                        MsgBox("Delete un successfull", MsgBoxStyle.Exclamation, ex.Message)
                    End Try
                End If
                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default


        End Select
        Me.Cursor = Cursors.Default

        builder.Dispose()
        da.Dispose()
        CMD.Dispose()
        Return True
    End Function

    Private Sub LoadExisting(Optional showAll = False)
        ' Any error jumps to L0 and is reported in a message box, leaving the grid as it was.
        On Error GoTo L0
        Dim strsql As String

        ' Newest groups come first because of the descending ID order; columns 0 and 1 are
        ' Group_ID and Group_name, in SELECT order.
        strsql = "Select Group_ID,Group_name from client_groups"
        strsql = strsql & " order by group_id desc;"

        dtWebs = GetDatatableOL(strsql, cnnConnect)

        DataGridView1.DataSource = dtWebs
        DataGridView1.Columns(0).Width = 60
        DataGridView1.Columns(1).Width = 150
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error in Loading")
    End Sub
    ''' <summary>
    ''' When no row matches, mgroupID, the name box and the buttons are left unchanged. The Boolean
    ''' result is never assigned, so it is False.
    ''' </summary>
    Private Function CheckNload(code) As Boolean

        Dim dt As DataTable
        dt = GetDatatableOL("Select * from client_groups where Group_ID=" & code, cnnConnect)

        If dt.Rows.Count > 0 Then
            mgroupID = code
            Dim dr As DataRow
            dr = dt.Rows(0)

            nametxt.Text = dr("Group_name")

            BtnEdit.Enabled = True
            BtnDelete.Enabled = True
            loadSites()

        End If
        dt.Dispose()
    End Function

    ''' <summary>
    ''' Lists every website and adds a Selected column, then ticks the ones that group_items links
    ''' to mgroupID.
    ''' </summary>
    Private Sub loadSites()
        dgItems.DataSource = Nothing
        Cursor = Cursors.WaitCursor
        'get the websites list
        Dim allitems As DataTable = Functions.GetDatatable("select  website_id,description from websites order by cat_id,website_id", cnnConnect)
        allitems.Columns.Add("Selected", System.Type.GetType("System.Boolean"))
        allitems.Columns("selected").DefaultValue = False

        'get group details

        Dim dt As DataTable
        dt = Functions.GetDatatable("select web_id from group_items where group_id=" & mgroupID, cnnConnect)
        For Each dr As DataRow In dt.Rows ' loop through each webid
            Dim row() As DataRow
            ' Finds the website row for each linked ID; for example, a web_id of 5 gives the
            ' filter "website_id=5". IDs with no matching website are skipped.
            row = allitems.Select("website_id=" & dr(0))
            If row.Length > 0 Then
                row(0)("selected") = True

            End If

        Next


        dt.Dispose()

        ' Clearing the columns first makes the grid rebuild them from allitems: 0 is website_id, 1
        ' is description and 2 is Selected.
        dgItems.Columns.Clear()
        dgItems.DataSource = allitems
        dgItems.Columns(0).Width = 60
        dgItems.Columns(0).ReadOnly = True
        dgItems.Columns(1).ReadOnly = True
        ' The description column takes the grid width less 200, which leaves room for the row
        ' headers, the id and tick columns and a vertical scroll bar, so the grid never scrolls
        ' sideways (Mono keeps a sideways scroll when New unbinds the grid, and its next paint then
        ' fails). For example, at the designed width of 816 it is 616.
        dgItems.Columns(1).Width = dgItems.Width - 200


        ' The id and tick columns are each 60 wide, within the 200 left over beside the
        ' description.
        dgItems.Columns(2).Width = 60
        ' The tick column is shown next to the id. Only its display position changes, not its
        ' index. Mono does not move the column that holds display index 1, so there the tick
        ' column stays last.
        dgItems.Columns(2).DisplayIndex = 1

        Cursor = Cursors.Default
    End Sub

    Private Sub nametxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nametxt.KeyPress
        ' In the name box Enter moves focus to Save, but only while Save is enabled.
        If Asc(e.KeyChar) = Keys.Enter AndAlso btnSave.Enabled Then
            btnSave.Focus()
        End If
    End Sub


    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        Dim item As Long
        ' The ID column is found by name, so it still works if the column order changes; the value
        ' is then loaded through CheckNload.
        item = DataGridView1(DataGridView1.Columns("Group_ID").Index, e.RowIndex).Value
        CheckNload(item)
    End Sub
    Private Sub dgItems_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgItems.CellClick

    End Sub

    Private Sub DataGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' A negative row index means the header row was clicked, which has no website to link.
        If e.RowIndex < 0 Then Exit Sub

        If (e.ColumnIndex = 2) Then  ' 2 is the check Column

            Dim rw As DataGridViewRow = dgItems.Rows(e.RowIndex)
            ' EditedFormattedValue holds the check box state just clicked before the grid commits
            ' it, so it is copied into Value to act on the new state.
            rw.Cells("selected").Value = Convert.ToBoolean(rw.Cells("selected").EditedFormattedValue)

            If Convert.ToBoolean(rw.Cells("selected").Value) Then ' True
                ' A tick is saved at once, without Save. For example, ticking website 12 while
                ' group 3 is loaded inserts the pair (12, 3).
                RunSQLcmdOL(cnnConnect, "insert into group_items (web_id,group_id) values (" & rw.Cells("website_id").Value.ToString & "," & mgroupID & ")")
            Else
                ' Unticking removes only the link for this website and this group, leaving the
                ' website's other group links in place.
                RunSQLcmdOL(cnnConnect, "delete from group_items where web_id=" & rw.Cells("website_id").Value.ToString & " and group_id=" & mgroupID)
            End If

        End If

    End Sub

End Class
