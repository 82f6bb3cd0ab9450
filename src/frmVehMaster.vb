' Maintains the vehicle master list: vehicles are shown in a searchable grid and can be added,
' edited and deleted through one shared DataSet and adapter. LoadRecords fills DsMaster through
' comm and DA, rebinds dgEntry and adds the Edit, Delete and Policies button columns. A grid click
' puts the chosen row into drow, and LoadRow copies its fields to the entry panel. btnSave_Click
' copies the panel back into drow and sends the changes through the command builder. ActionFlag
' ("", "NEW" or "EDIT") decides how Save and row clicks behave, and InitialiseControls clears
' drow.
Imports ADODB
Imports System.Data.OleDb
Public Class frmVehMaster
    ''' <summary>
    ''' Holds exactly one table after each LoadRecords, and the rest of the form reads it as
    ''' Tables(0).
    ''' </summary>
    Dim DsMaster As DataSet = New DataSet
    ''' <summary>
    ''' Reused as the select command on every reload, so its parameter list is cleared before each
    ''' query is built.
    ''' </summary>
    Dim comm As OleDbCommand = cnnAcc.CreateCommand()
    Dim DA As OleDbDataAdapter = New OleDbDataAdapter(comm)
    Dim drow As DataRow
    ''' <summary>
    ''' Empty means idle. While it is empty, a plain row click only previews the record in the
    ''' panel.
    ''' </summary>
    Dim ActionFlag As String = "" ' "EDIT"  "NEW"
    Dim dtgroup As DataTable
    ''' <summary>
    ''' Builds the insert, update and delete commands from DA's current select command, so DA must
    ''' have just been filled from Vehicle_Master before Update is called.
    ''' </summary>
    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)

    Private Sub frmVehMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        Me.DsMaster.Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' The entry panel and Save stay locked until New or Edit unlocks them.
    ''' </summary>
    Private Sub frmVehMaster_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        panelentry.Enabled = False
        btnSave.Enabled = False
        InitialiseControls()
        LoadRecords()
    End Sub
    ''' <summary>
    ''' With an empty mstr, every vehicle is loaded, newest Veh_ID first. Otherwise the same
    ''' "%mstr%" value is bound to all three ? placeholders. For example, "98" matches any reg no,
    ''' mobile or name that contains 98. OleDb binds these by position, not by name.
    ''' </summary>
    Sub LoadRecords(Optional mstr As String = "")
        Dim jSql As String
        jSql = "Select Veh_ID,VehReg_No , Cust_name,Veh_model,veh_type_str,Mobile ,Address,Folder_Path  ,Inactive,pkey from Vehicle_Master " + _
                                              IIf(Functions.Isempty(mstr), "", " where VehReg_No like ? or Mobile like ? or Cust_name like ?") & " order by Veh_ID desc"
        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        ' Clearing the columns keeps the button columns added below from piling up on every
        ' rebind.
        dgEntry.Columns.Clear()
        comm.CommandText = jSql
        comm.Parameters.Clear()
        If Not Functions.Isempty(mstr) Then
            comm.Parameters.AddWithValue("@p1", "%" & mstr & "%")
            comm.Parameters.AddWithValue("@p2", "%" & mstr & "%")
            comm.Parameters.AddWithValue("@p3", "%" & mstr & "%")
        End If
        DA.SelectCommand = comm
        ' Fill would merge into an existing table, so the old one is removed first to get a fresh
        ' Tables(0).
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgEntry.DataSource = DsMaster.Tables(0)
        dgEntry.Columns("Veh_ID").HeaderText = "ID"
        dgEntry.Columns("Veh_ID").Width = 40
        ' Widths are fractions of the grid width: a 1000 px grid gives Reg No 90 px and Insured
        ' Name 300 px.
        dgEntry.Columns("VehReg_No").Width = dgEntry.Width * 0.09
        dgEntry.Columns("VehReg_No").HeaderText = "Reg No"
        dgEntry.Columns("Cust_name").HeaderText = "Insured Name"
        dgEntry.Columns("Cust_name").Width = dgEntry.Width * 0.3
        dgEntry.Columns("Address").Width = dgEntry.Width * 0.3
        dgEntry.Columns("Veh_model").Width = dgEntry.Width * 0.1
        dgEntry.Columns("Veh_model").HeaderText = "Model"
        dgEntry.Columns("Inactive").Visible = False
        dgEntry.Columns("Veh_type_str").HeaderText = "Vehicle Type"

        dgEntry.ReadOnly = True

        ' Buttons are inserted after binding. Inserting Edit at 0 and Delete at 1 pushes Veh_ID
        ' and VehReg_No to 2 and 3, so Policies at 4 sits right after Reg No.
        Dim dgbtn1 As New DataGridViewButtonColumn
        dgEntry.Columns.Insert(0, dgbtn1)
        dgbtn1.HeaderText = "Edit"
        dgbtn1.Text = "Edit"
        dgbtn1.Name = "btnEdit"
        dgbtn1.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgbtn1.UseColumnTextForButtonValue = True

        Dim dgbtn2 As New DataGridViewButtonColumn
        dgEntry.Columns.Insert(1, dgbtn2)
        dgbtn2.HeaderText = "Delete"
        dgbtn2.Text = "Delete"
        dgbtn2.Name = "btnDelRec"
        dgbtn2.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgbtn2.UseColumnTextForButtonValue = True

        Dim dgbtn3 As New DataGridViewButtonColumn
        dgEntry.Columns.Insert(4, dgbtn3)
        dgbtn3.HeaderText = "Policies"
        dgbtn3.Text = "Policies"
        dgbtn3.Name = "btnPolicy"
        dgbtn3.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgbtn3.UseColumnTextForButtonValue = True

        ' Fills the model list with the distinct models, most used first, and skips empty ones.
        dtgroup = GetDatatable("select distinct Veh_model,count(*) from Vehicle_Master group by Veh_model order by count(*) desc ", cnnAcc)
        Modelcmb.Items.Clear()
        For Each row In dtgroup.Rows
            If Not Isempty(row(0)) Then
                Modelcmb.Items.Add(row(0))

            End If
        Next

    End Sub
    ''' <summary>
    ''' Checks run in a fixed order. The first failure stops the save and puts the user on the
    ''' missing field.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Functions.Isempty(typecmb.Text) Then
            MsgBox("Type selection is Required", MsgBoxStyle.Exclamation)
            typecmb.DroppedDown = True
            Exit Sub
        End If

        If Functions.Isempty(mobiletxt.Text) Then
            MsgBox("Mobile # is Required", MsgBoxStyle.Exclamation)
            mobiletxt.Focus()
            Exit Sub
        End If

        If Functions.Isempty(Nametxt.Text) Then
            MsgBox("Name is Required", MsgBoxStyle.Exclamation)
            Nametxt.Focus()
            Exit Sub
        End If

        ' Model and reg no are required only for the first three type entries, or when the type
        ' was typed in rather than picked (index -1).
        If Functions.Isempty(Modelcmb.Text) And typecmb.SelectedIndex <= 2 Then
            MsgBox("Vehicle Model is Required", MsgBoxStyle.Exclamation)
            Modelcmb.Focus()
            Exit Sub
        End If
        If Functions.Isempty(RegNotxt.Text) And typecmb.SelectedIndex <= 2 Then
            MsgBox("Vehicle Reg # is Required", MsgBoxStyle.Exclamation)
            RegNotxt.Focus()
            Exit Sub
        End If
        ' Apostrophes are removed from the name before it is stored.
        Nametxt.Text = Nametxt.Text.Replace("'", "").Trim
        Dim mcode As Integer = 0
        If ActionFlag = "NEW" Then
            ' A reg no of "NEW" skips the duplicate check. For a new record, a duplicate reloads
            ' the list and asks the user, and only Yes continues.
            If RegNotxt.Text.Trim.Equals("NEW") = False And typecmb.SelectedIndex <= 2 Then
                If GetRecordCount("Select * from Vehicle_Master where VehReg_no = '" + RegNotxt.Text.Replace("'", "''") + "'") > 0 Then
                    LoadRecords()
                    If MsgBox("Reg No already Exists, Create new One ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                End If
            End If
            ' The new row takes the current table's schema. It is added to the table only after
            ' its fields are set.
            drow = DsMaster.Tables(0).NewRow
            ' mcode is expected to come back holding the next vehicle ID. A value of zero is
            ' treated as failure, and nothing is added.
            SerialGetUpd("Serial", "Veh_ID", True, 1, mcode, True)
            If mcode = 0 Then
                MsgBox("Error getting next ID", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            drow("Veh_ID") = mcode
        Else
            If RegNotxt.Text.Trim.Equals("NEW") = False And typecmb.SelectedIndex <= 2 Then
                ' For an edit, the duplicate check leaves out the row being edited by skipping its
                ' own Veh_ID.
                If GetRecordCount("Select * from Vehicle_Master where VehReg_no = '" + RegNotxt.Text.Replace("'", "''") + "' and Veh_ID<>" & drow("Veh_ID")) > 0 Then
                    MsgBox("Reg No already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
        End If


        Me.Cursor = Cursors.WaitCursor
        drow("Mobile") = mobiletxt.Text
        drow("Address") = addresstxt.Text
        drow("Cust_name") = Nametxt.Text
        drow("VehReg_no") = RegNotxt.Text
        drow("Veh_Model") = Modelcmb.Text

        drow("Veh_Type_str") = typecmb.Text
        drow("Folder_Path") = foldertxt.Text

        drow("inactive") = chkInactive.Checked

        ' Only new rows are added here. An edited drow already belongs to the table it was read from,
        ' so assigning its fields is enough for HasChanges.
        If ActionFlag = "NEW" Then
            DsMaster.Tables(0).Rows.Add(drow)
        End If
        ' A search typed during the edit reloads the table, so the edited row's own table is saved.
        If drow.Table IsNot DsMaster.Tables(0) Then DsMaster.Tables.Clear() : DsMaster.Tables.Add(drow.Table)

        ' With no pending changes, nothing is sent and the panel stays open.
        If DsMaster.HasChanges Then
            Try

                cb.DataAdapter = DA
                ' The update command is rebuilt just before Update. Inserts go through the builder
                ' as well.
                DA.UpdateCommand = cb.GetUpdateCommand()
                DA.Update(DsMaster)
                ' Reloading with the current search text keeps the user's filter in place after
                ' the save.
                LoadRecords(searchtxt.Text)
                chkInactive.Checked = False
                ' A new vehicle opens the insurance form modally in new-entry mode, with the new
                ' ID in lblVehicle.Tag. The panel is reset only after that dialog closes.
                If ActionFlag = "NEW" Then
                    frmVehInsurance.lblVehicle.Text = RegNotxt.Text + "  " + Nametxt.Text
                    frmVehInsurance.lblVehicle.Tag = mcode
                    frmVehInsurance.btnSave.Enabled = True
                    frmVehInsurance.btnnew.Enabled = False
                    frmVehInsurance.ActionFlag = "NEW"
                    frmVehInsurance.panelentry.Enabled = True
                    frmVehInsurance.ShowDialog()
                End If
                InitialiseControls()
                ActionFlag = ""
                Me.Cursor = Cursors.Default
                panelentry.Enabled = False
                btnSave.Enabled = False
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Field values only reach drow during Save, so Abort just clears the panel and returns to
    ''' idle.
    ''' </summary>
    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        panelentry.Enabled = False
        btnSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Leaves typecmb as it is. btnnew clears it separately.
    ''' </summary>
    Private Sub InitialiseControls()
        mobiletxt.ReadOnly = False
        Nametxt.Text = ""
        RegNotxt.Text = ""
        addresstxt.Text = ""
        Modelcmb.Text = ""
        mobiletxt.Text = ""
        foldertxt.Text = ""
        chkInactive.Checked = False
        drow = Nothing
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub dgEntry_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellContentClick

    End Sub

    ''' <summary>
    ''' Click handling is chosen by the clicked column's Name, which was set when the button columns
    ''' were created.
    ''' </summary>
    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            If e.ColumnIndex = -1 Then Exit Sub
            Dim nRows() As DataRow
            If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                ' The grid row gives the pkey. The list is then reloaded and the row looked up
                ' again, so drow belongs to the table that Save will update.
                Dim pkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(pkey) Then Exit Sub
                LoadRecords(searchtxt.Text)
                ' pkey is joined unquoted into the filter, so it is compared as a number.
                nRows = DsMaster.Tables(0).Select("pkey =" + pkey)
                If nRows.Length > 0 Then
                    drow = nRows(0)
                    LoadRow(drow)
                    ActionFlag = "EDIT"
                    panelentry.Enabled = True
                    btnSave.Enabled = True
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                Dim pkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(pkey) Then Exit Sub

                ' The reload without a filter means the row is looked up among all vehicles.
                LoadRecords()
                nRows = DsMaster.Tables(0).Select("pkey =" + pkey)
                If nRows.Length > 0 Then
                    ' Deletion is refused while any insurance record still points at this Veh_ID.
                    If ExistItemTrans(nRows(0)("Veh_ID")) Then
                        MsgBox("Related Records exists, Request denied", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    ' DefaultButton2 makes No the default answer.
                    If MsgBox("Are you sure to Remove : " & nRows(0)("VehReg_No"), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        ' Delete only marks the row. DA.Update then sends the delete command.
                        nRows(0).Delete()
                        cb.DataAdapter = DA
                        DA.UpdateCommand = cb.GetUpdateCommand()
                        DA.Update(DsMaster)
                        InitialiseControls()
                        LoadRecords()
                    End If
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnPolicy" Then
                Dim pkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(pkey) Then Exit Sub
                ' Policies uses the table as it is loaded, without a reload.
                nRows = DsMaster.Tables(0).Select("pkey =" + pkey)
                If nRows.Length > 0 Then
                    frmVehInsurance.lblVehicle.Text = nRows(0)("VehReg_No") & "  " & nRows(0)("Cust_name")
                    frmVehInsurance.lblVehicle.Tag = nRows(0)("Veh_ID")
                    frmVehInsurance.ShowDialog()
                End If
            Else
                ' While a New or Edit is in progress, other row clicks are ignored so they cannot
                ' overwrite the panel.
                If ActionFlag <> "" Then Exit Sub
                Dim pkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(pkey) Then Exit Sub
                nRows = DsMaster.Tables(0).Select("pkey =" + pkey)
                If nRows.Length > 0 Then
                    drow = nRows(0)
                    LoadRow(drow)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Only Address passes through StrDBNotEmpty. The other fields are assigned straight from the
    ''' row.
    ''' </summary>
    Private Sub LoadRow(drow As DataRow)
        mobiletxt.Text = drow("mobile")
        Nametxt.Text = drow("cust_name")
        addresstxt.Text = StrDBNotEmpty(drow("Address"))
        RegNotxt.Text = drow("VehReg_No")
        Modelcmb.Text = drow("Veh_model")
        chkInactive.Checked = drow("Inactive")
        typecmb.Text = drow("Veh_type_str")
        foldertxt.Text = drow("Folder_Path")

    End Sub
    ''' <summary>
    ''' True when at least one Vehicle_Insurance row has this VehID.
    ''' </summary>
    Private Function ExistItemTrans(ByVal mcode As Integer) As Boolean
        ExistItemTrans = GetRecordCount("select * from Vehicle_Insurance where VehID =" & mcode) > 0
    End Function

    ''' <summary>
    ''' Each keystroke reruns the filtered query.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles searchtxt.TextChanged
        LoadRecords(searchtxt.Text)

    End Sub

    Private Sub chkInactive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInactive.CheckedChanged
        If chkInactive.Checked Then
            chkInactive.BackColor = Color.LightPink
        Else
            chkInactive.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' The flag is set first. InitialiseControls then clears the fields and drow, and the row
    ''' itself is created at save time.
    ''' </summary>
    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        panelentry.Enabled = True
        ' Clearing the type makes Save require a fresh type choice.
        typecmb.SelectedIndex = -1
        btnSave.Enabled = True
        mobiletxt.Focus()
        InitialiseControls()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Exports the grid as it is shown, with the current filter applied.
        ExporttoExcelDG("Vehicles", dgEntry, 0)
    End Sub

    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click
        FrmVehImport.ShowDialog()
        LoadRecords()
    End Sub

    Private Sub btnfolder_Click(sender As System.Object, e As System.EventArgs) Handles btnfolder.Click
        Dim fb As FolderBrowserDialog = New FolderBrowserDialog
        If fb.ShowDialog = DialogResult.OK Then
            foldertxt.Text = fb.SelectedPath
        End If
    End Sub

    Private Sub btnopenfolder_Click(sender As System.Object, e As System.EventArgs) Handles btnopenfolder.Click
        If Not Isempty(foldertxt.Text) Then
            Try
                ' The path is wrapped in quotes so folders with spaces reach xdg-open as one
                ' argument.
                Process.Start("xdg-open", """" & foldertxt.Text & """")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)

            End Try

        End If
    End Sub

    Private Sub typecmb_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles typecmb.SelectedIndexChanged

    End Sub

    Private Sub typecmb_TextChanged(sender As Object, e As EventArgs) Handles typecmb.TextChanged
        ' For PROPERTY or PERSONAL types, the reg no box and its labels are hidden.
        If typecmb.Text.Contains("PROPERTY") Or typecmb.Text.Contains("PERSONAL") Then
            RegNotxt.Visible = False
            lblreg.Visible = False
            lbleg.Visible = False
        Else
            RegNotxt.Visible = True
            lblreg.Visible = True
            lbleg.Visible = True
        End If
    End Sub

    Private Sub btnCustSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnCustSearch.Click
        ' The lookup's choice arrives in HelpSelectStr. Contact fields are copied only when
        ' AccCheck accepts that account.
        Functions.HelpCustomer("", Me, 0, 0)
        If Not Functions.Isempty(Functions.HelpSelectStr) Then
            If checks.AccCheck(Functions.HelpSelectStr, "E", False) Then
                mobiletxt.Text = checks.AccValues.Mobile
                addresstxt.Text = checks.AccValues.Address
                Nametxt.Text = checks.AccValues.Name
            End If
        End If
    End Sub
End Class
