Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    Private Sub frmBilling_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   This event is triggered when the form is closing ..we are using this
    '   event to Dispose the DataSet
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub frmBill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The DataSet is released once the form has closed, so the form must not be reopened on
        ' this same instance and expect DsMaster to still be usable.
        DsMaster.Dispose()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   This event Responds to Enter Key and Escape Key
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub frmBilling_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Keys.Enter and the carriage-return character both have code 13, so this tests for the
        ' Enter key; pressing Enter in a TextBox is swallowed and sent on as Tab, moving focus to
        ' the next control in tab order, while Enter on any other control passes through
        ' untouched.
        If Asc(e.KeyChar) = Keys.Enter Then
            If TypeOf Me.ActiveControl Is TextBox Then
                e.Handled = True
                System.Windows.Forms.SendKeys.Send("{Tab}")
            End If
        Else
            ' Every other typed character is upper-cased before the control receives it, so "abc"
            ' is entered as "ABC"; digits and symbols come back unchanged.
            e.KeyChar = UCase(e.KeyChar)
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   This Controls the Load Event which Sets the Form
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub frmBilling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The theme is applied first so the fixed button colours and transparent navigation
        ' buttons set below override whatever colours it gave them.
        ThemeSet(Me, G_BackColor, G_FontColor)

        btnAbort.BackColor = G_tbrbtncolor6
        btnnew.BackColor = G_tbrbtncolor6
        btnSave.BackColor = G_tbrbtncolor6
        btnDel.BackColor = G_tbrbtncolor6
        btnEdit.BackColor = G_tbrbtncolor6
        btnPrint.BackColor = G_tbrbtncolor6
        btnAdd.BackColor = G_tbrbtncolor6
        btnOKC.BackColor = G_tbrbtncolor6

        btnmoveFirst.BackgroundImage = My.Resources.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent

        ' CreateGrid must run before anything fills dttemp, because it defines the columns the
        ' item rows use and binds them to dgEntry.
        Call InitialiseControls()
        Call CreateGrid()

        Call LoadList()
        Call LoadAccounts()

        ' The loading flag is cleared only after the bill list and all combo boxes are filled, so
        ' anything that reads it during those steps still sees the form as loading.
        isformloading = False

        Call SetControls()
        Call Loaditems()
        isStartup = False
        lbluserlog.Text = ""
        partytxt.Text = ""
        grpTender.Visible = False
    End Sub

    Private Sub CreateGrid()

        ' Clearing first lets this run more than once, since adding a column name that already
        ' exists in a DataTable throws.
        dttemp.Columns.Clear()
        dttemp.Columns.Add("sl_no", Type.GetType("System.Int16"))
        dttemp.Columns.Add("item_id", Type.GetType("System.String"))
        dttemp.Columns.Add("item_name", Type.GetType("System.String"))
        dttemp.Columns.Add("Qty", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Charge_Cash", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Charge_Bank", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Cost_Cash", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Cost_Bank", Type.GetType("System.Decimal"))
        ' These three columns hold the acc_no of the bank accounts picked for the charge, the cost
        ' and the payment.
        dttemp.Columns.Add("Charge_BankAccNo", Type.GetType("System.Int32"))
        dttemp.Columns.Add("Cost_BankAccNo", Type.GetType("System.Int32"))
        dttemp.Columns.Add("Pay_BankAccNo", Type.GetType("System.Int32"))
        dttemp.Columns.Add("TransferLater", Type.GetType("System.Boolean"))
        dttemp.Columns.Add("Notes", Type.GetType("System.String"))
        dttemp.Columns.Add("RecMode", Type.GetType("System.Int16"))

        ' Bind the table with the Datagrid
        dgEntry.Columns.Clear()
        ' dgEntry's columns are cleared before binding so its columns are generated only from
        ' dttemp.
        dgEntry.DataSource = dttemp

        ' item_id is hidden but stays in each row for use by code that reads dttemp.
        dgEntry.Columns("item_id").Visible = False

        dgEntry.Columns("item_name").HeaderText = "Service"

        dgEntry.Columns("item_name").Width = 200
        dgEntry.Columns("Qty").Width = 50
        dgEntry.Columns("sl_no").Width = 50
        dgEntry.Columns("Notes").Width = 150

        dgEntry.Columns("sl_no").HeaderText = "SL#"

        dgEntry.Columns("Qty").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("Charge_Cash").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("Charge_Bank").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("Cost_Cash").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("Cost_Bank").DefaultCellStyle.Format = Amountformat

        dgEntry.Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgEntry.Columns("Charge_Cash").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgEntry.Columns("Cost_Cash").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgEntry.Columns("Charge_Bank").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgEntry.Columns("Cost_Bank").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Qty is formatted above but kept out of view.
        dgEntry.Columns("Qty").Visible = False

        Dim btnEditColumn As New DataGridViewImageColumn
        btnEditColumn.HeaderText = "Edit"
        btnEditColumn.Name = "btnEdit"
        btnEditColumn.Image = My.Resources.Resources.editj
        ' The image columns are inserted after binding at positions 0 and 1, so Edit is leftmost,
        ' Del second, and the bound columns start at index 2.
        Me.dgEntry.Columns.Insert(0, btnEditColumn)
        btnEditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        Dim btnDeleteColumn As New DataGridViewImageColumn
        btnDeleteColumn.HeaderText = "Del"
        btnDeleteColumn.Name = "btnDel"
        btnDeleteColumn.Image = My.Resources.Resources.closej
        Me.dgEntry.Columns.Insert(1, btnDeleteColumn)
        btnDeleteColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
    End Sub

    Public Sub LoadList()
        Dim strSql As String
        Dim victr As String

        Me.Cursor = Cursors.WaitCursor
        ' Quotes, % and * are stripped and the cleaned text is written back to the box, so the
        ' value placed in the LIKE pattern cannot close the quoted string or add wildcards; "ab'c"
        ' searches for "abc".
        searchtxt.Text = searchtxt.Text.Replace("'", "")
        searchtxt.Text = searchtxt.Text.Replace("%", "")
        searchtxt.Text = searchtxt.Text.Replace("*", "")

        victr = ""
        ' With no search text the WHERE clause stays empty and every bill is listed; otherwise a
        ' bill matches when the text appears anywhere in the party name, phone, voucher number or
        ' notes.
        If Not Isemptyol(searchtxt.Text) Then
            victr = " where party_name like '%" & searchtxt.Text & "%' or Phone_no like '%" & searchtxt.Text & "%' or vchrno like '%" & searchtxt.Text & "%' or notes like '%" & searchtxt.Text & "%'"
        End If

        ' Bills are listed newest first, by descending entry number.
        strSql = "Select VchrNo , entry_date , Charge,Cost,party_name,Phone_no,Entry_no,pkey from Bills " & victr & " order by entry_No desc"

        dgList.Columns.Clear()
        dtlist = GetDatatableOL(strSql, cnnAcc)
        dgList.DataSource = dtlist

        dgList.Columns("entry_date").HeaderText = "Bill Date"
        dgList.Columns("VchrNo").HeaderText = "Vchr No"
        dgList.Columns("VchrNo").Width = 40
        dgList.Columns("party_name").Width = 150
        dgList.Columns("Charge").Width = 70
        dgList.Columns("Charge").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Charge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgList.Columns("Cost").Width = 70
        dgList.Columns("Cost").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' pkey and Entry_no stay in dtlist for identifying the selected bill but are hidden from
        ' the user.
        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True
        dgList.Columns("Entry_no").Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passing True refreshes only the customer list and leaves the bank combos and their
    ''' selections as they are.
    ''' </summary>
    Private Sub LoadAccounts(Optional isCustOnly As Boolean = False)

        If Not isCustOnly Then
            ' The same query runs three times so each combo gets its own DataTable; combos bound
            ' to one shared table would share a currency manager and move their selections
            ' together.
            dtBankSC = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
            dtBankCost = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
            dtBankPay = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
            cmbRecBankAc.DisplayMember = "acc_name"
            cmbRecBankAc.ValueMember = "acc_No"
            cmbRecBankAc.DataSource = dtBankCost
            ' When exactly one bank account exists it is preselected; with zero or several, index
            ' -1 leaves the combo blank so the user must choose.
            cmbRecBankAc.SelectedIndex = CInt(IIf(dtBankCost.Rows.Count = 1, 0, -1))

            cmbPayBankAc.DisplayMember = "acc_name"
            cmbPayBankAc.ValueMember = "acc_No"
            cmbPayBankAc.DataSource = dtBankPay
            cmbPayBankAc.SelectedIndex = CInt(IIf(dtBankPay.Rows.Count = 1, 0, -1))
        End If

        dtCustomer = GetDatatable("select acc_name ,acc_no,Phone from accounts where grp_code=15 order by acc_name", cnnAcc)
        cmbCustomer.DisplayMember = "acc_name"
        cmbCustomer.ValueMember = "acc_No"
        cmbCustomer.DataSource = dtCustomer
        ' No customer is preselected, which is why Save checks SelectedIndex when credit is
        ' ticked.
        cmbCustomer.SelectedIndex = -1

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Any non-zero amount left in the entry boxes means an item was typed but not added to the
        ' list; Val reads only the leading number, so "12a" counts as 12 and blank text as 0.
        If Val(chargeCashtxt.Text) > 0 Or Val(chargeBanktxt.Text) > 0 Or Val(costCashtxt.Text) > 0 Or Val(CostBanktxt.Text) > 0 Then
            MsgBox("Please Click Add to List buton first", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If chkcredit.Checked And cmbCustomer.SelectedIndex < 0 Then
            MsgBox("Please Select a customer", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Isempty(Phonetxt.Text) Then
            MsgBox("Please input Mobile Number", MsgBoxStyle.Exclamation)
            Phonetxt.Focus()
            Exit Sub
        End If

        ' A delete may proceed with an empty item list; every other action needs at least one row
        ' in dttemp.
        If ActionFlag <> "DELETE" Then
            If dttemp.Rows.Count <= 0 Then
                MsgBox("List is Empty", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        If SaveEntry() Then
            ' Whether this was a delete is captured before ActionFlag is reset below, so the
            ' button states can still depend on it.
            Dim isDeleted As Boolean = (ActionFlag = "DELETE")
            ' After a delete the entry controls are cleared.
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
            End If
            ' The tender panel appears after a normal save but stays hidden after a delete, and
            ' Edit, Delete and Print are left enabled only when a bill still exists.
            grpTender.Visible = Not isDeleted
            ActionFlag = ""
            Call SetControls()
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            btnEdit.Enabled = Not isDeleted
            btnDel.Enabled = Not isDeleted
            btnPrint.Enabled = Not isDeleted
            ' The search box is cleared so the reload lists every bill, including the one just
            ' saved.
            searchtxt.Text = ""
            LoadList()
        Else
            ' On a failed save the Save button stays enabled so the user can correct the entry and
            ' try again.
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
