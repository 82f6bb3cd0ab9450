' Maintains the items table through a grid with Edit and Delete button columns and an entry panel
' for adding or changing an item. A single command, adapter and command builder handle every
' database call. LoadRecords refills one DataSet table from a search-filtered query, and Save or
' Delete write changes back through the adapter and then reload. ActionFlag and drow carry state
' from a grid click or the New button to Save. When the form loses focus, the billing form's item
' list is refreshed if that form is visible.
Imports System.Data.OleDb

Public Class frmServItems
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' The command is created once and reused for every query, so LoadRecords clears its parameters
    ''' before each reload.
    ''' </summary>
    Dim comm As OleDbCommand = cnnAcc.CreateCommand()
    Dim DA As New OleDbDataAdapter(comm)
    Dim drow As DataRow
    ''' <summary>
    ''' Holds "" when idle, "NEW" after btnNew and "EDIT" after a grid Edit click; btnSave and
    ''' dgEntry_CellClick branch on it.
    ''' </summary>
    Dim ActionFlag As String = ""
    Private dtAccCharge As DataTable
    Private dtAccCost As DataTable
    ''' <summary>
    ''' The command builder generates insert, update and delete commands from the adapter's select
    ''' text, which needs the Item_id key column to do so.
    ''' </summary>
    Dim cb As New OleDbCommandBuilder(DA)

    Private Sub LoadAccounts()
        ' Each account list is filtered to one fixed account number, so each combo holds only
        ' matching Accounts rows.
        dtAccCharge = GetDatatable("Select Acc_no,Acc_Name from Accounts where acc_no=12  order by acc_name", cnnAcc)
        cmbAccCharge.ValueMember = "Acc_No"
        cmbAccCharge.DisplayMember = "Acc_Name"
        cmbAccCharge.DataSource = dtAccCharge
        ' Index -1 leaves the combo with no selection, so Save's account check fails until a
        ' choice is made.
        cmbAccCharge.SelectedIndex = -1

        dtAccCost = GetDatatable("Select Acc_no,Acc_Name from Accounts where acc_no = 31  order by acc_name", cnnAcc)
        cmbAccCost.ValueMember = "Acc_No"
        cmbAccCost.DisplayMember = "Acc_Name"
        cmbAccCost.DataSource = dtAccCost
        cmbAccCost.SelectedIndex = -1
    End Sub
    Private Sub frmitems_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Deactivate fires whenever focus leaves this form, so the billing form sees items saved
        ' here.
        If frmBilling.Visible Then frmBilling.Loaditems()
    End Sub

    Private Sub frmItems_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Me.MdiParent = frmBillMDI
        LoadAccounts()
        LoadRecords()
    End Sub

    Sub LoadRecords()
        Dim StrSql As String = "Select Item_id,Item_Name,Charge,Cost,Charge_AccNo,Cost_AccNo from items "
        comm.Parameters.Clear()
        ' The search text goes into a positional ? parameter wrapped in % wildcards, so "oil"
        ' matches "Engine oil change".
        If Not Isempty(searchtxt.Text) Then
            StrSql += " where item_name like ? "
            comm.Parameters.AddWithValue("item_name", "%" & searchtxt.Text & "%")
        End If
        StrSql += " order by item_name"
        ' Clearing the columns stops the button columns from piling up on each reload; the data
        ' columns regenerate from the new table.
        dgEntry.Columns.Clear()
        comm.CommandText = StrSql
        DA.SelectCommand = comm
        ' Fill then builds a fresh Tables(0), so an earlier drow can belong to a discarded table;
        ' btnSave re-finds it.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)

        dgEntry.DataSource = DsMaster.Tables(0)
        dgEntry.Columns("item_name").Width = 250

        dgEntry.Columns("charge").DefaultCellStyle.Format = "##,##0"
        dgEntry.Columns("cost").DefaultCellStyle.Format = "##,##0"

        dgEntry.Columns("charge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgEntry.ReadOnly = True
        dgEntry.Columns("Charge_AccNo").Visible = False
        dgEntry.Columns("Cost_AccNo").Visible = False

        Dim btnEdit As New DataGridViewButtonColumn()
        ' Positions 4 and 5 follow Item_id, Item_Name, Charge and Cost, placing the buttons before
        ' the hidden account columns.
        dgEntry.Columns.Insert(4, btnEdit)
        btnEdit.HeaderText = "Edit"
        btnEdit.Text = "Edit"
        btnEdit.Name = "btnEdit"
        btnEdit.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnEdit.UseColumnTextForButtonValue = True

        Dim btnDelete As New DataGridViewButtonColumn()
        dgEntry.Columns.Insert(5, btnDelete)
        btnDelete.HeaderText = "Delete"
        btnDelete.Text = "Delete"
        btnDelete.Name = "btnDelRec"
        btnDelete.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnDelete.UseColumnTextForButtonValue = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Isemptyol(desctxt.Text) Then
            MsgBox("Description is Required", vbExclamation)
            desctxt.Focus() : Exit Sub
        End If
        If cmbAccCharge.SelectedIndex < 0 Then
            MsgBox("Select a Ledger Account", vbExclamation)
            cmbAccCharge.DroppedDown = True : Exit Sub
        End If
        ' A cost account is needed only for a positive cost; otherwise cost_AccNo is stored as 0
        ' below.
        If Val(costtxt.Text) > 0 And cmbAccCost.SelectedIndex < 0 Then
            MsgBox("Select a Ledger Account", vbExclamation)
            cmbAccCost.DroppedDown = True : Exit Sub
        End If

        If ActionFlag = "NEW" Then
            ' The check only sees rows loaded under the current search text. Doubling quotes keeps
            ' the name a valid filter literal, and with no wildcard the LIKE matches the whole
            ' name.
            If DsMaster.Tables(0).Select("item_name like '" & desctxt.Text.Replace("'", "''") & "'").Length > 0 Then
                MsgBox("Item already Added", vbExclamation) : Exit Sub
            Else
                drow = DsMaster.Tables(0).NewRow
            End If
        Else
            ' If a reload replaced the table, the row is re-found by item_id, or imported if the
            ' search filter hid it. This lets Update write it through the live table.
            If drow.Table IsNot DsMaster.Tables(0) Then
                Dim curRows() As DataRow = DsMaster.Tables(0).Select("item_id =" & drow("item_id"))
                If curRows.Length > 0 Then
                    drow = curRows(0)
                Else
                    DsMaster.Tables(0).ImportRow(drow)
                    drow = DsMaster.Tables(0).Rows(DsMaster.Tables(0).Rows.Count - 1)
                End If
            End If
            ' When editing, the item's own row is excluded, so keeping its name is not a clash.
            If DsMaster.Tables(0).Select("item_name like '" & desctxt.Text.Replace("'", "''") & "' and item_id<>" & drow("item_id")).Length > 0 Then
                MsgBox("item already Added", vbExclamation) : Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        drow("item_name") = desctxt.Text
        drow("charge") = Val(chargetxt.Text)
        drow("cost") = Val(costtxt.Text)
        drow("charge_AccNo") = cmbAccCharge.SelectedValue
        If cmbAccCost.SelectedIndex >= 0 Then
            drow("cost_AccNo") = cmbAccCost.SelectedValue
        Else : drow("cost_AccNo") = 0
        End If
        If ActionFlag = "NEW" Then
            ' Only a new row needs attaching here; an edited row already belongs to the table.
            DsMaster.Tables(0).Rows.Add(drow)
        End If

        ' If nothing changed, nothing is written and the panel stays open.
        If DsMaster.HasChanges Then
            Try
                cb.DataAdapter = DA
                DA.UpdateCommand = cb.GetUpdateCommand
                ' Update sends every pending insert, update or delete in the DataSet through the
                ' builder's commands.
                DA.Update(DsMaster)
                ' The reload also leaves drow pointing at the old table, which the edit branch
                ' above handles.
                LoadRecords()
                panelentry.Enabled = False
                ActionFlag = ""
                btnSave.Enabled = False
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        desctxt.Text = "" : drow = Nothing
        costtxt.Text = ""
        chargetxt.Text = ""
        ActionFlag = ""
        cmbAccCharge.SelectedIndex = -1
        cmbAccCost.SelectedIndex = -1
        btnSave.Enabled = False
        panelentry.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub dgEntry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
        ' Column -1 is the row header and row -1 the column header; those clicks are ignored.
        If e.ColumnIndex <> -1 AndAlso e.RowIndex <> -1 Then
            Try
                ' The id is read from the current row; an empty id ends the click.
                Dim currid As String = dgEntry.CurrentRow.Cells("item_id").Value.ToString
                If Isemptyol(currid) Then Exit Sub
                If dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                    ' Reloading first drops any unsaved table changes, so the delete below is the
                    ' only pending change sent.
                    LoadRecords()
                    Dim rowsArray() As DataRow = DsMaster.Tables(0).Select("item_id =" & currid)
                    If rowsArray.Length > 0 Then
                        If MsgBox("Are you sure to Remove : " & rowsArray(0).Item("item_Name"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                            ' Delete only marks the row; Update then issues the builder's delete
                            ' command for it.
                            rowsArray(0).Delete()
                            cb.DataAdapter = DA
                            DA.UpdateCommand = cb.GetUpdateCommand
                            DA.Update(DsMaster)
                            LoadRecords()
                            chargetxt.Text = ""
                            costtxt.Text = ""
                            desctxt.Text = ""
                            ActionFlag = ""
                            cmbAccCharge.SelectedIndex = -1
                            cmbAccCost.SelectedIndex = -1
                            panelentry.Enabled = False
                        End If
                    End If
                ElseIf ActionFlag = "" Then
                    ' Any other click while idle copies the row into the entry fields for viewing.
                    ' Clicks during NEW or EDIT are ignored.
                    Dim rowsArray() As DataRow = DsMaster.Tables(0).Select("item_id =" & currid)
                    If rowsArray.Length > 0 Then
                        desctxt.Text = CStr(rowsArray(0).Item("item_name"))
                        costtxt.Text = CStr(rowsArray(0).Item("cost"))
                        chargetxt.Text = CStr(rowsArray(0).Item("charge"))
                        cmbAccCharge.SelectedValue = rowsArray(0).Item("Charge_AccNo")
                        ' A Cost_AccNo of 0 means no cost account, so the cost combo is cleared.
                        If rowsArray(0).Item("Cost_AccNo") > 0 Then
                            cmbAccCost.SelectedValue = rowsArray(0).Item("Cost_AccNo")
                        Else : cmbAccCost.SelectedIndex = -1
                        End If
                        ' Only the Edit column unlocks the panel and stores drow for Save.
                        If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                            drow = rowsArray(0)
                            ActionFlag = "EDIT"
                            panelentry.Enabled = True
                            btnSave.Enabled = True
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        cmbAccCharge.SelectedIndex = -1
        cmbAccCost.SelectedIndex = -1
        ' New preselects the first account in each list, so Save's account checks pass unless a
        ' list is empty.
        If cmbAccCharge.Items.Count > 0 Then cmbAccCharge.SelectedIndex = 0
        If cmbAccCost.Items.Count > 0 Then cmbAccCost.SelectedIndex = 0
        desctxt.Text = ""
        chargetxt.Text = "" : costtxt.Text = ""
        btnSave.Enabled = True
        ActionFlag = "NEW"
        panelentry.Enabled = True

    End Sub

    Private Sub searchtxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged
        ' Each keystroke re-queries the database and rebuilds the grid.
        LoadRecords()
    End Sub
End Class
