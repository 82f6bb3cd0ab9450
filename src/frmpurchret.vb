Imports System.Data.DataSet
Imports System.Data.OleDb
Public Class frmpurchret
    ''' <summary>
    ''' These fields serve LoadList. SaveEntry and UpDateStock declare their own local DsMaster.
    ''' </summary>
    Dim DsMaster As New DataSet
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As OleDbDataAdapter = New OleDbDataAdapter(comm)

    Dim drow As DataRow
    Dim ActionFlag As String = ""
    Private Const TableMaster As String = "Inventory_Master"
    Private Const TableSub As String = "Inventory_Trans"
    Private Const TableAcc As String = "Acc_Trans"
    Private Const TransType As String = "PRT"
    Private Const VchrField As String = "PRET_NO"
    Private Const VchName As String = "Purchase Return"
    ''' <summary>
    ''' These action values are stored on each line and on the master row. This form adjusts stock
    ''' only in UpDateStock.
    ''' </summary>
    Private Const qty_action As Integer = -1
    Private Const amt_action As Integer = -1

    Private activerow As DataRow
    Private dttemp As New DataTable
    Private dtSupp As New DataTable
    Private isformloading As Boolean = True
    Private isProdValidationNeeded As Boolean = True
    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(DA)
    ''' <summary>
    ''' The shared command, builder and list dataset live for the whole form and are released here.
    ''' </summary>
    Private Sub frmPurchase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Dispose()
    End Sub

    Private Sub frmPurchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ThemeSet(Me, G_BackColor, G_FontColor)
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent

        dttemp.Columns.Add("sl_no", Type.GetType("System.Int16"))
        dttemp.Columns.Add("prod_code", Type.GetType("System.String"))
        dttemp.Columns.Add("prod_name", Type.GetType("System.String"))
        dttemp.Columns.Add("Quantity", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Unit", Type.GetType("System.String"))
        dttemp.Columns.Add("Rate", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Amount", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Price", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("tax_rate", Type.GetType("System.Single"))

        dgEntry.DataSource = dttemp
        'DataGrid1 Add an Edit Button
        Dim btnEdit As New DataGridViewImageColumn
        btnEdit.HeaderText = "Edit"
        btnEdit.Name = "btnEdit"
        btnEdit.Image = My.Resources.editj
        ' The Edit image goes first. With the nine data columns after it, index 8 places Del after
        ' Amount and before Price and tax_rate.
        dgEntry.Columns.Insert(0, btnEdit)
        btnEdit.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Dim btnDel As New DataGridViewImageColumn
        btnDel.HeaderText = "Del"
        btnDel.Name = "btnDel"
        btnDel.Image = My.Resources.closej
        dgEntry.Columns.Insert(8, btnDel)
        btnDel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dtSupp = GetDatatable("Select Acc_no,Acc_Name from Accounts where grp_code=16", cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtSupp
        ' No supplier is selected at start. Save rejects an index below 0.
        cmbAccount.SelectedIndex = -1

        InitialiseControls()
        Call LoadList()
        ' setGrid exits while isformloading is set, so the flag must be cleared before the call.
        ' Resize events during load would otherwise style columns that are not yet bound.
        isformloading = False
        setGrid()
        SetControls()
    End Sub
    Private Sub setGrid()
        If isformloading = True Then Exit Sub
        Try
            dgEntry.Columns("sl_no").HeaderText = "SL#"
            ' Widths are fractions of the grid width. For example, 704 pixels give SL# about 42
            ' pixels.
            dgEntry.Columns("sl_no").Width = dgEntry.Width * 0.06
            dgEntry.Columns("sl_no").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgEntry.Columns("prod_code").HeaderText = "Code"
            dgEntry.Columns("prod_code").Width = dgEntry.Width * 0.07
            dgEntry.Columns("prod_name").Width = dgEntry.Width * 0.4
            dgEntry.Columns("prod_name").HeaderText = "Product"
            dgEntry.Columns("Quantity").Width = dgEntry.Width * 0.07
            dgEntry.Columns("Quantity").DefaultCellStyle.Format = "#0.00"
            dgEntry.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgEntry.Columns("Unit").Width = dgEntry.Width * 0.07
            dgEntry.Columns("Rate").Width = dgEntry.Width * 0.1
            dgEntry.Columns("Rate").DefaultCellStyle.Format = Rateformat
            dgEntry.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgEntry.Columns("Amount").Width = dgEntry.Width * 0.11
            dgEntry.Columns("Amount").DefaultCellStyle.Format = Amountformat
            dgEntry.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgEntry.Columns("tax_rate").Width = dgEntry.Width * 0.07
            dgEntry.Columns("tax_rate").DefaultCellStyle.Format = Rateformat
            dgEntry.Columns("tax_rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Only Quantity and Rate are editable in the grid. All other columns, including
            ' Amount, are derived or fixed.
            For N As Integer = 0 To dgEntry.Columns.Count - 1
                Select Case dgEntry.Columns(N).Name
                    Case "Quantity", "Rate"
                        dgEntry.Columns(N).ReadOnly = False
                    Case Else
                        dgEntry.Columns(N).ReadOnly = True
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub dgEntry_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellEndEdit
        ' An empty or non-positive quantity is reset to 0 before Amount is recomputed.
        If (Isempty(dgEntry.CurrentRow.Cells("Quantity").Value)) Then
            dgEntry.CurrentRow.Cells("Quantity").Value = 0
            MsgBox("Invalid Quantity", MsgBoxStyle.Exclamation)
        ElseIf dgEntry.CurrentRow.Cells("Quantity").Value <= 0 Then
            dgEntry.CurrentRow.Cells("Quantity").Value = 0
            MsgBox("Invalid Quantity", MsgBoxStyle.Exclamation)
        End If
        If (Isempty(dgEntry.CurrentRow.Cells("Rate").Value)) Then
            dgEntry.CurrentRow.Cells("Rate").Value = 0
            MsgBox("Invalid Rate", MsgBoxStyle.Exclamation)
        ElseIf dgEntry.CurrentRow.Cells("Rate").Value <= 0 Then
            dgEntry.CurrentRow.Cells("Rate").Value = 0
            MsgBox("Invalid Rate", MsgBoxStyle.Exclamation)
        End If
        ' Amount follows the edited cells. For example, quantity 3 at rate 12.5 gives 37.5, and
        ' the totals are then redone.
        dgEntry.CurrentRow.Cells("Amount").Value = dgEntry.CurrentRow.Cells("Quantity").Value * dgEntry.CurrentRow.Cells("Rate").Value
        Call CalcTotal()
    End Sub
    Sub LoadList(Optional mstr As String = "")
        ' The listed amount is the net figure. The search matches supplier names containing the
        ' text or invoice numbers starting with it, with quotes doubled.
        Dim sqlstr As String = "Select party_name as supp_name,amount+tax_amt+additions-discount as amount,entry_date ,inv_no,Voucher_No,Entry_no,pkey " & _
                                  "from Inventory_Master where trans_type like '" & TransType & ("' " + IIf(Isempty(mstr), "", " and (party_name like '%" & Replace(mstr, "'", "''") & "%' or inv_no like '" & Replace(mstr, "'", "''") & "%') ")) & " order by entry_No desc"

        ' Clearing the columns lets the grid rebuild them from the new table before the headers
        ' are renamed.
        dgList.Columns.Clear()
        comm.CommandText = sqlstr
        DA.SelectCommand = comm
        ' Tables are cleared before Fill so that Tables(0) is the new result and not added to the
        ' old one.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)

        dgList.DataSource = DsMaster.Tables(0)
        dgList.Columns("supp_name").HeaderText = "Supplier"
        dgList.Columns("Entry_Date").HeaderText = "Vch Date"
        dgList.Columns("supp_name").Width = dgList.Width * 0.6
        dgList.Columns("amount").Width = dgList.Width * 0.3
        dgList.Columns("amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If checks.CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If cmbAccount.SelectedIndex < 0 Then
            MsgBox("Supplier selection is Required", MsgBoxStyle.Exclamation)
            cmbAccount.DroppedDown = True
            Exit Sub
        End If
        ' Index 0 is the "<Select>" placeholder, so both no choice and the placeholder are
        ' rejected.
        If cmbPayMode.SelectedIndex <= 0 Then
            MsgBox("Please Select Paymode", MsgBoxStyle.Exclamation)
            cmbPayMode.DroppedDown = True
            Exit Sub
        End If
        If Isempty(invnotxt.Text) Then
            MsgBox("Invoice Number is Required", MsgBoxStyle.Exclamation)
            invnotxt.Focus()
            Exit Sub
        End If
        ' Net must be above 0 before saving.
        If Val(netamttxt.Text) <= 0 Then
            MsgBox("Total Should be greater than 0 ", MsgBoxStyle.Exclamation)
            invnotxt.Focus()
            Exit Sub
        End If
        If dttemp.Rows.Count <= 0 Then
            MsgBox("No items Entered ", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        ' The invoice number must be unique per supplier among purchase returns. An edit excludes
        ' its own entry.
        If ActionFlag <> "DELETE" Then
            Dim str As String = "select inv_no " & _
                                "from Inventory_Master where trans_type='PRT' and inv_no like '" & Replace(invnotxt.Text, "'", "''") & "' and acc_no= " & cmbAccount.SelectedValue.ToString
            If ActionFlag = "EDIT" Then
                str += " and Entry_no <> " & Val(txtEntryNo.Text)
            End If
            If GetRecordCount(str) > 0 Then
                MsgBox("Invoice No already entered", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        If SaveEntry() Then
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
                dttemp.Rows.Clear()
            End If
            ActionFlag = ""
            SetControls()
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            btnEdit.Enabled = True
            btnDel.Enabled = True
            LoadList()
        Else
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Function SaveEntry() As Boolean
        Dim cmd As OleDbCommand = cnnAcc.CreateCommand
        Dim cmdsub As OleDbCommand = cnnAcc.CreateCommand
        Dim cmdacc As OleDbCommand = cnnAcc.CreateCommand
        ' The builder starts without an adapter. It is attached to each adapter just before that
        ' adapter's Update.
        Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder
        Dim dAdapter As OleDbDataAdapter = New OleDbDataAdapter(cmd)
        Dim dAAdapter As OleDbDataAdapter = New OleDbDataAdapter(cmdsub)
        Dim dAccAdapter As OleDbDataAdapter = New OleDbDataAdapter(cmdacc)
        Dim dbTransact As OleDbTransaction
        Dim drow As DataRow, sRow As DataRow, paRow As DataRow
        Dim DsMaster As New DataSet
        Dim vchrnoint As Long = 0
        Dim unitprice As Single = 0
        Dim pTable As New DataTable
        Dim sqlstr As String
        Dim accno As Long = 27
        Dim pratio As Single = 1
        ' Val reads the formatted text boxes. CalcTotal and CalcNet write them without thousands
        ' separators so Val can read them.
        Dim parem As Single = Val(netamttxt.Text) - Val(totaltxt.Text)
        ' pratio spreads tax, additions and discount over the item cost. For example, total 1000
        ' and net 1100 give parem 100 and pratio 1.1.
        If parem <> 0 Then pratio = 1.0 + (parem / Val(totaltxt.Text))
        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' A zero entry number from SerialGetUpd is treated as a failure to get the next
            ' serial, and nothing is saved.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, vchrnoint, True)
            ' Str puts a leading space before positive numbers. Val ignores it when the number is
            ' read back.
            txtEntryNo.Text = Str(vchrnoint)
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                Dim mstr As String = "Unable to update Entry No, please try again "
                MsgBox(mstr, MsgBoxStyle.Information, "Error getting next No")
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag
            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    sqlstr = "Select * from " & TableMaster & " where Entry_no=? and trans_type like '" & TransType & "' "
                    cmd.CommandText = sqlstr
                    cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                    dAdapter.SelectCommand = cmd
                    dAdapter.Fill(DsMaster, TableMaster)
                    ' DsMaster is a fresh local DataSet, so Tables(0) is the master table just
                    ' filled.
                    If DsMaster.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        DsMaster.Tables.Clear()
                        Return False
                    End If
                    drow = DsMaster.Tables(TableMaster).NewRow
                    drow("Entry_no") = Val(txtEntryNo.Text)
                    drow("Voucher_no") = Trim(vchrnotxt.Text)
                    drow("trans_type") = TransType
                    ' This select is used to load the Acc_Trans columns so that NewRow has the
                    ' right schema for the new ledger rows.
                    cmdacc.CommandText = "select * from " & TableAcc & " where Pkey=0"
                    dAccAdapter.SelectCommand = cmdacc
                    dAccAdapter.Fill(DsMaster, TableAcc)
                    ' This loads the Inventory_Trans schema the same way for the new line rows.
                    cmdsub.CommandText = "select * from " & TableSub & " where pkey=0"
                    dAAdapter.SelectCommand = cmdsub
                    dAAdapter.Fill(DsMaster, TableSub)
                Else    'ActionFlag = "EDIT"
                    sqlstr = "Select * from " & TableMaster & " where Entry_no=? and trans_type like '" & TransType & "' "
                    cmd.CommandText = sqlstr
                    cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                    dAdapter.SelectCommand = cmd
                    dAdapter.Fill(DsMaster, TableMaster)

                    If DsMaster.Tables(0).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        DsMaster.Tables.Clear()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    drow = DsMaster.Tables(TableMaster).Rows(0)
                    cmdacc.CommandText = "select * from " & TableAcc & " where Trans_no=? and trans_type like '" & TransType & "' "
                    cmdacc.Parameters.AddWithValue("@Trans_no", Val(txtEntryNo.Text))
                    dAccAdapter.SelectCommand = cmdacc
                    dAccAdapter.Fill(DsMaster, TableAcc)
                    ' Existing ledger rows are marked deleted and fresh rows are added below.
                    ' Update therefore replaces the postings with DELETEs and INSERTs instead of
                    ' changing them.
                    For Each paRow In DsMaster.Tables(TableAcc).Rows
                        paRow.Delete()
                    Next
                    cmdsub.CommandText = "select * from " & TableSub & " where entry_no=? and trans_type like '" & TransType & "' "
                    cmdsub.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                    dAAdapter.SelectCommand = cmdsub
                    dAAdapter.Fill(DsMaster, TableSub)
                    ' The old lines are copied before they are marked deleted. pTable is the only
                    ' record of the previous quantities for the stock reversal after commit.
                    pTable = DsMaster.Tables(TableSub).Clone
                    CopyRows(DsMaster.Tables(TableSub), pTable)
                    ' Item lines are replaced the same way: every old line is deleted and every
                    ' grid row is inserted again.
                    For Each sRow In DsMaster.Tables(TableSub).Rows
                        sRow.Delete()
                    Next
                End If
                drow("party_name") = cmbAccount.Text
                ' Only the date part is stored, without the time.
                drow("Entry_Date") = DtptransDate.Value.Date
                drow("Amount") = Val(totaltxt.Text)
                drow("inv_no") = invnotxt.Text
                drow("Acc_No") = Val(cmbAccount.SelectedValue.ToString())
                ' Pay mode is stored as the combo index and restored by index in CheckNload.
                ' Reordering the combo items would change the meaning of saved rows.
                drow("Pay_mode") = cmbPayMode.SelectedIndex
                drow("Tax_Amt") = Val(taxtxt.Text)
                drow("Additions") = Val(additionstxt.Text)
                drow("Discount") = Val(discountxt.Text)
                drow("Amt_Action") = amt_action
                ' Only a new master row is added here. When editing, drow is already the loaded
                ' row and is updated in place.
                If ActionFlag = "NEW" Then DsMaster.Tables(TableMaster).Rows.Add(drow)

                For N As Integer = 0 To dttemp.Rows.Count - 1
                    sRow = DsMaster.Tables(TableSub).NewRow
                    sRow("Entry_no") = Val(txtEntryNo.Text)
                    sRow("prod_code") = dttemp.Rows(N)("Prod_code")
                    sRow("unit") = dttemp.Rows(N)("unit")
                    sRow("Rate") = dttemp.Rows(N)("Rate")
                    sRow("Quantity") = dttemp.Rows(N)("Quantity")
                    sRow("TaxRate") = dttemp.Rows(N)("Tax_Rate")
                    sRow("Price") = dttemp.Rows(N)("Price")
                    sRow("SL_no") = dttemp.Rows(N)("SL_no")
                    'Cost / price
                    If dttemp.Rows(N)("Quantity") <> 0 Then
                        unitprice = dttemp.Rows(N)("Amount") / dttemp.Rows(N)("Quantity")
                    Else
                        unitprice = dttemp.Rows(N)("Rate")
                    End If
                    ' Unit cost is the line's Amount / Quantity scaled by pratio. For example, 500
                    ' / 4 = 125, and 125 * 1.1 = 137.5.
                    unitprice *= pratio
                    sRow("Cost") = unitprice
                    sRow("trans_date") = DtptransDate.Value.Date
                    sRow("Trans_Type") = TransType
                    sRow("qty_action") = qty_action
                    sRow("pack_qty") = 1
                    DsMaster.Tables(TableSub).Rows.Add(sRow)
                Next

                If G_TaxSystem.ToUpper = "VAT" Or G_TaxSystem.ToUpper = "GST" Then
                    Dim amtDec As Decimal = 0
                    ' Under VAT or GST the main posting is net minus tax, and tax is posted as a
                    ' second row only when it is above 0. For example, net 1100 and tax 50 post
                    ' 1050 and 50.
                    amtDec += Val(netamttxt.Text) - Val(taxtxt.Text)
                    paRow = DsMaster.Tables(TableAcc).NewRow
                    paRow("trans_no") = Val(txtEntryNo.Text)
                    ' The supplier name is added to the narration only for index 1, when the
                    ' supplier is not the debit account.
                    sqlstr = "Purchase Inv #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    paRow("trans_Date") = DtptransDate.Value.Date
                    paRow("Vchr_no") = Trim(vchrnotxt.Text)
                    paRow("Amount") = amtDec
                    ' Narration is cut to its first 100 characters.
                    paRow("Narration") = Mid(sqlstr, 1, 100)
                    paRow("CrAcc_No") = accno
                    ' Pay mode index 1 ("Cash" in the combo list) debits account 1001. Any other
                    ' mode debits the selected supplier's account.
                    paRow("DrAcc_No") = IIf(cmbPayMode.SelectedIndex = 1, 1001, Val(cmbAccount.SelectedValue.ToString()))
                    paRow("Trans_Type") = TransType
                    DsMaster.Tables(TableAcc).Rows.Add(paRow)
                    If Val(taxtxt.Text) > 0 Then
                        paRow = DsMaster.Tables(TableAcc).NewRow
                        paRow("trans_no") = Val(txtEntryNo.Text)
                        sqlstr = "VAT  on Inv #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                        paRow("trans_Date") = DtptransDate.Value.Date
                        paRow("Vchr_no") = Trim(vchrnotxt.Text)
                        paRow("Amount") = Val(taxtxt.Text)
                        paRow("Narration") = Mid(sqlstr, 1, 100)
                        paRow("CrAcc_No") = 34
                        paRow("DrAcc_No") = IIf(cmbPayMode.SelectedIndex = 1, 1001, Val(cmbAccount.SelectedValue.ToString()))
                        paRow("Trans_Type") = TransType
                        DsMaster.Tables(TableAcc).Rows.Add(paRow)
                    End If
                Else
                    paRow = DsMaster.Tables(TableAcc).NewRow
                    paRow("trans_no") = Val(txtEntryNo.Text)
                    sqlstr = "Inv #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    paRow("trans_Date") = DtptransDate.Value.Date
                    paRow("Vchr_no") = Trim(vchrnotxt.Text)
                    paRow("Amount") = Val(netamttxt.Text)
                    paRow("Narration") = Mid(sqlstr, 1, 100)
                    paRow("DrAcc_No") = IIf(cmbPayMode.SelectedIndex = 1, 1001, Val(cmbAccount.SelectedValue.ToString()))
                    paRow("CrAcc_No") = accno
                    paRow("Trans_Type") = TransType
                    DsMaster.Tables(TableAcc).Rows.Add(paRow)
                End If
                ' Master, ledger and line updates share one transaction, so a failure in any of
                ' them rolls back all three.
                dbTransact = cnnAcc.BeginTransaction
                Try
                    cmdacc.Transaction = dbTransact
                    cmd.Transaction = dbTransact
                    cmdsub.Transaction = dbTransact
                    ' The builder is pointed at each adapter before its Update. The generated
                    ' insert, update and delete commands must match that adapter's select.
                    cb.DataAdapter = dAdapter
                    dAdapter.Update(DsMaster, TableMaster)
                    cb.DataAdapter = dAccAdapter
                    dAccAdapter.Update(DsMaster, TableAcc)
                    cb.DataAdapter = dAAdapter
                    dAAdapter.Update(DsMaster, TableSub)
                    dbTransact.Commit()
                    ' SaveEntry is set True right after Commit and before the stock updates. If
                    ' UpDateStock then throws, the Catch takes the first branch and skips
                    ' Rollback, because the transaction has already been committed.
                    SaveEntry = True
                    ' Stock changes run after the commit, outside the transaction, one RunSQLcmd
                    ' per line. A failure here leaves the voucher saved but stock only partly
                    ' adjusted.
                    If ActionFlag = "NEW" Then
                        UpDateStock(dttemp, False)
                    Else
                        ' When editing, the old lines copied into pTable are added back to stock
                        ' first. Then the current lines are subtracted, so only the net difference
                        ' remains.
                        UpDateStock(pTable, True)
                        UpDateStock(dttemp, False)
                    End If
                Catch ex As Exception
                    If SaveEntry Then
                        MsgBox("Stock Update failed..!" + vbCrLf + _
                                 ex.Message + "  " + _
                                 ex.Source.ToString + ex.TargetSite.ToString, _
                               MsgBoxStyle.Critical)
                    Else
                        dbTransact.Rollback()
                        MsgBox("Update failed..!" + vbCrLf + _
                                ex.Message + "  " + _
                                ex.Source.ToString + ex.TargetSite.ToString, _
                               MsgBoxStyle.Critical)
                        SaveEntry = False
                        ' Only a new entry took a serial number in this call. Only then is it
                        ' passed to SerialReset and the fields returned to <AUTO>.
                        If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                            SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text))
                            txtEntryNo.Text = ""
                            vchrnotxt.Text = "<AUTO>"
                        End If
                    End If
                End Try
            Case "DELETE"
                Me.BackColor = Color.Tomato
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + _
                    MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Deleting....!") = MsgBoxResult.Yes Then
                    dbTransact = cnnAcc.BeginTransaction
                    Try
                        cmdacc.Transaction = dbTransact
                        cmd.Transaction = dbTransact
                        cmdsub.Transaction = dbTransact
                        ' Lines go through the adapter so that pTable keeps their quantities.
                        ' After commit those quantities are added back to stock.
                        sqlstr = "Select * from " & TableSub & " where Entry_no=? and trans_type like '" & TransType & "' "
                        cmdsub.CommandText = sqlstr
                        cmdsub.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                        dAAdapter.SelectCommand = cmdsub
                        dAAdapter.Fill(DsMaster, TableSub)
                        pTable = DsMaster.Tables(TableSub).Clone
                        CopyRows(DsMaster.Tables(TableSub), pTable)
                        For Each sRow In DsMaster.Tables(TableSub).Rows
                            sRow.Delete()
                        Next
                        cb.DataAdapter = dAAdapter
                        dAAdapter.Update(DsMaster, TableSub)
                        ' Ledger and master rows are removed with direct DELETE commands inside
                        ' the same transaction.
                        sqlstr = "DELETE FROM " & TableAcc & " " & " WHERE trans_no=? and trans_type like '" & TransType & "' "
                        cmdacc.CommandText = sqlstr
                        cmdacc.Parameters.AddWithValue("@trans_no", Val(txtEntryNo.Text))
                        cmdacc.ExecuteNonQuery()
                        sqlstr = "DELETE FROM " & TableMaster & " " & " WHERE Entry_no=? and trans_type like '" & TransType & "' "
                        cmd.CommandText = sqlstr
                        cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                        cmd.ExecuteNonQuery()
                        dbTransact.Commit()
                        SaveEntry = True
                        UpDateStock(pTable, True)
                        dttemp.Rows.Clear()
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        dbTransact.Rollback()
                        MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                        SaveEntry = False
                    End Try
                Else
                    SaveEntry = False
                End If
                ' This restores the colour kept in Tag after the red background shown during the
                ' delete prompt.
                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default
        End Select
        Me.Cursor = Cursors.Default
        dAAdapter.Dispose()
        dAdapter.Dispose()
        dAccAdapter.Dispose()
        cmd.Dispose()
        cmdsub.Dispose()
        cmdacc.Dispose()
        DsMaster.Dispose()
        cb.Dispose()
        paRow = Nothing : drow = Nothing : sRow = Nothing
    End Function

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub
    Private Sub ClearScreen()
        dttemp.Rows.Clear()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        taxtxt.Text = ""
        discountxt.Text = ""
        invnotxt.Text = ""
        netamttxt.Text = ""
        totaltxt.Text = ""
        additionstxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
        cmbAccount.SelectedIndex = -1
        cmbPayMode.SelectedIndex = -1
    End Sub
    Private Sub InitialiseControls()
        ItemNametxt.Text = ""
        pratetxt.Text = ""
        pricetxt.Text = ""
        amounttxt.Text = ""
        qtytxt.Text = ""
        Unittxt.Text = ""
        codetxt.Text = ""
        drow = Nothing
        btnSave.Text = "Save"
    End Sub
    Private Sub SetControls()
        Select Case ActionFlag
            Case ""
                Panelitemsearch.Enabled = False
                Panelmain.Enabled = False
                btnnew.Enabled = True
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnAbort.Enabled = False
                btnDel.Enabled = False
                btnEdit.Enabled = False
                Panelnavig.Enabled = True
            Case "NEW"
                Panelitemsearch.Enabled = True
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                ' The placeholder is replaced by the serial number on save.
                vchrnotxt.Text = "<Auto>"
                cmbPayMode.SelectedIndex = 0
                Panelnavig.Enabled = False
            Case "EDIT"
                Panelitemsearch.Enabled = True
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                Panelnavig.Enabled = False
        End Select
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        If dttemp.Rows.Count > 0 And ActionFlag <> "" Then
            If MsgBox("Close without saving changes ", MsgBoxStyle.YesNo + _
              MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) _
            = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        ' The form is reset and the list reloaded whether the delete succeeded or was cancelled.
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList()
    End Sub

    Private Sub dgList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If ActionFlag <> "" Then Exit Sub
            Dim pentryNo As String = dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString
            If Isempty(pentryNo) Then Exit Sub
            CheckNload(pentryNo)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Function CheckNload(ByVal ENoStr As String) As Boolean
        'Loads entry based on EntryNo
        Dim dTable As New DataTable
        Dim prow, dRow As DataRow
        Dim tcost As Decimal = 0
        On Error GoTo ErrHandl
        Me.Cursor = Cursors.WaitCursor

        InitialiseControls()
        dttemp.Rows.Clear()
        ' Val turns non-numeric text into 0, so such input ends in "Not Found".
        dTable = GetDatatable("SELECT * from Inventory_Master where Entry_no=" & Val(ENoStr) & " and trans_type like '" & TransType & "' ", cnnAcc)
        If dTable.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            dTable = Nothing
            Return False
        End If
        dRow = dTable.Rows(0)
        txtEntryNo.Text = Str(dRow("entry_no"))
        vchrnotxt.Text = dRow("Voucher_no")
        DtptransDate.Value = dRow("Entry_Date")
        cmbAccount.SelectedValue = dRow("acc_No")
        invnotxt.Text = dRow("inv_no")
        cmbPayMode.SelectedIndex = dRow("Pay_mode")
        additionstxt.Text = dRow("Additions")
        discountxt.Text = dRow("Discount")
        taxtxt.Text = dRow("Tax_Amt")

        Dim sdTable As New DataTable
        sdTable = GetDatatable("SELECT * from Inventory_Trans where Entry_no=" & Val(ENoStr) & " and trans_type like '" & TransType & "' order by sl_no", cnnAcc)
        For Each trow As DataRow In sdTable.Rows
            prow = dttemp.NewRow
            prow("Prod_code") = trow("prod_code")
            prow("prod_name") = GetProdName(trow("prod_code"), "")
            prow("Quantity") = trow("Quantity")
            prow("Rate") = trow("Rate")
            prow("Unit") = trow("Unit")
            ' Amount is recomputed as rate times quantity and is not read from the stored line.
            prow("Amount") = trow("Rate") * trow("Quantity")
            prow("Tax_Rate") = trow("TaxRate")
            prow("price") = trow("Price")
            prow("Sl_no") = trow("sl_no")
            tcost += prow("Amount")
            dttemp.Rows.Add(prow)
            CheckNload = True
        Next
        Me.Cursor = Cursors.Default
        CheckNload = True
        ' CalcTotal renumbers the lines and sets the total. CalcNet then adds the loaded tax,
        ' additions and discount.
        CalcTotal()
        CalcNet()
        ' Edit and Delete are enabled only when a voucher number was loaded.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        dTable.Dispose()
        sdTable.Dispose()

        Exit Function

' Type mismatch errors (13) are skipped silently. Any other error is shown and loading continues
' with the next statement.
ErrHandl:
        'Error handling

        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Description)
        Resume Next
    End Function


    Private Sub ItemNametxt_Click(sender As Object, e As EventArgs) Handles ItemNametxt.Click
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs)
        dgList.FirstDisplayedScrollingRowIndex = e.NewValue
    End Sub

    Private Sub searchtxt_Click(sender As Object, e As EventArgs) Handles searchtxt.Click
    End Sub

    ''' <summary>
    ''' Every keystroke runs the list query again.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        LoadList(searchtxt.Text)
    End Sub

    Private Sub codetxt_Click(sender As Object, e As EventArgs) Handles codetxt.Click
    End Sub

    Private Sub costtxt_Click(sender As Object, e As EventArgs) Handles pratetxt.Click
    End Sub

    Private Sub pricetxt_Click(sender As Object, e As EventArgs) Handles pricetxt.Click
    End Sub

    Private Sub opstocktxt_Click(sender As Object, e As EventArgs) Handles qtytxt.Click
    End Sub

    Private Sub reordertxt_Click(sender As Object, e As EventArgs) Handles amounttxt.Click
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        ExporttoExcelDG("Items", dgList, 0)
    End Sub

    Private Sub codetxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Not Isempty(codetxt.Text) Then
                ' Validation is switched off while Enter loads the product. Moving focus to qtytxt
                ' raises codetxt.Validating, which would check the code again.
                isProdValidationNeeded = False
                If Not CheckNLoadprodDet(codetxt.Text) Then
                    isProdValidationNeeded = True
                    prodhelp()
                    Exit Sub
                End If
                isProdValidationNeeded = True
            Else
                prodhelp()
            End If
        End If
    End Sub
    Private Sub prodhelp()
        HelpProducts(codetxt.Text, Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            CheckNLoadprodDet(codetxt.Text)
        End If
    End Sub
    Private Function CheckNLoadprodDet(prodcode) As Boolean
        'Check Item exists
        If checks.ProductCheck(codetxt.Text, "E", True) Then
            ' Inactive products are refused. A code that is not found also returns the default
            ' False.
            If checks.ProductDetails.Inactive Then Return False
            ItemNametxt.Text = checks.ProductDetails.prod_name
            pricetxt.Text = checks.ProductDetails.price
            Unittxt.Text = checks.ProductDetails.unit
            codetxt.Text = checks.ProductDetails.prod_code
            ' The purchase rate falls back to the product cost when prate is 0.
            pratetxt.Text = IIf(checks.ProductDetails.prate = 0, checks.ProductDetails.cost, checks.ProductDetails.prate)
            pratetxt.Tag = checks.ProductDetails.TaxRate
            If qtytxt.Enabled Then qtytxt.Focus()
            Return True
        End If
    End Function

    Private Sub qtytxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles qtytxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Val(qtytxt.Text) > 0 Then
                If pratetxt.Enabled Then pratetxt.Focus()
            End If
        End If
    End Sub

    Private Sub qtytxt_TextChanged(sender As Object, e As EventArgs) Handles qtytxt.TextChanged
        calcitemtot()
    End Sub

    Private Sub pratetxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pratetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Val(pratetxt.Text) > 0 Then
                If pricetxt.Enabled Then pricetxt.Focus()
            End If
        End If
    End Sub

    Private Sub pricetxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pricetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Call AppendItem()
        End If
    End Sub

    Private Sub pratetxt_TextChanged(sender As Object, e As EventArgs) Handles pratetxt.TextChanged
        calcitemtot()
    End Sub
    Private Sub calcitemtot()
        ' Commas are removed from the format because Val stops at the first comma. "1,234.50"
        ' would read back as 1.
        amounttxt.Text = Format(Val(qtytxt.Text) * Val(pratetxt.Text), Amountformat.Replace(",", ""))
    End Sub

    Private Sub AppendItem()
        Dim bnew As Boolean
        If Val(qtytxt.Text) <= 0 Then
            MsgBox("Quantity is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Val(pratetxt.Text) <= 0 Then
            MsgBox("Rate is required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A missing selling price only warns. The item is still added.
        If Val(pricetxt.Text) <= 0 Then
            MsgBox("Selling Price is required", MsgBoxStyle.Exclamation)
        End If
        ' An activerow still in the table is a line picked with the grid's Edit image, and its fields are
        ' overwritten in place. Otherwise a new row is added.
        If activerow Is Nothing OrElse activerow.RowState = DataRowState.Detached Then
            activerow = dttemp.NewRow
            bnew = True
        End If
        activerow("prod_code") = codetxt.Text
        activerow("prod_name") = ItemNametxt.Text
        activerow("Quantity") = Val(qtytxt.Text)
        activerow("unit") = Unittxt.Text
        activerow("rate") = Val(pratetxt.Text)
        activerow("price") = Val(pricetxt.Text)
        activerow("amount") = Val(amounttxt.Text)
        ' The tax rate travels in pratetxt.Tag from the product lookup into the line.
        activerow("tax_rate") = pratetxt.Tag
        If bnew = True Then dttemp.Rows.Add(activerow)
        InitialiseControls()
        activerow = Nothing
        CalcTotal()
        codetxt.Focus()
        dgEntry.FirstDisplayedScrollingRowIndex = dgEntry.Rows.Count - 1
    End Sub
    Private Sub CalcTotal()
        Dim pAmt As Decimal = 0
        Dim i As Integer = 1
        For Each drow As DataRow In dttemp.Rows
            ' sl_no is renumbered 1..n on every total, so numbers close up after a delete. The
            ' grid's Edit lookup selects rows by this number.
            drow("sl_no") = i
            i = i + 1
            pAmt += drow("Amount")
        Next
        totaltxt.Text = Format(pAmt, Amountformat.Replace(",", ""))
        CalcNet()
    End Sub
    Private Sub CalcNet()
        Dim parem As New Decimal
        ' Net equals total plus additions plus tax minus discount. For example, 1000 + 80 + 50 -
        ' 30 = 1100.
        parem = Val(totaltxt.Text) + Val(additionstxt.Text) + Val(taxtxt.Text) - Val(discountxt.Text)
        netamttxt.Text = Format(parem, Amountformat.Replace(",", ""))
    End Sub
    Private Sub frmpurchase_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        setGrid()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit reloads the voucher from the database first, so any unsaved changes in the grid are
        ' discarded.
        CheckNload(txtEntryNo.Text)
        InitialiseControls()
        ActionFlag = "EDIT"
        SetControls()
        codetxt.Focus()
    End Sub

    Private Sub dgEntry_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgEntry.CellBeginEdit
        ' Grid cells can be edited only while a new or edited voucher is open.
        If ActionFlag = "" Then e.Cancel = True
    End Sub

    Private Sub btnAdd_Click_1(sender As Object, e As EventArgs) Handles btnAdd.Click
        AppendItem()
    End Sub

    Private Sub codetxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles codetxt.Validating
        If isProdValidationNeeded = True AndAlso Not Isempty(codetxt.Text) Then
            If Not checks.ProductCheck(codetxt.Text, "E", True) Then
                codetxt.Text = ""
            End If
        End If
    End Sub

    Private Sub dgEntry_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNEDIT") Then
                If ActionFlag = "" Then
                    MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Dim sl As Integer = dgEntry("sl_no", e.RowIndex).Value
                If sl > 0 Then
                    Dim drows() As DataRow = dttemp.Select("sl_no=" & sl)
                    If drows.Length > 0 Then
                        activerow = drows(0)
                        codetxt.Text = activerow("prod_code")
                        ItemNametxt.Text = activerow("prod_name")
                        qtytxt.Text = activerow("Quantity")
                        Unittxt.Text = activerow("unit")
                        pratetxt.Text = activerow("rate")
                        pricetxt.Text = activerow("price")
                        pratetxt.Tag = activerow("tax_rate")
                        qtytxt.Focus()
                    End If
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNDEL") Then
                If ActionFlag = "" Then
                    MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If MsgBox("Delete " & dgEntry("prod_name", e.RowIndex).Value, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    CType(dgEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Delete()
                    ' AcceptChanges drops the removed row from dttemp at once. Later loops then
                    ' see only live rows.
                    dttemp.AcceptChanges()
                    CalcTotal()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub taxtxt_TextChanged(sender As Object, e As EventArgs) Handles taxtxt.TextChanged
        CalcNet()
    End Sub

    Private Sub additionstxt_TextChanged(sender As Object, e As EventArgs) Handles additionstxt.TextChanged
        CalcNet()
    End Sub

    Private Sub discountxt_TextChanged(sender As Object, e As EventArgs) Handles discountxt.TextChanged
        CalcNet()
    End Sub
    Private Sub UpDateStock(ByVal dTable As DataTable, ByVal IsAdd As Boolean)
        Dim DsMaster As New DataSet
        Dim drow As DataRow
        Dim strsql As String
        Dim prate As Single = 0
        Dim qty As Double = 0
        Dim ratio As Single = 1
        ' IsAdd adds the quantities back to stock. Otherwise they are subtracted, since a return
        ' takes goods out.
        If IsAdd Then
            For Each drow In dTable.Rows
                prate = drow("rate")
                qty = drow("Quantity")
                strsql = "update products set quantity=quantity + " & qty & " where prod_code='" & Replace(drow("prod_code").ToString, "'", "''") & "'"
                RunSQLcmd(strsql)
            Next
        Else
            For Each drow In dTable.Rows
                prate = drow("rate")
                qty = drow("Quantity")
                strsql = "update products set quantity=quantity - " & qty & " where prod_code='" & Replace(drow("prod_code").ToString, "'", "''") & "'"
                RunSQLcmd(strsql)
            Next
        End If
    End Sub
    Private Sub dgList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellContentClick

    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
    End Sub

    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub

    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub

    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        ' The nearest lower entry number comes first in descending order. A result of 0 leaves the
        ' current voucher shown.
        NavigateTo("Select  entry_no from Inventory_Master where entry_no < " & Val(txtEntryNo.Text) & " and trans_type like '" & TransType & "' order by entry_no desc; ")
    End Sub

    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        ' The nearest higher entry number comes first in ascending order.
        NavigateTo("Select  entry_no from Inventory_Master where entry_no > " & Val(txtEntryNo.Text) & " and trans_type like '" & TransType & "' order by entry_no ; ")
    End Sub
    Private Sub NavigateTo(ByVal SQuery As String)
        Dim vchrnoint As Long
        vchrnoint = GetNavigNo(SQuery)
        If vchrnoint <> 0 Then
            If CheckNload(vchrnoint) Then
                btnEdit.Enabled = True
                btnDel.Enabled = btnEdit.Enabled
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        prodhelp()
    End Sub
End Class
