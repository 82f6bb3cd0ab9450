''' <summary>
''' Account groups (acc_group): the group an account sits under, its usual balance side and the
''' schedule that places it in the reports. A new group takes the next free grp_code.
''' </summary>
Public Class frmAccGroups
    ''' <summary>
    ''' Holds "NEW" after InitialiseControls and "EDIT" once a grid Edit button is clicked;
    ''' btnSave_Click uses it to choose between the insert and the update, and between a fresh code
    ''' and the one in codetxt.
    ''' </summary>
    Private ActionFlag As String = ""
    ''' <summary>
    ''' The whole acc_group table as last read; the search box filters it through its DefaultView
    ''' instead of sending a new WHERE clause.
    ''' </summary>
    Private dtGroups As DataTable

    Private Sub frmAccGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' The schedule list holds only schedules that existing groups already use, so a schedule
        ' that no group has yet cannot be picked here.
        cmbSchedule.DataSource = GetDatatable("select distinct schedule from acc_group where schedule is not null order by schedule", cnnAcc)
        cmbSchedule.DisplayMember = "schedule"
        cmbSchedule.ValueMember = "schedule"
        ' The entry fields stay locked until New or a grid Edit button opens them.
        panelentry.Enabled = False
        btnSave.Enabled = False
        InitialiseControls()
        LoadRecords()
    End Sub

    ''' <summary>
    ''' Columns are cleared first because the Edit and Delete button columns are appended on every
    ''' call; without the clear, each reload would add another pair. A non-empty mstr keeps only the
    ''' groups whose grp_name contains it, so "cash" keeps any name with "cash" in it.
    ''' </summary>
    Sub LoadRecords(Optional mstr As String = "")
        dgEntry.Columns.Clear()
        dtGroups = GetDatatable("select grp_code,grp_name,bal_type,schedule,active from acc_group order by grp_code", cnnAcc)
        ' The filter runs on rows already fetched, and the typed text goes through
        ' EscapeFilterText before it is placed inside the quoted LIKE pattern.
        If Not Isempty(mstr) Then dtGroups.DefaultView.RowFilter = "grp_name like '%" & EscapeFilterText(mstr) & "%'"
        dgEntry.DataSource = dtGroups
        dgEntry.ReadOnly = True
        dgEntry.Columns("grp_code").HeaderText = "Code"
        dgEntry.Columns("grp_name").HeaderText = "Group Name"
        ' The name column gets 40% of the grid width, so a grid 800 pixels wide gives it 320.
        dgEntry.Columns("grp_name").Width = dgEntry.Width * 0.4
        dgEntry.Columns("bal_type").HeaderText = "Dr/Cr"
        dgEntry.Columns("schedule").HeaderText = "Schedule"
        ' The button columns are added after the data binding, so they sit to the right of the
        ' data columns; dgEntry_CellClick finds them by the names btnEdit and btnDelRec.
        Dim btnEditColumn As New DataGridViewButtonColumn()
        dgEntry.Columns.Add(btnEditColumn)
        btnEditColumn.HeaderText = "Edit"
        btnEditColumn.Text = "Edit"
        btnEditColumn.Name = "btnEdit"
        btnEditColumn.UseColumnTextForButtonValue = True

        Dim btnDelColumn As New DataGridViewButtonColumn()
        dgEntry.Columns.Add(btnDelColumn)
        btnDelColumn.HeaderText = "Delete"
        btnDelColumn.Text = "Delete"
        btnDelColumn.Name = "btnDelRec"
        btnDelColumn.UseColumnTextForButtonValue = True
    End Sub

    ''' <summary>
    ''' Puts the form back into the NEW state; the code shows &lt;AUTO&gt; because a new group gets
    ''' its code only when it is saved.
    ''' </summary>
    Private Sub InitialiseControls()
        ActionFlag = "NEW"
        codetxt.Text = "<AUTO>"
        ItemNametxt.Text = ""
        cmbBalType.SelectedIndex = 0
        cmbSchedule.SelectedIndex = -1
        chkActive.Checked = True
    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        InitialiseControls()
        panelentry.Enabled = True
        btnSave.Enabled = True
        ItemNametxt.Focus()
    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        InitialiseControls()
        panelentry.Enabled = False
        btnSave.Enabled = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Apostrophes are stripped before any check, so "Owner's" is stored and compared for
        ' duplicates as "Owners".
        ItemNametxt.Text = ItemNametxt.Text.Replace("'", "").Trim
        If Isempty(ItemNametxt.Text) Then
            MsgBox("Group Name is Required", MsgBoxStyle.Exclamation)
            ItemNametxt.Focus()
            Exit Sub
        End If
        If cmbSchedule.SelectedIndex < 0 Then
            MsgBox("Schedule is Required", MsgBoxStyle.Exclamation)
            cmbSchedule.DroppedDown = True
            Exit Sub
        End If
        Dim code As Integer
        If ActionFlag = "NEW" Then
            ' A new group takes the highest existing code plus one, so if the highest is 27 the
            ' new group gets 28.
            code = GetNavigNo("select max(grp_code) as grp_code from acc_group") + 1
        Else
            ' An edit keeps the code that the grid's Edit button put into codetxt.
            code = Val(codetxt.Text)
        End If
        ' Rows with the group's own code are left out of the count, so an edited group can keep
        ' its name, while a name that another group holds is refused.
        If GetDatatable("select count(*) from acc_group where grp_name=? and grp_code<>?", cnnAcc, ItemNametxt.Text, code).Rows(0)(0) > 0 Then
            MsgBox("Group already Exists", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim sql As String
        If ActionFlag = "NEW" Then
            ' Both statements take their parameters in the same order, with the code last, so one
            ' RunSQLcmd call serves either one.
            sql = "insert into acc_group (grp_name,bal_type,schedule,active,grp_code) values (?,?,?,?,?)"
        Else
            sql = "update acc_group set grp_name=?,bal_type=?,schedule=?,active=? where grp_code=?"
        End If
        ' If the write fails, the method stops here and the fields stay filled for another try.
        If Not RunSQLcmd(sql, ItemNametxt.Text, cmbBalType.Text, cmbSchedule.SelectedValue.ToString, chkActive.Checked, code) Then Exit Sub
        ' Accounts keep their own copy of the group name.
        If ActionFlag = "EDIT" Then RunSQLcmd("update accounts set grp_name=? where grp_code=?", ItemNametxt.Text, code)
        ' The reload reapplies the current search text, so the list keeps its filter after a save.
        LoadRecords(searchtxt.Text)
        InitialiseControls()
        panelentry.Enabled = False
        btnSave.Enabled = False
    End Sub

    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        ' Clicks on the header row or the row-header column come with index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = dgEntry.Rows(e.RowIndex)
        ' The code is read before the column is checked because both the Edit and the Delete
        ' branch need it.
        Dim code As Integer = row.Cells("grp_code").Value
        If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
            ActionFlag = "EDIT"
            codetxt.Text = code
            ItemNametxt.Text = row.Cells("grp_name").Value.ToString
            cmbBalType.Text = row.Cells("bal_type").Value.ToString
            cmbSchedule.SelectedValue = row.Cells("schedule").Value.ToString
            ' A null in active counts as inactive.
            chkActive.Checked = Not IsDBNull(row.Cells("active").Value) AndAlso CBool(row.Cells("active").Value)
            panelentry.Enabled = True
            btnSave.Enabled = True
        ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
            ' A group cannot be removed while any account still refers to its grp_code.
            If GetDatatable("select count(*) from accounts where grp_code=?", cnnAcc, code).Rows(0)(0) > 0 Then
                MsgBox("Accounts exist under this group, Request denied", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
            If MsgBox("Are you sure to Remove : " & row.Cells("grp_name").Value.ToString, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                RunSQLcmd("delete from acc_group where grp_code=?", code)
                InitialiseControls()
                LoadRecords(searchtxt.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke reads the table again from the database and then applies the name filter.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        LoadRecords(searchtxt.Text)
    End Sub
End Class
