' Lets a user list, search, add, rename and delete the rows of the prod_group table through a grid
' and an entry panel. LoadRecords refills the one shared DataSet through the shared command and
' adapter and rebuilds the grid columns each time. Grid button clicks pick a row by pkey, and the
' save handler either appends a new row or changes the picked one, then pushes the changes through
' the adapter. ActionFlag and drow carry the state from an Edit click to Save, and
' InitialiseControls puts both back to a new entry. CountRows runs separate parameterised lookups
' that block duplicate names or codes and block deleting a group that products still use.
Imports System.Data.OleDb


Public Class frmitemGroups
    Private DsMaster As New DataSet
    ''' <summary>
    ''' Shared by LoadRecords and the adapter; its text and parameters are replaced on every load.
    ''' </summary>
    Private comm As OleDbCommand = cnnAcc.CreateCommand()
    Private DA As New OleDbDataAdapter(comm)
    Private drow As DataRow
    ''' <summary>
    ''' Holds "NEW" or "EDIT"; Save uses it to decide between appending drow to the table and saving
    ''' drow as an edited row.
    ''' </summary>
    Private ActionFlag As String = ""
    Dim dtgroup As DataTable
    ''' <summary>
    ''' Builds the insert, update and delete commands from DA's current select command when Update
    ''' runs.
    ''' </summary>
    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)

    Private Sub frmProducts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub frmProducts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' The entry panel stays disabled until New or Edit is clicked.
        panelentry.Enabled = False 'remove entry panel
        btnSave.Enabled = False
        InitialiseControls()
        LoadRecords()
    End Sub
    ''' <summary>
    ''' An empty mstr loads every group unsorted. Otherwise the name or the code must contain the
    ''' text: "bev" becomes "%bev%" for both placeholders. OleDb placeholders are positional, so the
    ''' name parameter must be added before the code parameter.
    ''' </summary>
    Sub LoadRecords(Optional mstr As String = "")

        Dim strsql As String
        strsql = "select group_code,group_name,pkey from prod_group " & IIf(Isempty(mstr), "", " where group_name like ? or group_code like ? order by group_name")
        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        dgEntry.Columns.Clear()

        comm.CommandText = strsql
        comm.Parameters.Clear()
        If Not Isempty(mstr) Then
            comm.Parameters.AddWithValue("@group_name", "%" & mstr & "%")
            comm.Parameters.AddWithValue("@group_code", "%" & mstr & "%")
        End If
        DA.SelectCommand = comm
        ' Fill then creates a fresh Tables(0). A row still held in drow stays in its old table,
        ' which is no longer part of DsMaster; Save allows for this.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgEntry.DataSource = DsMaster.Tables(0)
        dgEntry.Columns("group_code").HeaderText = "Code"
        ' Widths scale with the grid: a 500-pixel grid gives a 50-pixel code column and a
        ' 350-pixel name column.
        dgEntry.Columns("group_code").Width = dgEntry.Width * 0.1
        dgEntry.Columns("group_name").HeaderText = "Group Name"
        dgEntry.Columns("group_name").Width = dgEntry.Width * 0.7
        dgEntry.Columns("pkey").Visible = False
        dgEntry.ReadOnly = True
        Dim btnEditColumn As New DataGridViewButtonColumn()
        ' Columns.Clear removed the button columns, so they are rebuilt on every load. Index 2
        ' puts Edit before the hidden pkey column. CellClick finds the buttons by Name, not by
        ' position.
        dgEntry.Columns.Insert(2, btnEditColumn)
        btnEditColumn.HeaderText = "Edit"
        btnEditColumn.Text = "Edit"
        btnEditColumn.Name = "btnEdit"
        btnEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnEditColumn.UseColumnTextForButtonValue = True

        Dim btnDelColumn As New DataGridViewButtonColumn()
        dgEntry.Columns.Insert(3, btnDelColumn)
        btnDelColumn.HeaderText = "Delete"
        btnDelColumn.Text = "Delete"
        btnDelColumn.Name = "btnDelRec"
        btnDelColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnDelColumn.UseColumnTextForButtonValue = True

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Isempty(ItemNametxt.Text) Then
            MsgBox("Group Name is Required", MsgBoxStyle.Exclamation)
            ItemNametxt.Focus()
            Exit Sub
        End If
        If Isempty(codetxt.Text) Then
            MsgBox("Group Code is Required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The name is cleaned before the duplicate checks, so the value checked is the value
        ' stored.
        ItemNametxt.Text = ItemNametxt.Text.Replace("'", "").Trim
        If ActionFlag = "NEW" Then
            ' A new group is rejected if any existing row has exactly this name.
            If CountRows("Select * from prod_group where group_name = ?", ItemNametxt.Text) > 0 Then
                LoadRecords()
                MsgBox("Item already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            drow = DsMaster.Tables(0).NewRow

            Dim lcode As Integer = 0
            If codetxt.Text.Equals("<AUTO>") Then 'if autonumber
                ' lcode starts at zero and is tested afterwards; zero is treated as failing to get
                ' a code.
                Dim lCode1 As String = SerialGetUpd("Serial", "GRP_CODE", True, 1, lcode, True)
                If lcode = 0 Then
                    MsgBox("Error getting next grp code no", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' A generated code is still checked against existing codes before the row takes
                ' it.
                If CountRows("Select * from prod_group where group_code = ?", lCode1) > 0 Then
                    LoadRecords()
                    MsgBox("Code already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                drow("group_code") = lCode1
            Else
                drow("group_code") = codetxt.Text
            End If
        Else
            ' In edit mode the code cannot be changed, so excluding this code skips the row being
            ' edited and catches only other groups with the same name.
            If CountRows("Select * from prod_group where group_name = ? and group_code<>?", ItemNametxt.Text, codetxt.Text) > 0 Then
                MsgBox("item already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' drow is a new row added below, or the edited row, which becomes Modified.
        drow("group_name") = ItemNametxt.Text

        If ActionFlag = "NEW" Then
            ' Only new rows are added; an edited row is already in its table.
            DsMaster.Tables(0).Rows.Add(drow)
        End If
        ' A search typed during the edit reloads the table, so the edited row's own table is saved.
        If drow.Table IsNot DsMaster.Tables(0) Then DsMaster.Tables.Clear() : DsMaster.Tables.Add(drow.Table)

        If (DsMaster.HasChanges()) Then
            Try

                cb.DataAdapter = DA
                ' Update sends an insert, update or delete for each changed row according to its
                ' state. After a failure the panel stays enabled with the pending change, so Save
                ' can be pressed again.
                DA.UpdateCommand = cb.GetUpdateCommand()
                DA.Update(DsMaster)
                LoadRecords(searchtxt.Text)
                InitialiseControls()
                ActionFlag = "NEW"
                btnSave.Text = "Save"
                Me.Cursor = Cursors.Default
                panelentry.Enabled = False 'remove entry panel
                btnSave.Enabled = False
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Each value is added in order as a positional parameter, and Nothing is sent as DBNull. Every
    ''' matching row is fetched and counted, so callers only test for more than zero.
    ''' </summary>
    Private Function CountRows(sql As String, ParamArray values() As Object) As Integer
        Using cmd As OleDbCommand = cnnAcc.CreateCommand()
            cmd.CommandText = sql
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", If(v, DBNull.Value))
            Next
            Using adapter As New OleDbDataAdapter(cmd), dt As New DataTable()
                adapter.Fill(dt)
                Return dt.Rows.Count
            End Using
        End Using
    End Function

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        InitialiseControls()
        panelentry.Enabled = False 'remove entry panel
        btnSave.Enabled = False
    End Sub
    Private Sub InitialiseControls()
        codetxt.ReadOnly = False
        ItemNametxt.Text = ""
        ' Dropping drow keeps a later Save from reusing a row from an earlier edit.
        drow = Nothing
        ActionFlag = "NEW"
        codetxt.Text = "<AUTO>"
        btnSave.Text = "Save"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub dgEntry_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellContentClick

    End Sub
    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Dim strsql As String
        Try
            ' Column index -1 is the row-header column, which has no button.
            If e.ColumnIndex = -1 Then Exit Sub

            If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                Dim lmstkey As String = ""
                lmstkey = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(lmstkey) Then Exit Sub
                ' Reloading first means the edited row comes from the current table, filtered by
                ' the current search, and it is matched by pkey.
                LoadRecords(searchtxt.Text)
                strsql = "pkey =" & lmstkey
                Dim rowEntry() As DataRow
                rowEntry = DsMaster.Tables(0).Select(strsql)
                If rowEntry.Length > 0 Then
                    codetxt.Text = rowEntry(0).Item("group_code")
                    ItemNametxt.Text = rowEntry(0).Item("group_name")
                    drow = rowEntry(0)
                    ActionFlag = "EDIT"
                    codetxt.ReadOnly = True
                    panelentry.Enabled = True 'enable entry panel
                    btnSave.Enabled = True
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                Dim lmstkey As String = ""
                lmstkey = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(lmstkey) Then Exit Sub
                ' Reloading without a filter lets the pkey match whatever search is showing;
                ' afterwards the grid shows the full list.
                LoadRecords()
                strsql = "pkey =" & lmstkey
                Dim rowEntry() As DataRow
                rowEntry = DsMaster.Tables(0).Select(strsql)
                If rowEntry.Length > 0 Then
                    ' The group's code is checked against products, and the delete stops if any
                    ' product uses it.
                    If CountRows("select * from products where group_code=?", rowEntry(0).Item("group_code")) <> 0 Then
                        MsgBox("Product exists, Request denied", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If MsgBox("Are you sure to Remove : " & rowEntry(0).Item("group_Name"), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then

                        ' Delete only marks the row; the following Update sends the delete
                        ' command.
                        rowEntry(0).Delete()

                        cb.DataAdapter = DA
                        DA.UpdateCommand = cb.GetUpdateCommand()
                        DA.Update(DsMaster)
                        InitialiseControls()
                        LoadRecords()
                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub deptNametxt_Click(sender As Object, e As EventArgs) Handles ItemNametxt.Click

    End Sub
    Private Sub searchtxt_Click(sender As Object, e As EventArgs) Handles searchtxt.Click
    End Sub
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Every keystroke runs the query again and rebuilds the grid.
        LoadRecords(searchtxt.Text)
    End Sub
    Private Sub codetxt_Click(sender As Object, e As EventArgs) Handles codetxt.Click
    End Sub


    Private Sub Label12_Click(sender As Object, e As EventArgs)
        ExporttoExcelDG("groups", dgEntry, 0)
    End Sub


    Private Sub Label3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ' Leaving edit mode drops the picked row; a new entry already in progress keeps its typed
        ' name.
        If ActionFlag = "EDIT" Then InitialiseControls()
        panelentry.Enabled = True
        codetxt.Text = "<AUTO>"
        btnSave.Enabled = True
        ItemNametxt.Focus()
    End Sub
End Class
