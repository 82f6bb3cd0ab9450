Imports System.Data.OleDb
''' <summary>
''' Stock adjustment (ADJ): lines of products with a quantity to add (positive) or take out
''' (negative), kept in Inventory_Master / Inventory_Trans and applied to products.quantity.
''' </summary>
Public Class frmStockAdj
    Private Const TableMaster As String = "Inventory_Master"
    Private Const TableSub As String = "Inventory_Trans"
    Private Const TransType As String = "ADJ"
    Private Const VchrField As String = "ADJ_NO"
    Dim ActionFlag As String = ""
    Dim isformloading As Boolean = True
    Dim activerow As DataRow
    Dim dttemp As New DataTable

    Private Sub frmStockAdj_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub frmStockAdj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        ' The column order matters. CheckNload and AppendItem add rows by position as sl_no,
        ' prod_code, prod_name, Unit, Quantity, Cost.
        dttemp.Columns.Add("sl_no", Type.GetType("System.Int16"))
        dttemp.Columns.Add("prod_code", Type.GetType("System.String"))
        dttemp.Columns.Add("prod_name", Type.GetType("System.String"))
        dttemp.Columns.Add("Unit", Type.GetType("System.String"))
        dttemp.Columns.Add("Quantity", Type.GetType("System.Decimal"))
        dttemp.Columns.Add("Cost", Type.GetType("System.Decimal"))
        dgEntry.DataSource = dttemp
        Dim btnDelCol As New DataGridViewImageColumn
        btnDelCol.HeaderText = "Del"
        btnDelCol.Name = "btnDel"
        btnDelCol.Image = My.Resources.closej
        ' The Del image column goes in front of the bound data columns.
        dgEntry.Columns.Insert(0, btnDelCol)
        ' Lines cannot be typed into the grid. They are added through the entry boxes and removed
        ' with the Del image.
        dgEntry.ReadOnly = True
        ' The flag is cleared before LoadList, because LoadList exits while it is set.
        isformloading = False
        LoadList()
        SetControls()
    End Sub

    Sub LoadList()
        If isformloading Then Exit Sub
        ' The LIKE pattern has no wildcard, so it matches only rows of this voucher type.
        Dim SqList As String = "Select Voucher_no,Entry_Date,notes,Entry_no from Inventory_Master where trans_type like '" & TransType & "'"
        ' The search text is wrapped in % for a contains match. It is passed twice, once for each
        ' placeholder.
        Dim mstr As String = "%" & searchtxt.Text & "%"
        ' Clearing the columns lets the grid rebuild them from the new table before the headers
        ' are renamed.
        dgList.Columns.Clear()
        If Isempty(searchtxt.Text) Then
            dgList.DataSource = GetDatatable(SqList & " order by Entry_no desc", cnnAcc)
        Else
            dgList.DataSource = GetDatatable(SqList & " and (Voucher_no like ? or notes like ?) order by Entry_no desc", cnnAcc, mstr, mstr)
        End If
        dgList.Columns("Voucher_no").HeaderText = "Vchr No"
        dgList.Columns("Entry_Date").HeaderText = "Date"
        ' Entry_no is hidden but is still read by dgList_CellClick to load the voucher.
        dgList.Columns("Entry_no").Visible = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If checks.CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If dttemp.Rows.Count <= 0 Then
            MsgBox("No items Entered ", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        If Not SaveEntry() Then Exit Sub
        ' After saving, the form returns to browse mode with the saved voucher still shown.
        ' SetControls disables Edit and Delete, so they are enabled again here.
        ActionFlag = ""
        SetControls()
        btnEdit.Enabled = True
        btnDel.Enabled = True
        LoadList()
    End Sub

    ''' <summary>
    ''' Writes the adjustment in one transaction; products.quantity follows after the commit, as in
    ''' the other stock vouchers. An edit or delete first takes back the stored lines.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Dim cmd As OleDbCommand = cnnAcc.CreateCommand
        Dim cmdsub As OleDbCommand = cnnAcc.CreateCommand
        Dim cb As New OleDbCommandBuilder
        Dim dAdapter As New OleDbDataAdapter(cmd)
        Dim dAAdapter As New OleDbDataAdapter(cmdsub)
        Dim ds As New DataSet, drow As DataRow, sRow As DataRow, dbTransact As OleDbTransaction
        Dim IDNo As Long = 0
        ' The stored lines are read before anything changes, with the sign put back from
        ' qty_action. For example, a stored Quantity of 5 with qty_action -1 reads as -5. An edit
        ' or delete takes these quantities back out of stock after the commit.
        Dim OldLines As DataTable = GetDatatable("select prod_code, Quantity * qty_action as Quantity from " & TableSub & " where entry_no=? and trans_type like '" & TransType & "'", cnnAcc, Val(txtEntryNo.Text))
        If ActionFlag = "NEW" Then
            ' The code then reads IDNo as the new entry number. A result of 0 is treated as a
            ' failure to get the next serial, and nothing is saved.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, IDNo, True)
            ' Str puts a leading space before positive numbers. Val ignores it when the number is
            ' read back.
            txtEntryNo.Text = Str(IDNo)
            If IDNo = 0 Then
                vchrnotxt.Text = "<AUTO>"
                MsgBox("Unable to update Entry No, please try again ", MsgBoxStyle.Information, "Error getting next No")
                Return False
            End If
        End If
        cmd.CommandText = "Select * from " & TableMaster & " where Entry_no=? and trans_type like '" & TransType & "'"
        ' This parameter stays attached to cmd. The DELETE branch changes only CommandText, so its
        ' DELETE reuses the same Entry_no value.
        cmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
        cmdsub.CommandText = "Select * from " & TableSub & " where Entry_no=? and trans_type like '" & TransType & "'"
        ' The line DELETE in the DELETE branch reuses this parameter in the same way.
        cmdsub.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
        Select Case ActionFlag
            Case "NEW", "EDIT"
                dAdapter.Fill(ds, TableMaster)
                dAAdapter.Fill(ds, TableSub)
                If ActionFlag = "NEW" Then
                    drow = ds.Tables(TableMaster).NewRow
                    drow("Entry_no") = Val(txtEntryNo.Text)
                    drow("Voucher_no") = Trim(vchrnotxt.Text)
                    drow("trans_type") = TransType
                Else
                    ' An edit whose master row is no longer found is refused before anything is
                    ' written.
                    If ds.Tables(TableMaster).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        Return False
                    End If
                    drow = ds.Tables(TableMaster).Rows(0)
                    ' Old lines are marked deleted and every grid row is added again below. Update
                    ' therefore replaces the lines with DELETEs and INSERTs instead of changing
                    ' them.
                    For Each sRow In ds.Tables(TableSub).Rows
                        sRow.Delete()
                    Next
                End If
                Dim Total As Decimal = 0
                For Each rw As DataRow In dttemp.Rows
                    sRow = ds.Tables(TableSub).NewRow
                    sRow("Entry_no") = Val(txtEntryNo.Text)
                    sRow("prod_code") = rw("prod_code")
                    sRow("unit") = rw("unit")
                    ' The quantity is stored without its sign, and the sign goes into qty_action.
                    ' For example, -3 is stored as Quantity 3 with qty_action -1. A zero never
                    ' reaches here because AppendItem rejects it.
                    sRow("Quantity") = Math.Abs(rw("Quantity"))
                    sRow("qty_action") = Math.Sign(rw("Quantity"))
                    sRow("Rate") = rw("Cost")
                    sRow("Cost") = rw("Cost")
                    sRow("SL_no") = rw("sl_no")
                    sRow("trans_date") = DtptransDate.Value.Date
                    sRow("Trans_Type") = TransType
                    sRow("pack_qty") = 1
                    ds.Tables(TableSub).Rows.Add(sRow)
                    ' Total is a signed value. For example, +2 at cost 10 and -3 at cost 5 give 20
                    ' - 15 = 5.
                    Total += rw("Quantity") * rw("Cost")
                Next
                drow("Entry_Date") = DtptransDate.Value.Date
                drow("party_name") = "Stock Adjustment"
                drow("notes") = notestxt.Text
                drow("Amount") = Total
                drow("Cost_Amount") = Total
                drow("Amt_Action") = 1
                ' Only a new master row is added. When editing, drow is the loaded row and is
                ' updated in place.
                If ActionFlag = "NEW" Then ds.Tables(TableMaster).Rows.Add(drow)
                dbTransact = cnnAcc.BeginTransaction
                Try
                    cmd.Transaction = dbTransact
                    cmdsub.Transaction = dbTransact
                    ' The builder is pointed at each adapter before its Update, so the generated
                    ' commands match that adapter's select.
                    cb.DataAdapter = dAdapter
                    dAdapter.Update(ds, TableMaster)
                    cb.DataAdapter = dAAdapter
                    dAAdapter.Update(ds, TableSub)
                    dbTransact.Commit()
                    ' The result is set only after Commit. The stock updates below run outside the
                    ' transaction, one command per line.
                    SaveEntry = True
                Catch ex As Exception
                    dbTransact.Rollback()
                    MsgBox("Update failed..!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    If ActionFlag = "NEW" Then
                        ' Only a new entry took a serial number in this call, so only then is it
                        ' handed back and the fields returned to <AUTO>.
                        SerialReset("SERIAL", VchrField, IDNo)
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                    Return False
                End Try
                ' An edit first takes out the old signed lines and then adds the current ones, so
                ' only the difference remains. For example, old +5 and new +3 apply -5 and then
                ' +3, a net change of -2.
                If ActionFlag = "EDIT" Then UpDateStock(OldLines, -1)
                UpDateStock(dttemp, 1)
            Case "DELETE"
                ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Deleting....!") <> MsgBoxResult.Yes Then Return False
                dbTransact = cnnAcc.BeginTransaction
                Try
                    cmd.Transaction = dbTransact
                    cmdsub.Transaction = dbTransact
                    ' Lines are deleted before the master row, and both run in one transaction, so
                    ' a failure in either rolls back both.
                    cmdsub.CommandText = "DELETE FROM " & TableSub & " WHERE Entry_no=? and trans_type like '" & TransType & "'"
                    cmdsub.ExecuteNonQuery()
                    cmd.CommandText = "DELETE FROM " & TableMaster & " WHERE Entry_no=? and trans_type like '" & TransType & "'"
                    cmd.ExecuteNonQuery()
                    dbTransact.Commit()
                    SaveEntry = True
                Catch ex As Exception
                    dbTransact.Rollback()
                    MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                    Return False
                End Try
                ' After the delete commits, the stored signed quantities read into OldLines are
                ' reversed in stock.
                UpDateStock(OldLines, -1)
                MsgBox("Deleted Successfully", MsgBoxStyle.Information)
        End Select
        dAdapter.Dispose()
        dAAdapter.Dispose()
        cmd.Dispose()
        cmdsub.Dispose()
        cb.Dispose()
        ds.Dispose()
    End Function

    ''' <summary>Adds each line's signed quantity to stock, times Factor (-1 takes it back).</summary>
    Private Sub UpDateStock(dTable As DataTable, Factor As Integer)
        For Each drow As DataRow In dTable.Rows
            ' Quantity is signed both in dttemp and in OldLines, so Factor 1 applies each line as
            ' entered and Factor -1 reverses it. Each line is a separate update.
            RunSQLcmd("update products set quantity=quantity + ? where prod_code=?", drow("Quantity") * Factor, drow("prod_code").ToString)
        Next
    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    Private Sub ClearScreen()
        dttemp.Rows.Clear()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        notestxt.Text = ""
        DtptransDate.Value = TodaysDt
        InitialiseControls()
    End Sub

    Private Sub InitialiseControls()
        activerow = Nothing
        codetxt.Text = ""
        ItemNametxt.Text = ""
        Unittxt.Text = ""
        stocktxt.Text = ""
        qtytxt.Text = ""
    End Sub

    Private Sub SetControls()
        ' An empty ActionFlag is browse mode. Any other value opens the entry panel and locks
        ' navigation and the list.
        Panelmain.Enabled = ActionFlag <> ""
        btnnew.Enabled = ActionFlag = ""
        btnSave.Enabled = ActionFlag <> ""
        btnAbort.Enabled = ActionFlag <> ""
        ' Edit and Delete always start disabled here. Callers enable them once a voucher has been
        ' loaded or saved.
        btnEdit.Enabled = False
        btnDel.Enabled = False
        Panelnavig.Enabled = ActionFlag = ""
        dgList.Enabled = ActionFlag = ""
        If ActionFlag = "NEW" Then vchrnotxt.Text = "<Auto>"
    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        ClearScreen()
        SetControls()
        codetxt.Focus()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit reloads the voucher from the database first, so any unsaved changes in the grid are
        ' discarded.
        CheckNload(txtEntryNo.Text)
        ActionFlag = "EDIT"
        SetControls()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        ' The result is not checked. The form is reset and the list reloaded whether the delete
        ' succeeded or was cancelled.
        SaveEntry()
        ActionFlag = ""
        SetControls()
        ClearScreen()
        LoadList()
    End Sub

    Private Sub dgList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellClick
        ' Header clicks are ignored, and so are list clicks while a voucher is being entered or
        ' edited.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Or ActionFlag <> "" Then Exit Sub
        CheckNload(dgList.Rows(e.RowIndex).Cells("Entry_no").Value.ToString)
    End Sub

    Public Function CheckNload(ENoStr As String) As Boolean
        ' Val turns non-numeric text into 0, so such input ends in "Not Found".
        Dim dt As DataTable = GetDatatable("SELECT * from Inventory_Master where Entry_no=? and trans_type like '" & TransType & "'", cnnAcc, Val(ENoStr))
        If dt.Rows.Count = 0 Then
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            Return False
        End If
        txtEntryNo.Text = Str(dt.Rows(0)("Entry_no"))
        vchrnotxt.Text = StrDBNotEmpty(dt.Rows(0)("Voucher_no"))
        DtptransDate.Value = CDate(dt.Rows(0)("Entry_Date"))
        notestxt.Text = StrDBNotEmpty(dt.Rows(0)("notes"))
        dttemp.Rows.Clear()
        ' The lines are joined to products for the name, so only lines whose product code exists
        ' in products are loaded, in sl_no order.
        For Each rw As DataRow In GetDatatable("select T.*, P.prod_name from Inventory_Trans T, products P where T.prod_code=P.prod_code and T.entry_no=? and T.trans_type like '" & TransType & "' order by T.sl_no", cnnAcc, Val(ENoStr)).Rows
            ' The signed quantity is rebuilt as Quantity times qty_action, the reverse of the
            ' split made in SaveEntry.
            dttemp.Rows.Add(rw("sl_no"), rw("prod_code"), rw("prod_name"), rw("unit"), rw("Quantity") * rw("qty_action"), rw("Cost"))
        Next
        btnEdit.Enabled = True
        btnDel.Enabled = True
        Return True
    End Function

    Private Sub codetxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter tries the typed code first and opens the product help only when that lookup
            ' fails.
            If Not CheckNLoadprodDet() Then prodhelp()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        prodhelp()
    End Sub

    Private Sub prodhelp()
        HelpProducts(codetxt.Text, Me, 0, 0)
        ' An empty HelpSelectStr means nothing was picked in the help, and the code box is left as
        ' it was.
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            CheckNLoadprodDet()
        End If
    End Sub

    Private Function CheckNLoadprodDet() As Boolean
        If Not checks.ProductCheck(codetxt.Text, "E", True) Then Return False
        codetxt.Text = checks.ProductDetails.prod_code
        ItemNametxt.Text = checks.ProductDetails.prod_name
        Unittxt.Text = checks.ProductDetails.unit
        stocktxt.Text = checks.ProductDetails.stock_qty
        ' The product cost travels in qtytxt.Tag into the line's Cost column in AppendItem.
        qtytxt.Tag = checks.ProductDetails.cost
        qtytxt.Focus()
        Return True
    End Function

    Private Sub qtytxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles qtytxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            AppendItem()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AppendItem()
    End Sub

    Private Sub AppendItem()
        If Isempty(ItemNametxt.Text) Then
            MsgBox("Item Selection is required", MsgBoxStyle.Exclamation)
            codetxt.Focus()
            Exit Sub
        End If
        ' Only zero is rejected. A negative quantity is accepted and reduces stock.
        If Val(qtytxt.Text) = 0 Then
            MsgBox("Quantity is required (minus to reduce stock)", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The new line is numbered as the current row count plus one, so numbers stay 1..n as long
        ' as deletes renumber them.
        dttemp.Rows.Add(dttemp.Rows.Count + 1, codetxt.Text, ItemNametxt.Text, Unittxt.Text, Val(qtytxt.Text), Val(qtytxt.Tag))
        InitialiseControls()
        codetxt.Focus()
    End Sub

    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        ' Lines can be removed only while a voucher is being entered or edited.
        If e.RowIndex < 0 OrElse ActionFlag = "" Then Exit Sub
        If dgEntry.Columns(e.ColumnIndex).Name = "btnDel" Then
            CType(dgEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Delete()
            dttemp.AcceptChanges()
            Dim i As Integer = 1
            For Each rw As DataRow In dttemp.Rows
                rw("sl_no") = i
                i += 1
            Next
        End If
    End Sub

    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        ' The lowest entry number of this voucher type is the first voucher.
        NavigateTo("Select min(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub
    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub
    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        ' The nearest lower entry number comes first in descending order.
        NavigateTo("Select entry_no from Inventory_Master where entry_no < ? and trans_type like '" & TransType & "' order by entry_no desc", Val(txtEntryNo.Text))
    End Sub
    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        ' The nearest higher entry number comes first in ascending order.
        NavigateTo("Select entry_no from Inventory_Master where entry_no > ? and trans_type like '" & TransType & "' order by entry_no", Val(txtEntryNo.Text))
    End Sub
    Private Sub NavigateTo(SQuery As String, ParamArray Values() As Object)
        Dim ENo As Long = GetNavigNo(SQuery, Values)
        ' A result of 0 means no voucher was found in that direction, and the current voucher
        ' stays shown.
        If ENo <> 0 Then CheckNload(ENo)
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Every keystroke runs the list query again.
        LoadList()
    End Sub
End Class
