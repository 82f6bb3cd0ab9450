' Shows the insurance policies of one vehicle, whose ID is held in lblVehicle.Tag, in a grid, and
' lets the user add, edit, delete, colour and attach files to them. LoadRecords refills the single
' table in DsMaster and rebuilds the grid, and dgEntry_CellClick acts on whichever button column
' was clicked. The shared field drow holds the row shown in the entry controls, and ActionFlag
' ("NEW", "EDIT" or empty) tells btnSave_Click whether to create a row or write into drow. Saves
' go through the adapter and command builder, then the grid and insurer list are reloaded and the
' entry panel is cleared and disabled.
Imports System.Data
Imports System.Data.OleDb
Public Class frmVehInsurance
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' One command is shared by the adapter and reused by every LoadRecords call, which overwrites
    ''' its CommandText.
    ''' </summary>
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As OleDbDataAdapter = New OleDbDataAdapter(comm)
    ''' <summary>
    ''' The row being edited or viewed. InitialiseControls resets it to Nothing, and btnSave_Click
    ''' writes into it in EDIT mode.
    ''' </summary>
    Dim drow As DataRow
    Public ActionFlag As String = ""
    Dim dtgroup As DataTable
    ''' <summary>
    ''' The builder derives its commands from the SELECT last set on DA, so pKey must stay in
    ''' LoadRecords' column list for updates and deletes to be generated.
    ''' </summary>
    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)
    Private Sub frmVehInsurance_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The order is theme, cleared entry controls, grid, then the insurer list.
    ''' </summary>
    Private Sub frmVehInsurance_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        InitialiseControls()
        LoadRecords()
        LoadCombos()
    End Sub
    ''' <summary>
    ''' Filters to the current vehicle with the newest expiry first. Clearing DsMaster.Tables makes
    ''' Tables(0) always this query's result, which every other method relies on.
    ''' </summary>
    Sub LoadRecords(Optional ByVal mstr As String = "")

        Dim str As String = "Select Insurer ,policy_no,start_date ,expiry_date,policy_type_str ,ncb_rate ,OD_amt ,TP_amt ,GST_amt ,Total_amt ,policy_Date  ,remind_date ,commission ,point ,status ,notes,Remarks ,latest ,pKey,back_colour,VehID from Vehicle_Insurance  where VehID=" & lblVehicle.Tag & " order by expiry_date desc"

        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        dgEntry.Columns.Clear()
        comm.CommandText = str
        DA.SelectCommand = comm
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgEntry.Columns.Clear()

        ' Binding regenerates one column per selected field, including pKey, VehID and
        ' back_colour, which later code reads by name.
        dgEntry.DataSource = DsMaster.Tables(0)


        dgEntry.Columns("policy_Date").DefaultCellStyle.Format = DateFormat
        dgEntry.Columns("start_date").DefaultCellStyle.Format = DateFormat
        dgEntry.Columns("expiry_date").DefaultCellStyle.Format = DateFormat
        dgEntry.Columns("remind_date").DefaultCellStyle.Format = DateFormat
        dgEntry.Columns("policy_type_Str").HeaderText = "Policy Type"
        dgEntry.ReadOnly = True

        dgEntry.Columns("back_colour").Visible = False
        dgEntry.Columns("Remarks").HeaderText = "Agent"
        dgEntry.Columns("ncb_rate").HeaderText = "NCB %"
        Dim btnEdit As DataGridViewButtonColumn = New DataGridViewButtonColumn
        dgEntry.Columns.Insert(0, btnEdit)

        btnEdit.HeaderText = "Edit"
        btnEdit.Text = "Edit"
        btnEdit.Name = "btnEdit"
        btnEdit.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnEdit.UseColumnTextForButtonValue = True

        Dim btnDel As DataGridViewButtonColumn = New DataGridViewButtonColumn
        dgEntry.Columns.Insert(1, btnDel)

        btnDel.HeaderText = "Delete"
        btnDel.Text = "Delete"
        btnDel.Name = "btnDelRec"
        btnDel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnDel.UseColumnTextForButtonValue = True

        Dim btnColor As DataGridViewButtonColumn = New DataGridViewButtonColumn
        ' Index 4 counts the two button columns already inserted, so Colour lands after Insurer
        ' and policy_no: Edit, Delete, Insurer, policy_no, Colour, then Attach at 5, then
        ' start_date.
        dgEntry.Columns.Insert(4, btnColor)

        btnColor.HeaderText = "Colour"
        btnColor.Text = "Colour"
        btnColor.Name = "btnColour"
        btnColor.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnColor.UseColumnTextForButtonValue = True

        Dim btnAttach As DataGridViewButtonColumn = New DataGridViewButtonColumn
        dgEntry.Columns.Insert(5, btnAttach)

        btnAttach.HeaderText = "Attach"
        btnAttach.Text = "Attach"
        btnAttach.Name = "btnAttach"
        btnAttach.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnAttach.UseColumnTextForButtonValue = True

        Dim i As Integer = 0
        ' Grid row i is matched to table row i, which holds because the grid has just been bound
        ' and not sorted. back_colour stores the ARGB integer written by the Colour button, and
        ' null or 0 keeps the default colour.
        For Each drow As DataRow In DsMaster.Tables(0).Rows

            If Not IsDBNull(drow("back_colour")) AndAlso Not drow("back_colour") = 0 Then
                dgEntry.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(drow("back_colour"))
            End If
            i += 1
        Next
    End Sub
    Private Sub LoadCombos()
        ' Lists insurers from every vehicle, with the most used first, so the combo's top entries
        ' are the common choices.
        dtgroup = GetDatatable("select distinct Insurer,count(*) from Vehicle_Insurance group by Insurer order by count(*) desc ", cnnAcc)

        Insurercmb.Items.Clear()
        For Each rw In dtgroup.Rows
            Insurercmb.Items.Add(rw(0))
        Next


    End Sub


    ''' <summary>
    ''' Clearing drow makes the next NEW save build a fresh row instead of touching the last viewed
    ''' one.
    ''' </summary>
    Private Sub InitialiseControls()
        drow = Nothing
        policynotxt.Text = ""
        policytypecmb.SelectedIndex = -1
        Insurercmb.Text = ""
        ODtxt.Text = ""
        TPtxt.Text = ""
        Gsttxt.Text = ""
        Commntxt.Text = ""
        Pointtxt.Text = ""
        NCBcmb.Text = ""
        Totaltxt.Text = ""
        notestxt.Text = ""
        Remarkstxt.Text = ""
        DtpissueDate.Value = GetServerDateTime()
        dtpStartDate.Value = GetServerDateTime()
        dtpExpDate.Value = GetServerDateTime()
    End Sub

    ''' <summary>
    ''' Enters NEW mode with empty controls. btnSave_Click creates the row only after validation
    ''' passes.
    ''' </summary>
    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs) Handles btnnew.Click
        panelentry.Enabled = True
        btnSave.Enabled = True
        ActionFlag = "NEW"
        InitialiseControls()
    End Sub

    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        panelentry.Enabled = False
        btnSave.Enabled = False
        ActionFlag = ""
        InitialiseControls()
    End Sub

    ''' <summary>
    ''' Each check stops at the first failure and focuses the offending control, leaving ActionFlag
    ''' and the panel as they were so the user can correct and retry.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Isempty(policynotxt.Text) Then
            MsgBox("Policy # is Required", MsgBoxStyle.Exclamation)
            policynotxt.Focus()
            Exit Sub
        End If

        If Isempty(Insurercmb.Text) Then
            MsgBox("Insurer is Required", MsgBoxStyle.Exclamation)
            Insurercmb.Focus()
            Exit Sub
        End If
        If Isempty(Totaltxt.Text) Then
            MsgBox("Total is Required", MsgBoxStyle.Exclamation)
            Totaltxt.Focus()
            Exit Sub
        End If
        ' Start must be strictly before expiry, so equal dates are rejected.
        If dtpStartDate.Value >= dtpExpDate.Value Then
            MsgBox("Valid Date is Required", MsgBoxStyle.Exclamation)
            dtpExpDate.Focus()
            Exit Sub
        End If

        If Isempty(policytypecmb.Text) Then
            MsgBox("Policy type is Required", MsgBoxStyle.Exclamation)
            policytypecmb.DroppedDown = True
            Exit Sub
        End If
        If ActionFlag = "NEW" Then
            ' The duplicate test matches policy number and policy type across all vehicles and not
            ' just this one.
            If GetRecordCount("Select * from Vehicle_Insurance where policy_no = '" & policynotxt.Text.Replace("'", "''") & "' and policy_type_str='" & policytypecmb.Text.Replace("'", "''") & "'") > 0 Then
                LoadRecords()
                MsgBox("Policy No already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Rejects a new policy while any policy of this vehicle expires after the new start
            ' date. For example, an existing expiry later than the chosen start blocks the save,
            ' even if the new expiry is later still.
            If GetRecordCount("Select * from Vehicle_Insurance where expiry_date > " & DateStr(dtpStartDate.Value) & " and VehID=" & lblVehicle.Tag) > 0 Then
                LoadRecords()
                MsgBox("Unexpired policy exists/ Check Start Date", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The row is created here but only added to the table at the end of the NEW branch
            ' below, after all its fields are filled.
            drow = DsMaster.Tables(0).NewRow
            drow("VehID") = lblVehicle.Tag

        End If

        Cursor = Cursors.WaitCursor

        drow("policy_no") = policynotxt.Text
        drow("Insurer") = Insurercmb.Text
        drow("policy_type_str") = policytypecmb.Text
        ' Val reads the leading number, so "20%" becomes 20 and non-numeric text becomes 0.
        drow("ncb_rate") = Val(NCBcmb.Text.Replace("%", ""))
        drow("OD_amt") = Val(ODtxt.Text)
        drow("TP_amt") = Val(TPtxt.Text)
        drow("GST_amt") = Val(Gsttxt.Text)
        drow("Total_amt") = Val(Totaltxt.Text)

        drow("policy_Date") = DtpissueDate.Value.Date
        drow("start_date") = dtpStartDate.Value.Date
        drow("expiry_date") = dtpExpDate.Value.Date
        ' The reminder date is always reset to the expiry date, in both NEW and EDIT.
        drow("remind_date") = dtpExpDate.Value.Date
        drow("commission") = Val(Commntxt.Text)
        drow("point") = Val(Pointtxt.Text)
        drow("notes") = notestxt.Text
        drow("Remarks") = Remarkstxt.Text
        ' Status and latest are set only for new rows, so an edit keeps the stored values.
        If ActionFlag = "NEW" Then
            drow("status") = 0
            drow("latest") = True

            DsMaster.Tables(0).Rows.Add(drow)
        End If
        If DsMaster.HasChanges Then
            Try
                cb.DataAdapter = DA
                ' Only the update command is assigned explicitly. The adapter takes its insert and
                ' delete commands from the builder attached to it.
                DA.UpdateCommand = cb.GetUpdateCommand
                DA.Update(DsMaster)
                If ActionFlag = "NEW" Then
                    ' A new policy becomes the vehicle's only latest one. Every other row of this
                    ' vehicle with a different policy number is cleared.
                    RunSQLcmd("update vehicle_insurance set latest=false where VehID=" & lblVehicle.Tag & " and policy_no <> '" & policynotxt.Text.Replace("'", "''") & "'")
                End If
                LoadRecords()
                LoadCombos()
                InitialiseControls()

                panelentry.Enabled = False
                ActionFlag = ""
                Cursor = Cursors.Default
                btnSave.Enabled = False
            Catch ex As Exception
                Cursor = Cursors.Default
                ' Removing the unsaved new row stops a retry from inserting it twice. In EDIT mode
                ' the modified row stays in the table for the next attempt.
                If drow.RowState = DataRowState.Added Then DsMaster.Tables(0).Rows.Remove(drow)
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked column's name. Header and row-header clicks (index -1) are
    ''' ignored.
    ''' </summary>
    Private Sub dgEntry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            If e.ColumnIndex = -1 OrElse e.RowIndex = -1 Then Exit Sub
            If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                Dim coll As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(coll) Then Exit Sub
                ' The key is read from the grid before the reload, and the row is then fetched
                ' from the fresh table so edits apply to current data.
                LoadRecords()
                Dim mresult() As DataRow = DsMaster.Tables(0).Select("pkey =" & coll)
                If mresult.Length > 0 Then

                    drow = mresult(0)
                    LoadRow(drow)
                    ActionFlag = "EDIT"
                    panelentry.Enabled = True
                    btnSave.Enabled = True
                End If
                Exit Sub
            End If
            If dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                Dim coll As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(coll) Then Exit Sub
                LoadRecords()
                Dim mresult() As DataRow = DsMaster.Tables(0).Select("pkey =" & coll)
                If mresult.Length > 0 Then
                    If MsgBox("Are you sure to delete this policy", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Delete only marks the row, and DA.Update sends the DELETE. The update
                        ' then accepts the change, so the loop below sees only the remaining rows.
                        mresult(0).Delete()
                        cb.DataAdapter = DA
                        DA.UpdateCommand = cb.GetUpdateCommand
                        DA.Update(DsMaster)
                        ' Finds the remaining policy with the latest expiry and marks it latest.
                        ' maxdate starts at Date's minimum, so any real date wins. The strict
                        ' comparison keeps the first of equal dates, and mkey stays 0 when no rows
                        ' remain, which skips the update.
                        Dim maxdate As Date
                        Dim mkey As Long = 0
                        For Each row In DsMaster.Tables(0).Rows
                            If row("expiry_date") > maxdate Then
                                maxdate = row("expiry_date")
                                mkey = row("pkey")
                            End If
                        Next
                        If mkey > 0 Then
                            RunSQLcmd("update vehicle_insurance set latest=true where pkey=" & mkey)
                        End If
                        InitialiseControls()
                        LoadRecords()
                        LoadCombos()
                    End If
                End If
                Exit Sub
            End If

            If dgEntry.Columns(e.ColumnIndex).Name = "btnColour" Then
                Dim coll As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(coll) Then Exit Sub
                Dim mresult() As DataRow = DsMaster.Tables(0).Select("pkey =" & coll)
                If mresult.Length > 0 Then
                    Dim CDl As New ColorDialog
                    If CDl.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                        ' Writes the colour straight to the database, bypassing the DataSet, and
                        ' repaints only this grid row. The next LoadRecords reads it back through
                        ' back_colour.
                        RunSQLcmd("update vehicle_insurance set back_colour=" & CDl.Color.ToArgb & " where pkey=" & coll)
                        dgEntry.Rows(e.RowIndex).DefaultCellStyle.BackColor = CDl.Color
                    End If
                End If
                Exit Sub
            End If
            If dgEntry.Columns(e.ColumnIndex).Name = "btnAttach" Then
                Dim coll As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(coll) Then Exit Sub
                Dim mresult() As DataRow = DsMaster.Tables(0).Select("pkey =" & coll)
                If mresult.Length > 0 Then
                    ' The attach form is hidden before the policy number is changed, then shown
                    ' again for the newly chosen policy.
                    FrmAttachAnyfile.Hide()
                    FrmAttachAnyfile.VoucherNo = mresult(0)("Policy_No")
                    FrmAttachAnyfile.Show()
                End If
                Exit Sub
            End If
            ' A plain cell click only fills the controls for viewing, and is ignored while adding
            ' or editing so the entry in progress is not overwritten.
            If ActionFlag <> "" Then Exit Sub
            Dim Selkey As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
            If Isempty(Selkey) Then Exit Sub
            LoadRecords()
            Dim result() As DataRow = DsMaster.Tables(0).Select("pkey =" & Selkey)
            If result.Length > 0 Then
                drow = result(0)
                LoadRow(drow)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter shadows the drow field. OD, TP and GST are assigned before Total, so the
    ''' stored total overwrites the sum that their TextChanged handlers compute.
    ''' </summary>
    Private Sub LoadRow(ByVal drow As DataRow)
        policynotxt.Text = drow("policy_no")
        Insurercmb.Text = drow("Insurer")
        policytypecmb.Text = drow("policy_type_str")
        NCBcmb.Text = drow("ncb_rate")
        ODtxt.Text = drow("OD_amt")
        TPtxt.Text = drow("TP_amt")
        Gsttxt.Text = drow("GST_amt")
        Totaltxt.Text = drow("Total_amt")
        DtpissueDate.Value = drow("policy_Date")
        dtpStartDate.Value = drow("start_date")
        dtpExpDate.Value = drow("expiry_date")
        Commntxt.Text = drow("commission")
        Pointtxt.Text = drow("point")
        notestxt.Text = drow("notes")
        Remarkstxt.Text = drow("Remarks")


    End Sub

    Private Sub ODtxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles ODtxt.TextChanged
        calctotal()
    End Sub
    ''' <summary>
    ''' Recomputes the total on every change to OD, TP or GST, replacing any typed total. For
    ''' example, "1000", "500" and "270" give 1770.
    ''' </summary>
    Private Sub calctotal()
        Totaltxt.Text = Val(ODtxt.Text) + Val(TPtxt.Text) + Val(Gsttxt.Text)
    End Sub

    Private Sub TPtxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles TPtxt.TextChanged
        calctotal()
    End Sub

    Private Sub Gsttxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles Gsttxt.TextChanged
        calctotal()
    End Sub

End Class
