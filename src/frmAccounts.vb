' Maintains the accounts table through a grid that lists rows filtered by name text and group,
' plus an entry panel for adding, editing and deleting one account. Rows come from the shared
' OleDb connection through one command and adapter into DsMaster, whose first table backs the
' grid; saves and deletes go back through the same adapter, with the command builder generating
' the write statements. ActionFlag ("NEW" or "EDIT") and drow carry state between the grid's Edit
' button and Save, so an edit only begins from a grid click. Groups load once at form load into
' two combo sources, one with an extra "<All>" row used only for filtering the list.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports System.ComponentModel
Public Class frmAccounts
	Dim DsMaster As New DataSet
	''' <summary>
	''' Created from the shared cnnAcc connection when the form is constructed; LoadRecords reuses
	''' it for every select.
	''' </summary>
	Dim comm As OleDbCommand = cnnAcc.CreateCommand
	Dim DA As New OleDbDataAdapter(comm)
	Dim drow As DataRow
	''' <summary>
	''' "NEW" or "EDIT"; decides whether Save inserts or updates, and whether choosing a group
	''' resets the balance type.
	''' </summary>
	Dim ActionFlag As String = "NEW"
	''' <summary>
	''' Builds the insert, update and delete statements from DA's select, which returns the pkey
	''' column for row identity.
	''' </summary>
	Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)
	''' <summary>
	''' dtgroup feeds the entry combo; dtgroup2 is its copy with an added "&lt;All&gt;" row for the
	''' list filter.
	''' </summary>
	Dim dtgroup, dtgroup2 As DataTable

	Dim MasterTable As String = "accounts"
	Private Sub frmAccounts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		comm.Dispose()
		cb.Dispose()
		DsMaster.Dispose()
		Me.Dispose()
	End Sub

	Private Sub frmAccounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.MdiParent = frmHome
		ThemeSet(Me, G_BackColor, G_FontColor)
		Panelentry.Enabled = False
		btnSave.Enabled = False
		LoadGroups()
	End Sub
	Sub LoadGroups()
		dtgroup = GetDatatable("Select grp_code,grp_name,bal_type from acc_group where active", cnnAcc)
		cmbacctype.DisplayMember = "grp_name"
		cmbacctype.ValueMember = "grp_code"
		cmbacctype.DataSource = dtgroup
		' A copy keeps the "<All>" row out of the entry combo, which must only offer real groups.
		dtgroup2 = dtgroup.Copy
		Dim dr As DataRow
		dr = dtgroup2.NewRow
		dr("grp_code") = -1
		dr("grp_name") = "<All>"
		dtgroup2.Rows.Add(dr)
		' LoadRecords treats index 0 as "no filter", so it expects this sort to place "<All>"
		' first.
		dtgroup2.DefaultView.Sort = "grp_name"
		cmblisttype.DisplayMember = "grp_name"
		cmblisttype.ValueMember = "grp_code"
		cmblisttype.DataSource = dtgroup2
		' Starts with no group chosen, which Save rejects until the user picks one.
		cmbacctype.SelectedIndex = -1
	End Sub
	Sub LoadRecords(Optional mstr As String = "")
		Dim sqlstr As String = "Select Acc_no,Acc_name,grp_name,Address,Phone ,Phone2,Reg_No,op_balance,op_bal_type,isVisible,grp_code,acctype,Inactive,pkey from " & MasterTable & " where isVisible "
		' Quotes are doubled before the text goes into the SQL; e.g. searching O'Brien gives like
		' '%O''Brien%'.
		If Not Isempty(mstr) Then sqlstr = sqlstr & " and acc_name like '%" & Replace(mstr, "'", "''") & "%' "
		Try
			' Errors while reading the selection, such as a null SelectedValue during binding, are
			' swallowed so the unfiltered list still loads.
			If cmblisttype.SelectedIndex > 0 Then sqlstr = sqlstr & " and grp_code=" & cmblisttype.SelectedValue.ToString
		Catch ex As Exception
		End Try

		sqlstr = sqlstr & " order by acc_name"
		' Clearing first stops the Edit and Delete button columns piling up on each reload.
		dgEntry.Columns.Clear()
		comm.CommandText = sqlstr
		DA.SelectCommand = comm
		' Without clearing, Fill would merge into the old table instead of replacing Tables(0).
		DsMaster.Tables.Clear()
		DA.Fill(DsMaster)
		dgEntry.DataSource = DsMaster.Tables(0)
		dgEntry.Columns("Acc_no").HeaderText = "Acc#"
		' Widths are fractions of the grid; an 800 px grid gives Acc# 80 px and Account Name 280
		' px.
		dgEntry.Columns("Acc_no").Width = dgEntry.Width * 0.1
		dgEntry.Columns("Acc_name").HeaderText = "Account Name"
		dgEntry.Columns("Acc_name").Width = dgEntry.Width * 0.35
		dgEntry.Columns("Address").Width = dgEntry.Width * 0.2
		dgEntry.Columns("Phone").Width = dgEntry.Width * 0.15
		dgEntry.Columns("grp_code").Width = dgEntry.Width * 0.1
		dgEntry.Columns("grp_name").Width = dgEntry.Width * 0.2
		dgEntry.Columns("grp_name").HeaderText = "Account Type"
		dgEntry.Columns("op_balance").DefaultCellStyle.Format = Amountformat

		dgEntry.Columns("pkey").Visible = False
		dgEntry.Columns("isVisible").Visible = False
		dgEntry.ReadOnly = True

		' btdel is the Edit column and bted the Delete column; CellClick matches them by Name.
		Dim btdel As DataGridViewButtonColumn
		btdel = New DataGridViewButtonColumn
		dgEntry.Columns.Insert(3, btdel)
		btdel.HeaderText = "Edit"
		btdel.Text = "Edit"
		btdel.Name = "btnEdit"
		btdel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
		btdel.UseColumnTextForButtonValue = True
		Dim bted As DataGridViewButtonColumn
		bted = New DataGridViewButtonColumn
		dgEntry.Columns.Insert(4, bted)
		bted.HeaderText = "Delete"
		bted.Text = "Delete"
		bted.Name = "btnDelRec"
		bted.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
		bted.UseColumnTextForButtonValue = True

	End Sub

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
		End If

		' Group code 15 also requires a mobile number, but only while the phone box is visible.
		If cmbacctype.SelectedValue.ToString = 15 And Isempty(phonetxt.Text) And phonetxt.Visible = True Then
			MsgBox("Please input Mobile No", MsgBoxStyle.Exclamation)
			phonetxt.Focus()
			Exit Sub
		End If

		' Val reads only a leading number, so non-numeric text becomes 0 and passes.
		If Val(opBaltxt.Text) < 0 Then
			MsgBox("Cannot accept negative value", MsgBoxStyle.Exclamation)
			opBaltxt.Focus()
			Exit Sub
		End If

		If Not CheckUserAccess(ActiveUser.userID, TodaysDt, "Accounts", IIf(ActionFlag = "NEW", "New", "Edit"), False) Then Exit Sub

		If ActionFlag = "NEW" Then
			If GetRecordCount("Select * from " & MasterTable & " where acc_name like '" & Replace(nametxt.Text, "'", "''") & "'") > 0 Then
				LoadRecords()
				MsgBox("Account already Exists", MsgBoxStyle.Exclamation)
				Exit Sub
			End If
			drow = DsMaster.Tables(0).NewRow
			'create serial value
			Dim serialNo As Integer
			' Takes the next account number from the serial store; a value whose Val is 0 is
			' treated as failure below.
			Dim sno As String = SerialGetUpd("Serial", "ACC_No", True, 1, serialNo, True)
			If Val(sno) = 0 Then
				MsgBox("Error getting next acc no", MsgBoxStyle.Exclamation)
				Exit Sub
			End If

			' Guards against a serial that collides with an existing account number.
			If GetRecordCount("Select * from " & MasterTable & " where acc_no =" & sno) > 0 Then
				LoadRecords()
				MsgBox("Accounts no already Exists", MsgBoxStyle.Exclamation)
				Exit Sub
			End If

			drow("Acc_No") = Val(sno)

		Else
			' Excludes the account's own number so keeping its current name is not reported as a
			' duplicate.
			If GetRecordCount("Select * from " & MasterTable & " where acc_name like '" & Replace(nametxt.Text, "'", "''") & "' and acc_No <> " & drow("acc_No")) > 0 Then
				MsgBox("Account already Exists", MsgBoxStyle.Exclamation)
				Exit Sub
			End If
			' If the index changes, the list-filter handler reloads the grid, replacing the table;
			' the row is therefore found again by the Acc_No stored in nametxt.Tag.
			cmblisttype.SelectedIndex = 0
			Dim drarr() As DataRow

			drarr = DsMaster.Tables(0).Select("Acc_No=" & nametxt.Tag)
			If drarr.Length = 0 Then
				MsgBox("Failed to get record for editing", MsgBoxStyle.Exclamation)
				Exit Sub
			End If
			drow = drarr(0)
		End If

		Me.Cursor = Cursors.WaitCursor

		'Update fields with enty values
		drow("acc_name") = nametxt.Text
		drow("grp_code") = Val(cmbacctype.SelectedValue.ToString)
		drow("grp_name") = cmbacctype.Text
		drow("op_balance") = Val(opBaltxt.Text)
		drow("op_bal_type") = cmbbaltype.Text
		drow("Address") = addresstxt.Text
		drow("phone") = phonetxt.Text
		drow("phone2") = phone2txt.Text
		' StrDBNotEmpty converts the registration text before storing it.
		drow("reg_no") = StrDBNotEmpty(RegNotxt.Text)
		drow("isVisible") = True
		' A hidden checkbox always stores Inactive as False.
		drow("Inactive") = IIf(chkInactive.Visible = False, False, chkInactive.Checked)
		' Stores the combo position, not the group code, which goes to grp_code above.
		drow("acctype") = cmbacctype.SelectedIndex

		' Only a new row needs adding; an edited row already belongs to the table.
		If ActionFlag = "NEW" Then DsMaster.Tables(0).Rows.Add(drow)

		' An edit that changes nothing leaves HasChanges false, so the panel stays open and
		' nothing is written.
		If DsMaster.HasChanges Then
			Try
				cb.DataAdapter = DA
				DA.UpdateCommand = cb.GetUpdateCommand
				' Sends an insert for an added row or an update for a modified one, then the list
				' is reloaded and the panel reset.
				DA.Update(DsMaster)
				LoadRecords()
				InitialiseControls()
				ActionFlag = "NEW"
				btnSave.Text = "Save"
				Me.Cursor = Cursors.Default
				newAccAdded = True
				Panelentry.Enabled = False
				btnSave.Enabled = False
			Catch ex As Exception
				' The panel stays open with the entered values so the user can correct and retry.
				Me.Cursor = Cursors.Default
				MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
			End Try
		End If
		Me.Cursor = Cursors.Default
	End Sub


	Private Sub InitialiseControls()
		nametxt.Text = ""
		addresstxt.Text = ""
		phonetxt.Text = ""
		phone2txt.Text = ""
		opBaltxt.Text = ""
		RegNotxt.Text = ""
		chkInactive.Checked = False
	End Sub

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

	Private Sub dgEntry_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
		' Header clicks report index -1 and carry no record.
		If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub

		Try

			Dim pkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
			If Isempty(pkey) Then Exit Sub

			If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
				If Not CheckUserAccess(ActiveUser.userID, TodaysDt, "Accounts", "Edit", False) Then Exit Sub
				Dim dr() As DataRow = DsMaster.Tables(0).Select("pkey =" & pkey)
				If dr.Length > 0 Then
					drow = dr(0)
					nametxt.Text = drow("acc_name")
					' The account number kept here is how Save locates the row again after any
					' reload.
					nametxt.Tag = drow("acc_no")
					' Setting this can fire the group handler while ActionFlag is still "NEW",
					' resetting the balance type; the next lines overwrite it with the stored
					' value, so their order matters.
					cmbacctype.SelectedValue = drow("grp_code")
					opBaltxt.Text = drow("op_balance")
					cmbbaltype.Text = drow("op_bal_type")
					addresstxt.Text = StrDBNotEmpty(drow("Address"))
					phonetxt.Text = StrDBNotEmpty(drow("phone"))
					phone2txt.Text = StrDBNotEmpty(drow("phone2"))
					RegNotxt.Text = StrDBNotEmpty(drow("reg_No"))
					chkInactive.Checked = drow("Inactive") = True
					ActionFlag = "EDIT"
					Panelentry.Enabled = True
					btnSave.Enabled = True
					EnableAddiFields()
				End If
			ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
				If Not CheckUserAccess(ActiveUser.userID, TodaysDt, "Accounts", "Delete", False) Then Exit Sub
				' Reloads first so the delete checks and removes the current database row, not a
				' stale copy.
				LoadRecords()
				Dim dr() As DataRow = DsMaster.Tables(0).Select("pkey =" & pkey)
				If dr.Length > 0 Then
					If ExistACTrans(dr(0)("acc_no")) Then
						MsgBox("Transaction exists, Request denied", MsgBoxStyle.Exclamation)
						Exit Sub
					End If
					' Numbers up to 1001 are built-in accounts and cannot be removed.
					If dr(0)("acc_no") <= 1001 Then
						MsgBox("Built in Account, Request denied", MsgBoxStyle.Exclamation)
						Exit Sub
					End If
					If MsgBox("Are you sure to Remove : " & dr(0)("acc_Name"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
						dr(0).Delete()
						cb.DataAdapter = DA
						DA.UpdateCommand = cb.GetUpdateCommand
						Try
							DA.Update(DsMaster)
						Catch
							' On failure the row is restored and the error rethrown to the outer
							' handler, which shows its message.
							dr(0).RejectChanges()
							Throw
						End Try
						LoadRecords()
						cmbacctype.SelectedIndex = -1
						nametxt.Text = ""
						ActionFlag = "NEW"
					End If
				End If
			End If
		Catch myerror As Exception
			MsgBox(myerror.Message, MsgBoxStyle.OkOnly)
		End Try
	End Sub

	Private Function ExistACTrans(ByVal maccNo As Integer) As Boolean
		' An account counts as used if it appears on either the debit or the credit side of any
		' transaction.
		Return GetRecordCount("select * from acc_trans where drAcc_no=" & maccNo & " or crAcc_no=" & maccNo) > 0
	End Function

	Private Sub cmbacctype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbacctype.SelectedIndexChanged
		' Only new entries take the group's default; an edited account keeps its stored balance
		' type.
		If ActionFlag.Equals("NEW") And cmbacctype.SelectedIndex >= 0 Then
			Dim drarr() As DataRow
			drarr = dtgroup.Select("grp_code=" & cmbacctype.SelectedValue)
			If drarr.Length > 0 Then
				If drarr(0)("bal_type").ToString.ToUpper.Equals("DR") Then
					' Index 0 of cmbbaltype is taken as DR and index 1 as the other type.
					cmbbaltype.SelectedIndex = 0
				Else
					cmbbaltype.SelectedIndex = 1
				End If
			End If
		End If
		EnableAddiFields()
	End Sub

	''' <summary>
	''' Address, phone, registration and the Inactive checkbox all follow lbladd's enabled state.
	''' </summary>
	Private Sub EnableAddiFields()
		lbladd.Enabled = True
		addresstxt.Enabled = lbladd.Enabled
		lblphone.Enabled = lbladd.Enabled
		phonetxt.Enabled = lbladd.Enabled
		RegNotxt.Enabled = lbladd.Enabled
		chkInactive.Visible = lbladd.Enabled
		If lbladd.Enabled = False Then
			chkInactive.Checked = False
		End If
	End Sub

	Private Sub searchtxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.Click

	End Sub

	Private Sub searchtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged
		' Reloads on every keystroke while keeping the current group filter.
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
		' Reloads for the chosen group while keeping the current search text.
		LoadRecords(searchtxt.Text)
	End Sub

	''' <summary>
	''' Edits the opening balance of account 1001 as one signed number, where a CR balance is shown
	''' negative.
	''' </summary>
	Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
		Dim strval, balType As String
		Dim curBAl As Decimal

		balType = "DR"

		curBAl = 0
		If AccCheck(1001, "E", False) Then
			curBAl = AccValues.OpBalance
			If AccValues.Op_Bal_Type.ToUpper.Equals("CR") Then curBAl = curBAl * -1
			strval = InputBox("Opening Balance(balance at start of computerisation) : ", "Cash Account", curBAl.ToString)
			If Not Isempty(strval) Then
				curBAl = Val(strval)
				If curBAl < 0 Then
					balType = "CR"
					' A negative entry is stored as CR with its absolute value; e.g. -250 becomes
					' 250 CR.
					curBAl = Math.Abs(curBAl)
				End If
				' Written straight to the database, bypassing DsMaster, so the grid shows the old
				' value until it reloads.
				RunSQLcmd("Update accounts set op_balance=" & curBAl.ToString & ",op_bal_type='" & balType & "' where acc_no=1001")
			End If
		End If
	End Sub

	Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
		' Fields are cleared only when leaving edit mode; in NEW mode any half-typed entry is
		' kept.
		If ActionFlag = "EDIT" Then InitialiseControls() : ActionFlag = "NEW"
		Panelentry.Enabled = True
		btnSave.Enabled = True
	End Sub

	Private Sub btnAddGrp_Click(sender As Object, e As EventArgs) Handles btnAddGrp.Click
		frmAccGroups.Show()
	End Sub

	''' <summary>
	''' Only warns; e.Cancel is not set, so focus moves on and Save still accepts the number.
	''' </summary>
	Private Sub phonetxt_Validating(sender As Object, e As CancelEventArgs) Handles phonetxt.Validating
		If ActionFlag = "NEW" And Not Isempty(phonetxt.Text) Then
			If GetRecordCount("select * from accounts where phone like '" & Replace(phonetxt.Text.Trim, "'", "''") & "'") > 0 Then
				MsgBox("Mobile# Already exists", MsgBoxStyle.Exclamation)
			End If
		End If
	End Sub

	Private Sub phone2txt_Validating(sender As Object, e As CancelEventArgs) Handles phone2txt.Validating
		If ActionFlag = "NEW" And Not Isempty(phone2txt.Text) Then
			' The second number is checked against both phone columns of every account.
			If GetRecordCount("select * from accounts where phone like '" & Replace(phone2txt.Text.Trim, "'", "''") & "' or phone2 like '" & Replace(phone2txt.Text.Trim, "'", "''") & "'") > 0 Then
				MsgBox("Phone# Already exists", MsgBoxStyle.Exclamation)
			End If
		End If
	End Sub

End Class
