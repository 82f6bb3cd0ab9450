''' <summary>
''' Journal voucher: one debit account, one credit account and an amount. Each entry is one
''' journal row plus one Acc_Trans line with Trans_Type "JRN", both keyed by the same Entry_no.
''' ActionFlag: "" browsing, "NEW" and "EDIT" with the fields open, "DELETE" while a delete runs.
''' </summary>
Public Class frmJournal
    ''' <summary>
    ''' Holds the list grid's single table; LoadList clears it and fills it again.
    ''' </summary>
    Dim DsMaster As DataSet = New DataSet()
    ''' <summary>
    ''' comm is made from cnnAcc when the form is constructed, so cnnAcc must already exist at that
    ''' point.
    ''' </summary>
    Dim comm As OleDb.OleDbCommand = cnnAcc.CreateCommand()
    Dim DA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(comm)
    Dim ActionFlag As String = ""

    ''' <summary>
    ''' TransType marks this form's ledger lines in Acc_Trans, and VchrField is the serial that
    ''' SerialGetUpd and SerialReset number.
    ''' </summary>
    Const TableMaster As String = "Journal"
    Const TableAcc As String = "Acc_Trans"
    Const TransType As String = "JRN"
    Const VchrField As String = "JRN_NO"

    Private Sub frmJournal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Accounts added in another window set newAccAdded; the lists reload the next time this
        ' form is activated.
        If newAccAdded Then
            LoadAccounts()
            newAccAdded = False
        End If
    End Sub

    Private Sub frmJournal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' PerformClick does nothing on a disabled button, so the Ctrl shortcuts follow the same
        ' state as the buttons.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.N
                    btnnew.PerformClick()
                Case Keys.E
                    btnEdit.PerformClick()
                Case Keys.S
                    btnSave.PerformClick()
            End Select
        ElseIf e.KeyCode = Keys.Enter And TypeOf Me.ActiveControl Is TextBox Then
            e.SuppressKeyPress = True
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub frmJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' The journal opens as an MDI child of frmHome.
        Me.MdiParent = frmHome
        newAccAdded = False
        LoadAccounts()
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        LoadList()
        SetControls()
    End Sub

    ''' <summary>Debit and credit both offer every visible account, each from its own table.</summary>
    Private Sub LoadAccounts()
        ' Only accounts with isVisible set are offered.
        Dim qrystr As String = "Select Acc_no,Acc_Name from Accounts where isVisible order by Acc_Name"
        cmbDrAcc.ValueMember = "Acc_No"
        cmbDrAcc.DisplayMember = "Acc_Name"
        cmbDrAcc.DataSource = GetDatatable(qrystr, cnnAcc)
        cmbDrAcc.SelectedIndex = -1
        cmbCrAcc.ValueMember = "Acc_No"
        cmbCrAcc.DisplayMember = "Acc_Name"
        ' Binding both lists to one table would tie their selections through one binding position,
        ' so choosing a debit account would move the credit list too.
        cmbCrAcc.DataSource = GetDatatable(qrystr, cnnAcc)
        cmbCrAcc.SelectedIndex = -1
    End Sub

    Sub LoadList()
        Dim searchstr As String = ""
        ' comm is reused on every call, so old search parameters are removed before new ones are
        ' added.
        comm.Parameters.Clear()
        If Not Isempty(searchtxt.Text) Then
            ' Both ? marks are bound in the order the parameters are added: the voucher pattern
            ' first, then the narration pattern.
            searchstr = " where Voucher_no like ? or Narration like ?"
            comm.Parameters.AddWithValue("@vchr", "%" & searchtxt.Text & "%")
            comm.Parameters.AddWithValue("@narr", "%" & searchtxt.Text & "%")
        End If
        ' The account names come from one subquery per side, and Entry_no is fetched for loading
        ' but hidden in the grid.
        comm.CommandText = "Select Voucher_No,Entry_Date,(select Acc_Name from Accounts where Acc_no=J.DrAcc_No) as Debit," &
            "(select Acc_Name from Accounts where Acc_no=J.CrAcc_No) as Credit,Amount,Narration,Entry_no from Journal J" & searchstr & " order by Entry_no desc"
        dgList.Columns.Clear()
        ' The tables are dropped so that Fill makes a fresh Tables(0) from the current query.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgList.DataSource = DsMaster.Tables(0)
        dgList.ReadOnly = True
        dgList.Columns("Entry_Date").HeaderText = "Date"
        dgList.Columns("Voucher_no").HeaderText = "Vchr No"
        dgList.Columns("Amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgList.Columns("Entry_no").Visible = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The blocking check comes before the access and field checks, so nothing else is checked
        ' when entry is blocked.
        If CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Access is checked against the voucher date, with "New" or "Edit" chosen by ActionFlag.
        If Not CheckUserAccess(ActiveUser.userID, DtptransDate.Value, "Journal", IIf(ActionFlag = "NEW", "New", "Edit"), False) Then Exit Sub
        ' The amount must be above zero after Val: "250" passes, while "abc" gives 0 and is
        ' refused.
        If Val(amounttxt.Text) <= 0 Then
            MsgBox("A valid Amount is Required", vbOKOnly + vbExclamation)
            amounttxt.Focus()
            Exit Sub
        ElseIf cmbDrAcc.SelectedIndex = -1 Then
            MsgBox("Debit account selection is Required", vbOKOnly + vbExclamation)
            cmbDrAcc.Focus()
            Exit Sub
        ElseIf cmbCrAcc.SelectedIndex = -1 Then
            MsgBox("Credit account selection is Required", vbOKOnly + vbExclamation)
            cmbCrAcc.Focus()
            Exit Sub
        ElseIf cmbDrAcc.SelectedValue.ToString = cmbCrAcc.SelectedValue.ToString Then
            MsgBox("Debit & Credit Account should be different", vbOKOnly + vbExclamation)
            cmbCrAcc.Focus()
            Exit Sub
        End If
        ' After a good save the entry stays on screen; SetControls disables Edit and Delete, so
        ' they are enabled again here.
        If SaveEntry() Then
            ActionFlag = ""
            SetControls()
            btnEdit.Enabled = True
            btnDel.Enabled = True
            LoadList()
        End If
    End Sub

    ''' <summary>
    ''' Writes the journal row and its Acc_Trans line in one transaction, or for "DELETE" removes
    ''' both. Returns True when the change was committed.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Dim cmdMast As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim cmdAcc As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim daMast As New OleDb.OleDbDataAdapter(cmdMast)
        Dim daAcTran As New OleDb.OleDbDataAdapter(cmdAcc)
        Dim cb As New OleDb.OleDbCommandBuilder
        Dim dsAdd As New DataSet
        Dim drMast, drTrn As DataRow
        Dim IDNo As Long = 0
        Dim trans As OleDb.OleDbTransaction

        ' A delete runs its own transaction and returns before any of the save steps below.
        If ActionFlag = "DELETE" Then
            If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + vbYesNo, "Deleting....!") <> vbYes Then Return False
            trans = cnnAcc.BeginTransaction
            Try
                cmdMast.Transaction = trans
                cmdMast.CommandText = "DELETE FROM Journal WHERE Entry_no=?"
                ' This one parameter binds the ? in both DELETE statements.
                cmdMast.Parameters.AddWithValue("@no", Val(txtEntryNo.Text))
                cmdMast.ExecuteNonQuery()
                cmdMast.CommandText = "DELETE FROM Acc_Trans WHERE trans_no=? and trans_type='" & TransType & "'"
                cmdMast.ExecuteNonQuery()
                trans.Commit()
                MsgBox("Deleted Successfully", vbInformation)
                Return True
            Catch ex As Exception
                trans.Rollback()
                MsgBox("Delete NOT successfull", vbExclamation, ex.Message)
                Return False
            End Try
        End If

        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' A new entry takes its number before the write; a zero IDNo means no number was
            ' issued, so nothing is saved.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, IDNo, True)
            txtEntryNo.Text = IDNo
            If IDNo = 0 Then
                vchrnotxt.Text = "<AUTO>"
                MsgBox("Unable to update Entry No, please try again ", vbInformation, "Error getting next No")
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        ' For NEW this fill returns no rows but gives the table its columns for NewRow; for EDIT
        ' it returns the stored row.
        cmdMast.CommandText = "Select * from Journal where Entry_no=?"
        cmdMast.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
        daMast.Fill(dsAdd, TableMaster)
        cmdAcc.CommandText = "select * from Acc_Trans where Trans_no=? and trans_type like '" & TransType & "' "
        cmdAcc.Parameters.AddWithValue("@Trans_no", Val(txtEntryNo.Text))
        daAcTran.Fill(dsAdd, TableAcc)
        ' A new row is added to its table at once, so the values set below land in the same row
        ' for NEW and EDIT.
        If ActionFlag = "NEW" Then
            drMast = dsAdd.Tables(TableMaster).NewRow
            drMast("Entry_no") = Val(txtEntryNo.Text)
            drMast("Voucher_no") = Trim(vchrnotxt.Text)
            dsAdd.Tables(TableMaster).Rows.Add(drMast)
        ElseIf dsAdd.Tables(TableMaster).Rows.Count = 0 Then
            MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
            Me.Cursor = Cursors.Default
            Return False
        Else
            drMast = dsAdd.Tables(TableMaster).Rows(0)
        End If
        ' The entry's old ledger line is replaced by a fresh one.
        For Each drTrn In dsAdd.Tables(TableAcc).Rows
            drTrn.Delete()
        Next
        ' The user_id is overwritten on every save, so after an edit it names the last user who
        ' saved.
        drMast("Entry_Date") = DtptransDate.Value.Date
        drMast("DrAcc_No") = cmbDrAcc.SelectedValue
        drMast("CrAcc_No") = cmbCrAcc.SelectedValue
        drMast("Amount") = Val(amounttxt.Text)
        drMast("Narration") = Narrationtxt.Text
        drMast("user_id") = ActiveUser.userID

        ' The ledger line copies the journal's date, accounts and amount; its narration is
        ' "Journal, " plus the text, cut to 100 characters.
        drTrn = dsAdd.Tables(TableAcc).NewRow
        drTrn("trans_no") = Val(txtEntryNo.Text)
        drTrn("trans_Date") = DtptransDate.Value.Date
        drTrn("Vchr_no") = Trim(vchrnotxt.Text)
        drTrn("Amount") = Val(amounttxt.Text)
        drTrn("Narration") = Mid("Journal, " & Narrationtxt.Text, 1, 100)
        drTrn("DrAcc_No") = cmbDrAcc.SelectedValue
        drTrn("CrAcc_No") = cmbCrAcc.SelectedValue
        drTrn("Trans_Type") = TransType
        dsAdd.Tables(TableAcc).Rows.Add(drTrn)

        ' The journal row and its ledger line are written in one transaction, so either both are
        ' stored or neither is.
        trans = cnnAcc.BeginTransaction
        Try
            cmdMast.Transaction = trans
            cmdAcc.Transaction = trans
            cb.DataAdapter = daMast
            daMast.Update(dsAdd, TableMaster)
            cb.DataAdapter = daAcTran
            daAcTran.Update(dsAdd, TableAcc)
            trans.Commit()
            SaveEntry = True
        Catch ex As Exception
            trans.Rollback()
            MsgBox("Update failed..!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            SaveEntry = False
            ' A failed new entry returns its number through SerialReset, and the voucher box shows
            ' <AUTO> again.
            If ActionFlag = "NEW" Then
                SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text))
                txtEntryNo.Text = ""
                vchrnotxt.Text = "<AUTO>"
            End If
        End Try
        Me.Cursor = Cursors.Default
        dsAdd.Dispose()
        cb.Dispose()
    End Function

    Private Sub ClearScreen()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        cmbDrAcc.SelectedIndex = -1
        cmbCrAcc.SelectedIndex = -1
        Narrationtxt.Text = ""
        amounttxt.Text = ""
        lbluserlog.Text = ""
        ' The date goes back to today for the next voucher.
        DtptransDate.Value = Now.Date
    End Sub

    ''' <summary>In browse state the voucher box is writable, so a typed number loads that voucher.</summary>
    Private Sub SetControls()
        ' isEntry is True for NEW, EDIT and DELETE. Edit and Delete are always disabled here;
        ' CheckNload enables them again when an entry loads.
        Dim isEntry As Boolean = ActionFlag <> ""
        Panelmain.Enabled = isEntry
        btnnew.Enabled = Not isEntry
        btnSave.Enabled = isEntry
        btnAbort.Enabled = isEntry
        btnEdit.Enabled = False
        btnDel.Enabled = False
        Panelnavig.Enabled = Not isEntry
        vchrnotxt.ReadOnly = isEntry
        If ActionFlag = "NEW" Then vchrnotxt.Text = "<Auto>"
    End Sub

    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        ' A new voucher's access is checked against today's date, since the voucher date is not
        ' set yet.
        If Not CheckUserAccess(ActiveUser.userID, Now.Date, "Journal", "New", False) Then Exit Sub
        ClearScreen()
        ActionFlag = "NEW"
        SetControls()
        cmbDrAcc.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not CheckUserAccess(ActiveUser.userID, DtptransDate.Value, "Journal", "Edit", False) Then Exit Sub
        ' Edit first reloads the entry from the database, so the fields hold its stored values; if
        ' the entry is gone, the edit does not start.
        If Not CheckNload(Val(txtEntryNo.Text), "") Then Exit Sub
        ActionFlag = "EDIT"
        SetControls()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Not CheckUserAccess(ActiveUser.userID, DtptransDate.Value, "Journal", "Delete", False) Then Exit Sub
        ActionFlag = "DELETE"
        ' The screen is cleared only after a committed delete; the flag goes back to browsing in
        ' every case.
        If SaveEntry() Then
            ClearScreen()
            LoadList()
        End If
        ActionFlag = ""
        SetControls()
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    ''' <summary>
    ''' Loads one journal entry by Entry_no when Eno is above zero, else by voucher number.
    ''' Returns False when none is found.
    ''' </summary>
    Function CheckNload(ByVal Eno As Long, ByVal ENoStr As String) As Boolean
        Dim tbl As DataTable
        ' A positive Eno loads by entry number; 0 loads by voucher text, as vchrnotxt_Validating
        ' does with a typed voucher number.
        If Eno > 0 Then
            tbl = GetDatatable("SELECT * from Journal where Entry_no=?", cnnAcc, Eno)
        Else
            tbl = GetDatatable("SELECT * from Journal where Voucher_no=?", cnnAcc, ENoStr)
        End If
        If tbl.Rows.Count = 0 Then
            MsgBox("Not Found", vbInformation, "Load Voucher")
            Return False
        End If
        Dim dro As DataRow = tbl.Rows(0)
        ' Every field is refilled from the stored row, and Edit and Delete are enabled for the
        ' loaded entry.
        txtEntryNo.Text = dro("Entry_no")
        vchrnotxt.Text = dro("Voucher_no")
        DtptransDate.Value = CDate(dro("Entry_Date"))
        cmbDrAcc.SelectedValue = dro("DrAcc_No")
        cmbCrAcc.SelectedValue = dro("CrAcc_No")
        amounttxt.Text = dro("Amount")
        Narrationtxt.Text = StrDBNotEmpty(dro("Narration"))
        lbluserlog.Text = "Created : " & StrDBNotEmpty(dro("user_id"))
        btnEdit.Enabled = True
        btnDel.Enabled = True
        Return True
    End Function

    Private Sub dgList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        ' List clicks are ignored while an entry is open.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Or ActionFlag <> "" Then Exit Sub
        CheckNload(dgList.Rows(e.RowIndex).Cells("Entry_no").Value, "")
    End Sub

    Private Sub btnmovefirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Journal")
    End Sub

    Private Sub btnmovelast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Journal")
    End Sub

    Private Sub btnmoveprev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmovePrev.Click
        ' Previous loads the largest entry number below the current one. With an empty box Val
        ' gives 0, so Next loads the smallest number above 0.
        NavigateTo("Select max(entry_no) as Entry_no from Journal where entry_no < ?", Val(txtEntryNo.Text))
    End Sub

    Private Sub btnmovenext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select min(entry_no) as Entry_no from Journal where entry_no > ?", Val(txtEntryNo.Text))
    End Sub

    ''' <summary>Loads the entry number SQuery returns with Values bound to its ? marks; zero means none in that direction.</summary>
    Private Sub NavigateTo(ByVal SQuery As String, ByVal ParamArray Values() As Object)
        ' GetNavigNo binds Values to the ? marks; a result of 0 means there is no entry in that
        ' direction, and the screen stays as it is.
        Dim ENo As Long = GetNavigNo(SQuery, Values)
        If ENo <> 0 Then CheckNload(ENo, "")
    End Sub

    Private Sub vchrnotxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles vchrnotxt.Validating
        ' A typed voucher number loads only while browsing, when the box is writable and not
        ' empty.
        If vchrnotxt.ReadOnly Or Isempty(vchrnotxt.Text) Then Exit Sub
        CheckNload(0, vchrnotxt.Text)
    End Sub

    Private Sub searchtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged
        ' Every keystroke runs the list query again with the new search text.
        LoadList()
    End Sub

    Private Sub lblExport_Click(sender As Object, e As EventArgs) Handles lblExport.Click
        ' The export takes the grid's rows as currently filtered, under the Journal table name.
        ExporttoExcelDG(TableMaster, dgList, 0)
    End Sub
End Class
