' Maintains customer accounts through a grid listing and an entry panel used to add or edit them.
' On load, the active groups with code 15 fill both the entry type combo and the list filter.
' Changing the filter or the search text reloads rows from the accounts table into a shared
' dataset through one adapter, and adds Edit and Delete button columns to the grid each time. Edit
' copies a row into the entry controls and sets the action flag to EDIT. Save validates the entry,
' writes the row through the command builder, reloads, and sets the flag back to NEW. Delete
' reloads first, refuses accounts that have transactions or numbers up to 1001, and then deletes
' through the same adapter.
Imports ADODB

Public Class frmBillAccs
    ''' <summary>
    ''' Holds only the table from the last LoadRecords. Save and Delete both find their rows in
    ''' Tables(0) and push changes through DA, so both depend on a load having run.
    ''' </summary>
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' This one command serves as the select for every reload; LoadRecords rewrites its text and
    ''' parameters each time. The command builder derives its insert, update and delete commands
    ''' from that select, which is why pkey is always selected.
    ''' </summary>
    Dim comm As OleDb.OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDb.OleDbDataAdapter(comm)
    ''' <summary>
    ''' The row that Save writes. In edit mode it is first set by the grid's Edit click and then
    ''' picked again from the current table at save time.
    ''' </summary>
    Dim drow As DataRow
    ''' <summary>
    ''' Either "NEW" or "EDIT". It decides whether Save adds a row with a fresh number or updates an
    ''' existing one, and whether picking a group presets the balance type.
    ''' </summary>
    Dim ActionFlag As String = "NEW"
    Dim cb As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(DA)
    ''' <summary>
    ''' dtgroup feeds the entry combo and the balance-type lookup. dtgroup2 is a separate copy for
    ''' the list filter, so sorting its view does not reorder the entry combo.
    ''' </summary>
    Dim dtgroup, dtgroup2 As DataTable
    Dim MasterTable As String = "accounts"

    ''' <summary>
    ''' Releases the command, the builder and the dataset the form created.
    ''' </summary>
    Private Sub frmAccounts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Panelentry.Enabled = False
        btnSave.Enabled = False
        LoadGroups()
    End Sub
    Sub LoadGroups()
        ' Only active group 15 is loaded, so both combos offer just that group's rows.
        dtgroup = GetDatatable("Select grp_code,grp_name,bal_type from acc_group where grp_code=15 and active", cnnAcc)
        cmbacctype.DisplayMember = "grp_name"
        cmbacctype.ValueMember = "grp_code"
        cmbacctype.DataSource = dtgroup
        dtgroup2 = dtgroup.Copy

        Dim Dr As DataRow = dtgroup2.NewRow
        Dr("grp_code") = -1
        Dr("grp_name") = "<All>"
        ' Sorting the copy's view lists the filter groups alphabetically without touching dtgroup.
        dtgroup2.DefaultView.Sort = "grp_name"

        cmblisttype.DisplayMember = "grp_name"
        cmblisttype.ValueMember = "grp_code"
        cmblisttype.DataSource = dtgroup2
        ' Setting the filter index raises its SelectedIndexChanged event, which loads the grid.
        ' Setting the entry combo next raises its own event, which presets the balance type.
        cmblisttype.SelectedIndex = 0
        cmbacctype.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds the select from the optional search text and the group filter, refills DsMaster and
    ''' rebuilds the grid columns. For example, with mstr "ab" and group 15 the query ends "and
    ''' (acc_name like ? or phone like ?) and grp_code=15 order by acc_name", with parameters "%ab%"
    ''' and "ab%". Names match anywhere, but phones match only by prefix.
    ''' </summary>
    Sub LoadRecords(Optional ByVal mstr As String = "")
        Dim strsql As String = "Select Acc_no,Acc_name,Phone,Address, Phone2,Reg_No,op_balance,op_bal_type,isVisible,grp_code,grp_name,acctype,Inactive,pkey from " & MasterTable & " where isVisible "
        If Not Isempty(mstr) Then strsql &= " and (acc_name like ? or phone like ?) "
        Try
            ' SelectedValue may not be usable while the combo is being bound. Any exception here
            ' just leaves the list unfiltered.
            If cmblisttype.SelectedIndex >= 0 Then
                strsql &= " and grp_code=" & cmblisttype.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try
        strsql &= " order by acc_name"

        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        dgEntry.Columns.Clear()

        comm.CommandText = strsql
        ' OleDb binds "?" markers by position, so the name parameter must be added before the
        ' phone parameter. The names given here are not used for matching.
        comm.Parameters.Clear()
        If Not Isempty(mstr) Then
            comm.Parameters.AddWithValue("@acc_name", "%" & mstr & "%")
            comm.Parameters.AddWithValue("@phone", mstr & "%")
        End If
        DA.SelectCommand = comm

        ' Removing the old table makes Fill create a fresh Tables(0) rather than merge rows into
        ' the previous one.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)

        dgEntry.DataSource = DsMaster.Tables(0)
        
        dgEntry.Columns("Acc_no").HeaderText = "Acc#"
        ' Widths are fractions of the grid width. For a 1000 px grid that gives Acc# 100, name
        ' 350, address 200, phone 150 and group 100; all other columns keep their default widths.
        dgEntry.Columns("Acc_no").Width = dgEntry.Width * 0.1
        dgEntry.Columns("Acc_name").HeaderText = "Account Name"
        dgEntry.Columns("Acc_name").Width = dgEntry.Width * 0.35
        dgEntry.Columns("Address").Width = dgEntry.Width * 0.2
        dgEntry.Columns("Phone").Width = dgEntry.Width * 0.15
        dgEntry.Columns("grp_code").Width = dgEntry.Width * 0.1
        dgEntry.Columns("op_balance").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("pkey").Visible = False
        dgEntry.Columns("isVisible").Visible = False
        dgEntry.ReadOnly = True
        Dim btnEdit As New DataGridViewButtonColumn()
        ' Index 3 places Edit right after Acc_no, Acc_name and Phone, with Delete next to it.
        ' CellClick finds these columns by Name, not by position.
        dgEntry.Columns.Insert(3, btnEdit)
        btnEdit.HeaderText = "Edit"
        btnEdit.Text = "Edit"
        btnEdit.Name = "btnEdit"
        btnEdit.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnEdit.UseColumnTextForButtonValue = True

        Dim btnDelete As New DataGridViewButtonColumn()
        dgEntry.Columns.Insert(4, btnDelete)
        btnDelete.HeaderText = "Delete"
        btnDelete.Text = "Delete"
        btnDelete.Name = "btnDelRec"
        btnDelete.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnDelete.UseColumnTextForButtonValue = True
    End Sub

    ''' <summary>
    ''' Checks the entry in order: a type must be chosen, a name given, and the balance must not be
    ''' negative. A non-numeric balance passes, because Val returns 0 for it. A phone is required
    ''' when the group code is 15 and the phone box is shown.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cmbacctype.SelectedIndex = -1 Then
            MsgBox("Account type selection is Required", MsgBoxStyle.Exclamation)
            cmbacctype.DroppedDown = True
            Exit Sub
        End If
        If Isempty(nametxt.Text) Then
            MsgBox("Name is Required", MsgBoxStyle.Exclamation)
            nametxt.Focus()
            Exit Sub
        ElseIf Val(opBaltxt.Text) < 0 Then
            MsgBox("Cannot accept negative value", MsgBoxStyle.Exclamation)
            opBaltxt.Focus()
            Exit Sub
        ElseIf CDbl(cmbacctype.SelectedValue.ToString) = 15 And Isempty(phonetxt.Text) And phonetxt.Visible Then
            MsgBox("Please input Mobile No", MsgBoxStyle.Exclamation)
            phonetxt.Focus()
            Exit Sub
        End If
        If ActionFlag = "NEW" Then
            ' A new account counts as a duplicate only when both name and phone match. Without
            ' wildcards, "like" compares much as equality does.
            If GetRecordCount("Select * from " & MasterTable & " where acc_name like '" & nametxt.Text.Replace("'", "''") & "' and phone like '" & phonetxt.Text.Replace("'", "''") & "' ") > 0 Then
                LoadRecords()
                MsgBox("Account already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            drow = DsMaster.Tables(0).NewRow
            Dim lastNo As Integer = 0
            ' Takes the next account number from the serial store. A result of 0 means it could
            ' not be obtained, and the number is then checked again against existing rows.
            Dim aNo As String = SerialGetUpd("Serial", "ACC_No", True, 1, lastNo, True)
            If Val(aNo) = 0 Then
                MsgBox("Error getting next acc no", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If GetRecordCount("Select * from " & MasterTable & " where acc_no =" & aNo) > 0 Then
                LoadRecords()
                MsgBox("Accounts no already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            drow("Acc_No") = Val(aNo)
            HelpSelectStr2 = aNo
        Else
            ' When editing, only the name is checked against other accounts, by excluding this
            ' account's own number. The phone is not compared.
            If GetRecordCount("Select * from " & MasterTable & " where acc_name like '" & nametxt.Text.Replace("'", "''") & "' and acc_No <> " & drow("acc_No")) > 0 Then
                MsgBox("Account already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Setting the filter index can reload DsMaster and replace its rows. The row is
            ' therefore picked again by the Acc_No kept in nametxt.Tag, so the update targets the
            ' table actually being saved.
            cmblisttype.SelectedIndex = 0
            Dim Drarr As DataRow() = DsMaster.Tables(0).Select("Acc_No=" & nametxt.Tag)
            If Drarr.Length = 0 Then
                MsgBox("Failed to get record for editing", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            drow = Drarr(0)
        End If


        Cursor = Cursors.WaitCursor
        drow("acc_name") = nametxt.Text
        drow("grp_code") = Val(cmbacctype.SelectedValue.ToString)
        drow("grp_name") = cmbacctype.Text
        drow("op_balance") = Val(opBaltxt.Text)
        drow("op_bal_type") = cmbbaltype.Text
        drow("Address") = addresstxt.Text
        drow("phone") = phonetxt.Text
        drow("phone2") = phone2txt.Text
        drow("reg_no") = StrDBNotEmpty(RegNotxt.Text)
        drow("isVisible") = True
        ' When the checkbox is hidden, the account is saved as active whatever the box holds.
        drow("Inactive") = IIf(Not chkInactive.Visible, False, chkInactive.Checked)
        ' acctype stores the combo's index, not the group code that grp_code holds.
        drow("acctype") = cmbacctype.SelectedIndex

        If ActionFlag = "NEW" Then
            DsMaster.Tables(0).Rows.Add(drow)
        End If

        If DsMaster.HasChanges Then

            Try
                ' On success the form reloads, clears the entry, returns to NEW and locks the
                ' panel. newAccAdded is set for edits as well as additions.
                cb.DataAdapter = DA
                DA.UpdateCommand = cb.GetUpdateCommand()
                DA.Update(DsMaster)

                LoadRecords()
                InitialiseControls()
                ActionFlag = "NEW"
                btnSave.Text = "Save"
                Cursor = Cursors.Default
                newAccAdded = True
                Panelentry.Enabled = False
                btnSave.Enabled = False
            Catch ex As Exception
                Cursor = Cursors.Default
                ' A newly added row is removed so the next save does not send it again. An edited
                ' row keeps its changes in the dataset until the next reload.
                If drow.RowState = DataRowState.Added Then DsMaster.Tables(0).Rows.Remove(drow)
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try

        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears only the text inputs and the inactive box; the combos keep their selections.
    ''' </summary>
    Private Sub InitialiseControls()
        nametxt.Text = ""
        addresstxt.Text = ""
        phonetxt.Text = ""
        phone2txt.Text = ""
        opBaltxt.Text = ""
        RegNotxt.Text = ""
        chkInactive.Checked = False
    End Sub


    ''' <summary>
    ''' Drops the entry without saving and locks the panel.
    ''' </summary>
    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = "NEW"
        btnSave.Text = "Save"
        Panelentry.Enabled = False
        btnSave.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub dgEntry_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellContentClick

    End Sub

    Private Sub dgEntry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Dim Drarr() As DataRow
        ' Clicks on headers or row headers carry negative indexes and are ignored.
        If e.ColumnIndex = -1 OrElse e.RowIndex < 0 Then Exit Sub
        Try
            Dim accKey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
            If Isempty(accKey) Then Exit Sub
            If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                ' Finds the clicked row in the dataset by pkey. A row that is no longer loaded
                ' does nothing.
                Drarr = DsMaster.Tables(0).Select("pkey =" & accKey)
                If Drarr.Length > 0 Then
                    drow = Drarr(0)
                    nametxt.Text = drow("acc_name")
                    ' The Tag keeps the account number so that Save can find the same row again
                    ' after a reload.
                    nametxt.Tag = drow("acc_no")
                    ' ActionFlag may still be NEW here, so the combo's handler can preset the
                    ' balance type. Setting cmbbaltype afterwards replaces that preset with the
                    ' stored type.
                    cmbacctype.SelectedValue = drow("grp_code")
                    opBaltxt.Text = drow("op_balance")
                    cmbbaltype.Text = drow("op_bal_type")
                    addresstxt.Text = StrDBNotEmpty(drow("Address"))
                    phonetxt.Text = StrDBNotEmpty(drow("phone"))
                    phone2txt.Text = StrDBNotEmpty(drow("phone2"))
                    RegNotxt.Text = StrDBNotEmpty(drow("reg_No"))
                    chkInactive.Checked = Not IsDBNull(drow("Inactive")) AndAlso CBool(drow("Inactive"))

                    ActionFlag = "EDIT"

                    Panelentry.Enabled = True
                    btnSave.Enabled = True

                    EnableAddiFields()
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                ' Reloading first makes the lookup and the checks run against current database
                ' rows.
                LoadRecords()
                Drarr = DsMaster.Tables(0).Select("pkey =" & accKey)
                If Drarr.Length > 0 Then
                    If ExistACTrans(Drarr(0)("acc_no")) Then
                        MsgBox("Transaction exists, Request denied", MsgBoxStyle.Exclamation)
                        Exit Sub
                    ElseIf Drarr(0)("acc_no") <= 1001 Then
                        MsgBox("Built in Account, Request denied", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    ' DefaultButton2 makes No the default answer.
                    If MsgBox("Are you sure to Remove : " & Drarr(0)("acc_Name"), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' Delete only marks the row. Update then sends the delete command
                        ' generated by the builder.
                        Drarr(0).Delete()
                        cb.DataAdapter = DA
                        DA.UpdateCommand = cb.GetUpdateCommand()
                        DA.Update(DsMaster)
                        LoadRecords()
                        cmbacctype.SelectedIndex = -1
                        nametxt.Text = ""
                        ActionFlag = "NEW"
                    End If
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True when the account appears as either the debit or the credit side of any row in
    ''' acc_trans.
    ''' </summary>
    Private Function ExistACTrans(ByVal maccNo As Integer) As Boolean
        Return GetRecordCount("select * from acc_trans where drAcc_no=" & maccNo & " or crAcc_no=" & maccNo) > 0
    End Function


    Private Sub cmbacctype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbacctype.SelectedIndexChanged
        ' Only for a new account does the group's bal_type choose the balance type: DR selects
        ' index 0, and anything else selects index 1.
        If ActionFlag.Equals("NEW") And cmbacctype.SelectedIndex >= 0 Then
            Dim Drarr As DataRow() = dtgroup.Select("grp_code=" & cmbacctype.SelectedValue)
            If Drarr.Length > 0 Then
                If Drarr(0)("bal_type").ToString.ToUpper.Equals("DR") Then
                    cmbbaltype.SelectedIndex = 0
                Else
                    cmbbaltype.SelectedIndex = 1
                End If
            End If
        End If
        EnableAddiFields()
    End Sub

    ''' <summary>
    ''' Every dependent control copies lbladd.Enabled, which is set just above, so all of them end
    ''' up enabled and the inactive box is shown.
    ''' </summary>
    Private Sub EnableAddiFields()
        lbladd.Enabled = True
        addresstxt.Enabled = lbladd.Enabled
        lblphone.Enabled = lbladd.Enabled
        phonetxt.Enabled = lbladd.Enabled
        RegNotxt.Enabled = lbladd.Enabled
        chkInactive.Visible = lbladd.Enabled
        If Not lbladd.Enabled Then chkInactive.Checked = False
    End Sub

    Private Sub searchtxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.Click

    End Sub

    Private Sub searchtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged
        ' Each keystroke runs a new database query and rebuilds the grid.
        LoadRecords(searchtxt.Text)
    End Sub

    Private Sub nametxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nametxt.Click

    End Sub

    Private Sub nametxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nametxt.TextChanged

    End Sub
    Private Sub addresstxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addresstxt.Click

    End Sub

    Private Sub addresstxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addresstxt.TextChanged

    End Sub

    Private Sub phonetxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles phonetxt.Click

    End Sub

    Private Sub phonetxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles phonetxt.TextChanged

    End Sub

    Private Sub opBaltxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opBaltxt.Click

    End Sub

    Private Sub opBaltxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opBaltxt.TextChanged

    End Sub

    Private Sub cmblisttype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmblisttype.SelectedIndexChanged
        ' The filter change keeps whatever search text is current.
        LoadRecords(searchtxt.Text)
    End Sub

    ''' <summary>
    ''' Shows account 1001's opening balance as a signed figure, where CR appears as negative. For
    ''' example, a stored 500 CR shows as -500. Entering -200 saves 200 CR, and entering 300 saves
    ''' 300 DR. An empty answer saves nothing.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Dim msg As String
        Dim dbtype As String = "DR"
        Dim op As Decimal = 0

        If AccCheck(1001, "E", False) Then
            op = AccValues.OpBalance
            If AccValues.Op_Bal_Type.ToUpper.Equals("CR") Then op = CDec(op * -1)
            msg = InputBox("Opening Balance(balance at start of computerisation) : ", "Cash Account", op.ToString)
            If Not Isempty(msg) Then
                op = CDec(Val(msg))
                If op < 0 Then
                    dbtype = "CR"
                    op = Math.Abs(op)
                End If
                RunSQLcmd("Update accounts set op_balance=" & op.ToString & ",op_bal_type='" & dbtype & "' where acc_no=1001")
            End If

        End If
    End Sub

    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        ' Fields filled in by the bill are kept for the new account; those of an edited one are not.
        If ActionFlag = "EDIT" Then InitialiseControls()
        ActionFlag = "NEW"
        btnSave.Text = "Save"
        ' Opens the panel for a new account with all additional fields enabled.
        Panelentry.Enabled = True
        btnSave.Enabled = True
        EnableAddiFields()

    End Sub


    Private Sub btnAddGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGrp.Click
        ' Groups added there show up here only after LoadGroups runs again.
        frmAccGroups.Show()
    End Sub

    Private Sub phonetxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles phonetxt.Validating
        ' Only warns about a matching phone in new mode. e.Cancel is left unset, so focus can
        ' still leave the box.
        If ActionFlag = "NEW" And Not Isempty(phonetxt.Text) Then
            If GetRecordCount("select * from accounts where phone like '" & phonetxt.Text.Trim.Replace("'", "''") & "'") > 0 Then
                MsgBox("Mobile# Already exists", MsgBoxStyle.Exclamation)

            End If
        End If
    End Sub

    Private Sub phone2txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles phone2txt.Validating
        If ActionFlag = "NEW" And Not Isempty(phone2txt.Text) Then
            ' Checks the second number against the main phone column of existing accounts, and
            ' only warns.
            If GetRecordCount("select * from accounts where phone like '" & phone2txt.Text.Trim.Replace("'", "''") & "'") > 0 Then
                MsgBox("Phone# Already exists", MsgBoxStyle.Exclamation)

            End If
        End If
    End Sub
End Class
