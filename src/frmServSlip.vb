Imports System.Data.OleDb
''' <summary>
''' Service slips: a customer's request with the day's token number, kept in Service_Slip until
''' the service bill picks it up by slip number.
''' </summary>
Public Class frmServSlip
    ''' <summary>
    ''' VchrField names the serial counter that supplies new slip numbers, and also the field passed
    ''' when a number is handed back after a failed save.
    ''' </summary>
    Const TableMaster As String = "Service_Slip", VchrField As String = "SLIP_NO"
    ''' <summary>
    ''' Holds the form's mode. It is empty while browsing and "NEW" or "EDIT" while the entry panel
    ''' is open. It is "DELETE" only for the length of a delete call. SetControls and SaveEntry both
    ''' branch on it.
    ''' </summary>
    Dim ActionFlag As String = ""
    ''' <summary>
    ''' Stays True until Load has bound the item list, so LoadList does nothing if the search text
    ''' changes during setup.
    ''' </summary>
    Dim isformloading As Boolean = True
    Dim dtItems As New DataTable
    Dim dtlist As DataTable

    Private Sub frmServSlip_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter in a text box or combo moves focus to the next control instead of being taken as
        ' input.
        If TypeOf Me.ActiveControl Is TextBox Or TypeOf Me.ActiveControl Is ComboBox Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                Me.ProcessTabKey(True)
            End If
        End If
    End Sub

    Private Sub frmServSlip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        btnAbort.BackColor = G_tbrbtncolor6
        btnnew.BackColor = G_tbrbtncolor6
        btnSave.BackColor = G_tbrbtncolor6
        btnDel.BackColor = G_tbrbtncolor6
        btnEdit.BackColor = G_tbrbtncolor6
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        dtItems = GetDatatableOL("Select * from items order by item_name", cnnAcc)
        cmbItem.ValueMember = "Item_id"
        cmbItem.DisplayMember = "item_Name"
        cmbItem.DataSource = dtItems
        cmbItem.SelectedIndex = -1
        ' Cleared before LoadList, which would otherwise exit at once, so the first list load
        ' runs.
        isformloading = False
        LoadList()
        SetControls()
    End Sub

    Public Sub LoadList()
        If isformloading Then Exit Sub
        Dim SqList As String = "Select VchrNo,Entry_date,Token_No,party_name,Phone_no,Status_mess,Entry_no from Service_Slip "
        Dim mstr As String = "%" & searchtxt.Text & "%"
        dgList.Columns.Clear()
        ' An empty search lists all slips, newest first. Otherwise the same pattern is matched
        ' against party, phone and slip number; it is passed three times because each ? is filled
        ' by position. Typing 98 lists every slip whose phone, name or number contains 98.
        If Isemptyol(searchtxt.Text) Then
            dtlist = GetDatatable(SqList & " order by Entry_No desc", cnnAcc)
        Else
            dtlist = GetDatatable(SqList & " where party_name like ? or Phone_no like ? or VchrNo like ? order by Entry_No desc", cnnAcc, mstr, mstr, mstr)
        End If
        dgList.DataSource = dtlist
        dgList.Columns("VchrNo").HeaderText = "Slip No"
        dgList.Columns("Entry_date").HeaderText = "Date"
        dgList.Columns("Token_No").HeaderText = "Token"
        dgList.Columns("Status_mess").HeaderText = "Status"
        ' Hidden but kept, because a row click reads the entry number from this column to load the
        ' slip.
        dgList.Columns("Entry_No").Visible = False
        dgList.ReadOnly = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Isempty(Phonetxt.Text) Or Isempty(partytxt.Text) Then
            MsgBox("Please fill mobile number and party name", vbExclamation)
            Exit Sub
        ElseIf cmbItem.SelectedIndex < 0 Then
            MsgBox("Service selection is required", MsgBoxStyle.Exclamation)
            cmbItem.DroppedDown = True
            Exit Sub
        End If
        ' On failure the form stays in its current mode with Save enabled, so the user can retry
        ' without losing the entry.
        If Not SaveEntry() Then
            btnSave.Enabled = True
            Exit Sub
        End If
        ActionFlag = ""
        SetControls()
        ' SetControls has just disabled Edit and Delete. They are turned back on because the saved
        ' slip is still on screen.
        btnEdit.Enabled = True
        btnDel.Enabled = True
        searchtxt.Text = ""
        LoadList()
    End Sub

    ''' <summary>
    ''' Returns True only after a commit or a row actually deleted. Every early exit leaves the
    ''' default False.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        If Isempty(frmBillMDI.BillUser) Then
            MsgBox("Login Required")
            Exit Function
        End If
        Dim cmd As OleDbCommand = cnnAcc.CreateCommand
        Dim da As New OleDbDataAdapter(cmd)
        Dim cb As New OleDbCommandBuilder
        Dim ds As New DataSet, drMs As DataRow, otrn As OleDbTransaction
        Dim SqNo As Long = 0
        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' A new slip first takes its number from the serial counter. SqNo, read back
            ' afterwards, becomes the entry number, and zero is treated as failure, which restores
            ' the <AUTO> placeholder.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, SqNo, True)
            txtEntryNo.Text = Str(SqNo)
            If SqNo = 0 Then
                vchrnotxt.Text = "<AUTO>"
                MsgBox("Unable to update Entry No, please try again ", MsgBoxStyle.Information, "Error getting next No")
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag
            Case "NEW", "EDIT"
                ' Fetches the slip by entry number. For a new slip this returns no rows, but it
                ' gives the adapter the table layout from which the command builder makes the
                ' insert.
                cmd.CommandText = "Select * from Service_Slip where Entry_no=?"
                cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                da.Fill(ds, TableMaster)
                If ActionFlag = "NEW" Then
                    drMs = ds.Tables(TableMaster).NewRow
                    drMs!Entry_no = Val(txtEntryNo.Text)
                    drMs!VchrNo = Trim(vchrnotxt.Text)
                    ' Token comes from GetNextToken for the slip's date, so the token depends on
                    ' the day chosen.
                    drMs!Token_No = GetNextToken(DtptransDate.Value.Date, 1)
                    drMs!add_time = GetServerDateTime()
                    drMs!user_id = ActiveUserBill.userID
                    drMs!need_WAM = False
                    drMs!done_WAM = False
                Else
                    ' The slip may have been deleted since it was loaded, so an edit finding no
                    ' row stops here.
                    If ds.Tables(TableMaster).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    drMs = ds.Tables(TableMaster).Rows(0)
                    drMs!edit_time = GetServerDateTime()
                    drMs!edited_by = ActiveUserBill.userID
                End If
                drMs!Entry_date = DtptransDate.Value.Date
                drMs!party_name = partytxt.Text
                drMs!Phone_no = Phonetxt.Text
                drMs!Add1 = Addresstxt.Text
                drMs!item_id = cmbItem.SelectedValue
                drMs!notes = notestxt.Text
                drMs!Status = cmbStatus.SelectedIndex
                drMs!Status_mess = cmbStatus.Text
                ' Only a new row is added. An edited row is already in the table and is tracked as
                ' modified.
                If ActionFlag = "NEW" Then ds.Tables(TableMaster).Rows.Add(drMs)
                otrn = cnnAcc.BeginTransaction
                Try
                    ' The command joins the transaction, because OleDb rejects commands run on a
                    ' connection with an open transaction unless they are enlisted.
                    cmd.Transaction = otrn
                    cb.DataAdapter = da
                    da.Update(ds, TableMaster)
                    otrn.Commit()
                    SaveEntry = True
                    tokentxt.Text = StrDBNotEmpty(drMs!Token_No)
                Catch ex As Exception
                    ' On failure the insert is undone. For a new slip the serial number is handed
                    ' back and the placeholder restored, so the next attempt draws a number again.
                    otrn.Rollback()
                    MsgBox("Update failed..!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                    If ActionFlag = "NEW" Then
                        SerialReset("SERIAL", VchrField, SqNo)
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try
            Case "DELETE"
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Deleting....!") = MsgBoxResult.Yes Then
                    cmd.CommandText = "DELETE FROM Service_Slip WHERE Entry_no=?"
                    cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                    ' True only if a row was removed. Declining the confirmation leaves the result
                    ' False.
                    SaveEntry = cmd.ExecuteNonQuery() > 0
                    If SaveEntry Then MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                End If
        End Select
        Me.Cursor = Cursors.Default
        da.Dispose()
        cmd.Dispose()
        cb.Dispose()
        ds.Dispose()
    End Function

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        ' Discards whatever was typed and returns to browse mode with an empty form.
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    Private Sub ClearScreen()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        tokentxt.Text = ""
        lbluserlog.Text = ""
        DtptransDate.Value = TodaysDt
        InitialiseControls()
    End Sub

    Private Sub InitialiseControls()
        partytxt.Text = ""
        Phonetxt.Text = ""
        Addresstxt.Text = ""
        notestxt.Text = ""
        cmbItem.SelectedIndex = -1
        cmbStatus.SelectedIndex = 0
    End Sub

    Private Sub SetControls()
        ' Browse mode enables New, navigation and the list. The edit modes enable the entry panel,
        ' Save and Abort. Edit and Delete always start disabled and are enabled only by loading or
        ' saving a slip.
        Panelmain.Enabled = ActionFlag <> ""
        btnnew.Enabled = ActionFlag = ""
        btnSave.Enabled = ActionFlag <> ""
        btnAbort.Enabled = ActionFlag <> ""
        btnEdit.Enabled = False
        btnDel.Enabled = False
        Panelnavig.Enabled = ActionFlag = ""
        dgList.Enabled = ActionFlag = ""
        vchrnotxt.ReadOnly = ActionFlag <> ""
        If ActionFlag = "NEW" Then vchrnotxt.Text = "<Auto>"
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ' Delete runs through SaveEntry in DELETE mode. The form then returns to browse, clears
        ' and reloads the list, whether or not a row was removed.
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        ClearScreen()
        LoadList()
    End Sub

    Private Sub dgList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellClick
        ' Header clicks report index -1 and are ignored.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
        ' While a slip is being entered or edited, clicks on the list do not replace the form's
        ' contents.
        If ActionFlag <> "" Then Exit Sub
        CheckNload(dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString)
    End Sub

    Public Function CheckNload(ENoStr As String) As Boolean
        Dim dt As DataTable = GetDatatable("SELECT * from Service_Slip where Entry_no=?", cnnAcc, Val(ENoStr))
        If dt.Rows.Count = 0 Then
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            Return False
        End If
        Dim dr As DataRow = dt.Rows(0)
        txtEntryNo.Text = Str(dr!Entry_no)
        vchrnotxt.Text = StrDBNotEmpty(dr!VchrNo)
        DtptransDate.Value = CDate(dr!Entry_date)
        tokentxt.Text = StrDBNotEmpty(dr!Token_No)
        partytxt.Text = StrDBNotEmpty(dr!party_name)
        Phonetxt.Text = StrDBNotEmpty(dr!Phone_no)
        Addresstxt.Text = StrDBNotEmpty(dr!Add1)
        notestxt.Text = StrDBNotEmpty(dr!notes)
        cmbItem.SelectedValue = dr!item_id
        ' A NULL status shows as the first status entry.
        cmbStatus.SelectedIndex = IIf(IsDBNull(dr!Status), 0, dr!Status)
        lbluserlog.Text = "Created : " & StrDBNotEmpty(dr!user_id) & " " & dr!add_time
        ' The edit details are appended only when the slip has been edited at least once.
        If Not IsDBNull(dr!edited_by) Then lbluserlog.Text += " Edited : " & dr!edited_by & " " & dr!edit_time
        btnEdit.Enabled = True
        btnDel.Enabled = True
        Return True
    End Function

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Reloads the slip from the table so the edit starts from the stored values, not from
        ' whatever the form shows.
        CheckNload(txtEntryNo.Text)
        ActionFlag = "EDIT"
        SetControls()
        ' Users of type 0 cannot change the slip date while editing.
        If ActiveUserBill.UserType = 0 Then DtptransDate.Enabled = False
    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        ClearScreen()
        SetControls()
        ' The same rule applies to new slips: the date is editable only for users whose type is
        ' not 0.
        DtptransDate.Enabled = ActiveUserBill.UserType <> 0
        Phonetxt.Focus()
    End Sub

    Private Sub Phonetxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Phonetxt.Validating
        ' A known mobile number fills the party name from the latest slip or bill.
        If ActionFlag <> "NEW" Or Isempty(Phonetxt.Text) Or Not Isempty(partytxt.Text) Then Exit Sub
        Dim Ph As String = Phonetxt.Text.Trim
        ' The latest slip for the number is tried first.
        Dim dt As DataTable = GetDatatable("select top 1 party_name,Add1 from Service_Slip where Phone_no=? order by Entry_No desc", cnnAcc, Ph)
        ' Otherwise the latest bill is used. '' is aliased as Add1 so that the column positions
        ' read below stay the same, leaving the address empty.
        If dt.Rows.Count = 0 Then dt = GetDatatable("select top 1 party_name,'' as Add1 from Bills where Phone_no=? order by Entry_No desc", cnnAcc, Ph)
        If dt.Rows.Count > 0 Then
            partytxt.Text = StrDBNotEmpty(dt.Rows(0)(0))
            Addresstxt.Text = StrDBNotEmpty(dt.Rows(0)(1))
        End If
    End Sub

    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Service_Slip")
    End Sub
    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Service_Slip")
    End Sub
    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        ' Previous is the highest entry below the current one. With no slip loaded, Val gives 0,
        ' so Previous finds nothing and Next finds the lowest entry.
        NavigateTo("Select entry_no from Service_Slip where entry_no < ? order by entry_no desc", Val(txtEntryNo.Text))
    End Sub
    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select entry_no from Service_Slip where entry_no > ? order by entry_no", Val(txtEntryNo.Text))
    End Sub
    ''' <summary>
    ''' A zero result is treated as no slip found, which leaves the current slip on screen.
    ''' Otherwise the number is converted to text for CheckNload.
    ''' </summary>
    Private Sub NavigateTo(SQuery As String, ParamArray Values() As Object)
        Dim SqNav As Long = GetNavigNo(SQuery, Values)
        If SqNav <> 0 Then CheckNload(SqNav)
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Every change of the search text runs the list query again.
        LoadList()
    End Sub
End Class
