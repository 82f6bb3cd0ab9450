''' <summary>
''' Maintains the products table through one grid and one entry panel. LoadRecords fills DsMaster
''' through the shared adapter, binds the grid and adds Edit and Delete button columns. A grid click
''' either copies a row into the panel for editing or deletes it once inventory transactions are
''' ruled out. Save checks the input and duplicates, fills drow and writes through the command
''' builder. ActionFlag, drow and DsMaster carry state between these handlers: InitialiseControls
''' sets the NEW path, the Edit click sets the EDIT path and points drow at a row of the loaded
''' table.
''' </summary>
Public Class frmstockItems
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' One command object is shared by every load and save, and the adapter uses it as its select
    ''' command.
    ''' </summary>
    Dim comm As OleDb.OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDb.OleDbDataAdapter(comm)
    ''' <summary>
    ''' The row being saved: a row built from NewRow in NEW mode, the selected table row in EDIT
    ''' mode, and Nothing after InitialiseControls.
    ''' </summary>
    Dim drow As DataRow
    ''' <summary>
    ''' Holds "NEW" or "EDIT" and picks the duplicate checks and insert-or-update path in the save
    ''' handler.
    ''' </summary>
    Dim ActionFlag As String = ""
    Dim dtgroup As DataTable
    ''' <summary>
    ''' The builder derives insert, update and delete commands from the adapter's select query.
    ''' </summary>
    Dim cb As New OleDb.OleDbCommandBuilder(DA)
    ''' <summary>
    ''' Read once when the form is created from setting PRODUCTS/DUPE_PROD, default "No"; only "yes"
    ''' in any case turns off the duplicate-name checks on save.
    ''' </summary>
    Dim isDupName = (GetMySetting("PRODUCTS", "DUPE_PROD", "No", "Yes;No", True, "S", "Allow duplication in product name").ToLower.Equals("yes"))

    Private Sub frmProducts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the shared command, builder and dataset when the form closes.
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Dispose()
    End Sub

    Private Sub frmProducts_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)

        panelentry.Enabled = False
        btnSave.Enabled = False
        btnAddGrp.BackColor = Color.Transparent
        InitialiseControls()
        ' No category is preselected on load, so a save before New or Edit hits the category
        ' check.
        cmbCategory.SelectedIndex = -1
        LoadRecords()
        LoadGroups()
    End Sub
    Private Sub LoadGroups()
        Dim sqlstr = "select group_code,group_name from prod_group"
        dtgroup = GetDatatable(sqlstr, cnnAcc)

        cmbgroup.DisplayMember = "group_name"
        cmbgroup.ValueMember = "group_code"
        cmbgroup.DataSource = dtgroup
        ' A group is preselected only when exactly one exists; with more, the user must choose.
        If dtgroup.Rows.Count = 1 Then
            cmbgroup.SelectedIndex = 0
        End If
    End Sub
    Sub LoadRecords(Optional mstr As String = "")

        ' Single quotes are doubled so the search text stays inside the SQL literal, e.g. O'Neil
        ' becomes O''Neil.
        Dim mfind As String = Replace(mstr, "'", "''")
        ' An empty search lists all products; otherwise a substring match on name, code or
        ' barcode. Results are always ordered by name.
        Dim sqlstr As String = "Select prod_code,prod_name,Cost,Price,unit,op_cost,cat_id,Inactive,list_order,op_qty,quantity,reorder_level,tax_rate,pkey,Hidden,prate,price_w,price_cc,open_item,Barcode,group_code from products " + IIf(Isempty(mstr), "", " where prod_name like '%" & mfind & "%' or prod_code like '%" & mfind & "%' or barcode like '%" & mfind & "%'") & " order by prod_name"

        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        ' Clearing the columns on each reload stops the bound columns and the inserted button
        ' columns from piling up.
        dgEntry.Columns.Clear()
        comm.CommandText = sqlstr
        DA.SelectCommand = comm
        ' Dropping the old table makes Fill build a fresh Tables(0), so a row held in drow from an
        ' earlier load no longer belongs to DsMaster.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgEntry.DataSource = DsMaster.Tables(0)

        dgEntry.Columns("prod_code").HeaderText = "Code"
        ' Widths are fractions of the grid width, e.g. a 1000-pixel grid gives 90 pixels to the
        ' code and 400 to the name.
        dgEntry.Columns("prod_code").Width = dgEntry.Width * 0.09
        dgEntry.Columns("prod_name").HeaderText = "Item Name"
        dgEntry.Columns("prod_name").Width = dgEntry.Width * 0.4
        dgEntry.Columns("cat_id").Width = dgEntry.Width * 0.05
        dgEntry.Columns("cost").Width = dgEntry.Width * 0.07
        dgEntry.Columns("op_cost").Width = dgEntry.Width * 0.07
        dgEntry.Columns("price").Width = dgEntry.Width * 0.07
        dgEntry.Columns("unit").Width = dgEntry.Width * 0.05
        dgEntry.Columns("reorder_level").Width = dgEntry.Width * 0.05

        dgEntry.Columns("cost").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("price").DefaultCellStyle.Format = Amountformat
        dgEntry.Columns("op_qty").DefaultCellStyle.Format = "##0.00"
        dgEntry.Columns("reorder_level").DefaultCellStyle.Format = "##0.00"

        dgEntry.Columns("list_order").Visible = False
        dgEntry.Columns("reorder_level").Visible = False
        dgEntry.Columns("Inactive").Width = dgEntry.Width * 0.07
        dgEntry.Columns("Hidden").Visible = False
        dgEntry.Columns("pkey").Visible = False


        dgEntry.ReadOnly = True

        Dim dgEditButton As New DataGridViewButtonColumn()
        ' The button columns go in at positions 7 and 8 among the bound columns; the click handler
        ' finds them by Name, not by index.
        dgEntry.Columns.Insert(7, dgEditButton)
        dgEditButton.HeaderText = "Edit"
        dgEditButton.Text = "Edit"
        dgEditButton.Name = "btnEdit"
        dgEditButton.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgEditButton.UseColumnTextForButtonValue = True

        Dim dgDelButton As New DataGridViewButtonColumn()
        dgEntry.Columns.Insert(8, dgDelButton)
        dgDelButton.HeaderText = "Delete"
        dgDelButton.Text = "Delete"
        dgDelButton.Name = "btnDelRec"
        dgDelButton.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgDelButton.UseColumnTextForButtonValue = True
    End Sub
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click


        ' The checks run in order, and the first one that fails shows its message and stops before
        ' anything is written.
        If cmbCategory.SelectedIndex = -1 Then
            MsgBox("Category selection is Required", MsgBoxStyle.Exclamation)
            cmbCategory.DroppedDown = True
            Exit Sub
        End If
        If Isempty(ItemNametxt.Text) Then
            MsgBox("Name is Required", MsgBoxStyle.Exclamation)
            ItemNametxt.Focus()
            Exit Sub
        End If
        ' Tax rate is required only while the field is visible, which InitialiseControls allows
        ' only for VAT or GST.
        If Isempty(taxratetxt.Text) And taxratetxt.Visible Then
            MsgBox("Enter Tax Rate even if zero ", MsgBoxStyle.Exclamation)
            ItemNametxt.Focus()
            Exit Sub
        End If
        If Isempty(cmbUnit.Text) Then
            MsgBox("Unit is Required", MsgBoxStyle.Exclamation)
            cmbUnit.Focus()
            Exit Sub
        End If
        If cmbgroup.SelectedIndex < 0 Then
            MsgBox("Group is Required", MsgBoxStyle.Exclamation)
            cmbgroup.Focus()
            Exit Sub
        End If

        ' Val reads non-numeric text as 0, so opening cost is demanded only when opening stock is
        ' positive, e.g. stock 5 with cost 0 is refused.
        If Val(opstocktxt.Text) > 0 And Val(opCosttxt.Text) <= 0 Then
            MsgBox("Opening cost is Required", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        ' Quotes are stripped from the name before it goes into the duplicate-name queries below
        ' and into the saved row.
        ItemNametxt.Text = ItemNametxt.Text.Replace("'", "").Trim

        If ActionFlag = "NEW" Then
            ' In NEW mode any product with the same name blocks the save unless isDupName is set;
            ' the grid is refreshed before the message.
            If Not isDupName AndAlso GetRecordCount("Select * from products where prod_name = '" & ItemNametxt.Text & "'") > 0 Then
                LoadRecords()
                MsgBox("Item already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Not Isempty(barcodetxt.Text) AndAlso GetRecordCount("Select * from products where barcode = '" & Replace(barcodetxt.Text, "'", "''") & "'") > 0 Then
                LoadRecords()
                MsgBox("Barcode already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The new row takes its schema from the loaded table but is only added at the end,
            ' once every field has been set.
            drow = DsMaster.Tables(0).NewRow

            Dim Serialnum As Integer = 0
            ' The "<AUTO>" placeholder asks for a generated code; a Serialnum still 0 after the
            ' call is treated as failure.
            If codetxt.Text.Equals("<AUTO>") Then
                Dim mcode = SerialGetUpd("Serial", "prod_code", True, 1, Serialnum, True)


                If Serialnum = 0 Then
                    MsgBox("Error getting next item no", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else

                    ' The generated code is also checked against existing product codes before it
                    ' is used.
                    If GetRecordCount("Select * from products where prod_code = '" & Replace(mcode, "'", "''") & "'") > 0 Then
                        LoadRecords()
                        MsgBox("Code already Exists", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    drow("prod_code") = mcode
                    drow("quantity") = 0
                End If


            Else
                ' A code typed by the user is stored as entered.
                drow("prod_code") = codetxt.Text
                drow("quantity") = 0
            End If

        Else
            ' Edit mode excludes the product's own code, so a row can keep its own barcode and
            ' name.
            If Not Isempty(barcodetxt.Text) AndAlso GetRecordCount("Select * from products where barcode = '" & Replace(barcodetxt.Text, "'", "''") & "' and prod_code<>'" & Replace(codetxt.Text, "'", "''") & "'") > 0 Then
                MsgBox("Barcode already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            If Not isDupName AndAlso GetRecordCount("Select * from products where prod_name = '" & ItemNametxt.Text & "' and prod_code<>'" & Replace(codetxt.Text, "'", "''") & "'") > 0 Then
                MsgBox("item already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        drow("barcode") = barcodetxt.Text
        drow("prod_name") = ItemNametxt.Text
        drow("cost") = Val(costtxt.Text)
        drow("price") = Val(pricetxt.Text)
        ' Wholesale and the other price column both take the same value as the main price.
        drow("price_w") = Val(pricetxt.Text)
        drow("price_cc") = Val(pricetxt.Text)
        drow("op_qty") = Val(opstocktxt.Text)
        drow("op_cost") = Val(opCosttxt.Text)
        drow("unit") = cmbUnit.Text
        drow("reorder_level") = Val(reordertxt.Text)
        drow("tax_rate") = Val(taxratetxt.Text)
        drow("inactive") = chkInactive.Checked
        drow("hidden") = chkHidden.Checked
        drow("open_item") = chkOpen.Checked
        ' Categories are stored 1-based, so list index 0 saves as cat_id 1; the Edit click
        ' subtracts 1 again.
        drow("cat_id") = cmbCategory.SelectedIndex + 1
        If cmbgroup.SelectedIndex >= 0 Then
            ' SelectedValue yields the group code because the combo's ValueMember is group_code.
            drow("group_code") = cmbgroup.SelectedValue.ToString
        Else
            drow("group_code") = ""
        End If
        If ActionFlag = "NEW" Then
            ' Purchase rate is seeded from cost only for new items; an edit leaves the stored
            ' prate unchanged.
            drow("prate") = Val(costtxt.Text)
            DsMaster.Tables(0).Rows.Add(drow)
        End If
        ' A search typed during the edit reloads the table, so the edited row's own table is saved.
        If drow.Table IsNot DsMaster.Tables(0) Then DsMaster.Tables.Clear() : DsMaster.Tables.Add(drow.Table)

        ' If no field differs from the stored values, nothing is written and the panel stays open.
        If DsMaster.HasChanges Then
            Try
                cb.DataAdapter = DA
                ' Update sends the generated insert, update or delete for each changed row in
                ' DsMaster.
                DA.UpdateCommand = cb.GetUpdateCommand()
                DA.Update(DsMaster)

                ' Only after a successful write is the grid reloaded with the current search and
                ' the panel reset and disabled.
                LoadRecords(searchtxt.Text)
                InitialiseControls()
                chkInactive.Checked = False
                chkHidden.Checked = False
                ActionFlag = "NEW"
                btnSave.Text = "Save"
                Me.Cursor = Cursors.Default
                panelentry.Enabled = False
                btnSave.Enabled = False
            Catch ex As Exception
                ' On failure the pending changes stay in DsMaster and the panel stays open, so the
                ' user can correct and save again.
                Me.Cursor = Cursors.Default
                MsgBox("Update failed :" + ex.Message, MsgBoxStyle.Information)

            End Try
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        ' Typed values reach drow only on save, so resetting the controls is enough to discard an
        ' unsaved entry.
        InitialiseControls()
        panelentry.Enabled = False
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets every entry field, clears drow, returns to NEW mode with an "&lt;AUTO&gt;" code and
    ''' labels the price and tax fields from G_TaxSystem.
    ''' </summary>
    Private Sub InitialiseControls()

        codetxt.ReadOnly = False
        ItemNametxt.Text = ""
        dispOrdertxt.Text = ""
        costtxt.Text = ""
        opCosttxt.Text = ""
        pricetxt.Text = ""
        reordertxt.Text = ""
        opstocktxt.Text = ""
        barcodetxt.Text = ""


        ' Assumes the unit list has at least one item, since index 0 on an empty list throws.
        cmbUnit.SelectedIndex = 0
        codetxt.Text = ""
        chkHidden.Checked = False
        chkInactive.Checked = False
        chkOpen.Checked = False

        drow = Nothing
        ActionFlag = "NEW"

        codetxt.Text = "<AUTO>"

        btnSave.Text = "Save"
        If G_TaxSystem.ToUpper.Equals("VAT") Then
            taxratetxt.Text = G_DefVATRate

            If G_isTaxExtra Then
                lblPrice.Text = "Price without VAT"
            Else
                lblPrice.Text = "Price including VAT"
            End If
            lbltax.Text = "VAT Rate"
        ElseIf G_TaxSystem.ToUpper.Equals("GST") Then
            If G_isTaxExtra Then
                lblPrice.Text = "Price without GST"
            Else
                lblPrice.Text = "Price including GST"
            End If
            lbltax.Text = "GST Rate"

        Else
            ' Under any system other than VAT or GST the tax fields are hidden, and that also
            ' skips the tax check on save.
            lbltax.Visible = False
            taxratetxt.Visible = False
        End If

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()

    End Sub
    Private Sub dgEntry_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellContentClick

    End Sub

    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            Dim drs() As DataRow
            Dim mpkey As String
            ' Header clicks report -1 for the row or column and are ignored.
            If e.ColumnIndex = -1 OrElse e.RowIndex = -1 Then Exit Sub
            If dgEntry.Columns(e.ColumnIndex).Name = "btnEdit" Then
                ' The key is read from the hidden pkey cell before the reload, because the reload
                ' replaces the grid rows; the row is then found again in the fresh table.
                mpkey = (dgEntry.Rows(e.RowIndex).Cells("pKey").Value).ToString
                If Isempty(mpkey) Then Exit Sub
                LoadRecords(searchtxt.Text)
                ' The key is used as a number in the filter, e.g. "pkey =42".
                drs = DsMaster.Tables(0).Select("pkey =" & mpkey)
                If drs.Length > 0 Then
                    codetxt.Text = drs(0).Item("prod_code")
                    ItemNametxt.Text = drs(0).Item("prod_name")
                    barcodetxt.Text = StrDBNotEmpty(drs(0).Item("barcode"))
                    ' Commas are dropped from the format so that Val reads the amount back whole;
                    ' "1,250.00" would read as 1.
                    costtxt.Text = Format(drs(0).Item("cost"), Amountformat.Replace(",", ""))
                    pricetxt.Text = Format(drs(0).Item("price"), Amountformat.Replace(",", ""))
                    opstocktxt.Text = drs(0).Item("op_qty")
                    opCosttxt.Text = drs(0).Item("op_cost")
                    reordertxt.Text = drs(0).Item("reorder_level")
                    taxratetxt.Text = StrDBNotEmpty(drs(0).Item("tax_rate"))
                    cmbUnit.Text = drs(0).Item("unit")
                    chkInactive.Checked = drs(0).Item("Inactive")
                    chkOpen.Checked = drs(0).Item("open_item")
                    ' Converts the 1-based cat_id back into a list index.
                    cmbCategory.SelectedIndex = drs(0).Item("cat_id") - 1
                    chkHidden.Checked = drs(0).Item("hidden")
                    If Not Isempty(drs(0).Item("group_code")) Then
                        cmbgroup.SelectedValue = drs(0).Item("group_code")
                    Else
                        cmbgroup.SelectedIndex = -1
                    End If

                    ' Save writes straight into this row of the loaded table; if the search
                    ' changes before saving, the save handler puts this row's table back into
                    ' DsMaster.
                    drow = drs(0)

                    ActionFlag = "EDIT"

                    codetxt.ReadOnly = True

                    panelentry.Enabled = True
                    btnSave.Enabled = True
                End If


            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnDelRec" Then
                mpkey = (dgEntry.Rows(e.RowIndex).Cells("pKey").Value).ToString
                If Isempty(mpkey) Then Exit Sub

                ' The delete path reloads the full list without the search filter before it finds
                ' the row by key.
                LoadRecords()
                drs = DsMaster.Tables(0).Select("pkey =" & mpkey)
                If drs.Length > 0 Then
                    ' A product with any inventory transaction is refused outright, before the
                    ' confirmation prompt.
                    If ExistItemTrans(drs(0).Item("prod_code")) Then
                        MsgBox("Transaction exists, Request denied", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    If MsgBox("Are you sure to Remove : " & drs(0).Item("prod_Name"), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        ' Delete only marks the row; the following Update sends the DELETE to the
                        ' database.
                        drs(0).Delete()

                        cb.DataAdapter = DA
                        DA.UpdateCommand = cb.GetUpdateCommand()
                        DA.Update(DsMaster)

                        InitialiseControls()
                        LoadRecords()
                    End If

                End If
            End If

        Catch ex As Exception
            ' Any failure in either path, including a failed write, is shown as its message only.
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Function ExistItemTrans(mcode As String) As Boolean
        ' True when at least one inventory_trans row matches this product code.
        ExistItemTrans = GetRecordCount("select * from inventory_trans where prod_Code like '" & Replace(mcode, "'", "''") & "'") > 0
    End Function

    Private Sub deptNametxt_Click(sender As Object, e As EventArgs) Handles ItemNametxt.Click

    End Sub

    Private Sub searchtxt_Click(sender As Object, e As EventArgs) Handles searchtxt.Click
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged

        ' Each keystroke reloads the table and rebuilds the grid columns.
        LoadRecords(searchtxt.Text)

    End Sub

    Private Sub chkInactive_CheckedChanged(sender As Object, e As EventArgs) Handles chkInactive.CheckedChanged
        If chkInactive.Checked Then
            ' Inactive items are highlighted pink; otherwise the box takes the Hidden box's
            ' colour.
            chkInactive.BackColor = Color.LightPink
        Else
            chkInactive.BackColor = chkHidden.BackColor
        End If
    End Sub

    Private Sub codetxt_Click(sender As Object, e As EventArgs) Handles codetxt.Click

    End Sub

    Private Sub costtxt_Click(sender As Object, e As EventArgs) Handles costtxt.Click

    End Sub

    Private Sub pricetxt_Click(sender As Object, e As EventArgs) Handles pricetxt.Click

    End Sub

    Private Sub opstocktxt_Click(sender As Object, e As EventArgs) Handles opstocktxt.Click

    End Sub

    Private Sub reordertxt_Click(sender As Object, e As EventArgs) Handles reordertxt.Click

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        ' Exports the grid as shown under the name "Items".
        ExporttoExcelDG("Items", dgEntry, 0)


    End Sub

    Private Sub chkOpen_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpen.CheckedChanged
        ' Open items have price and cost cleared and locked, so Val saves them as 0.
        If chkOpen.Checked = True Then
            pricetxt.Text = ""
            costtxt.Text = ""
            pricetxt.Enabled = False
            costtxt.Enabled = False
        Else
            pricetxt.Enabled = True
            costtxt.Enabled = True
        End If
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ' Leaving an edit resets the panel first so drow is not reused; in NEW mode the values
        ' already typed are kept.
        If ActionFlag = "EDIT" Then InitialiseControls()
        panelentry.Enabled = True
        codetxt.Text = "<AUTO>"
        ' New entries default to the first group and the first category.
        If cmbgroup.Items.Count > 0 Then
            cmbgroup.SelectedIndex = 0
        End If
        If cmbCategory.Items.Count >= 0 Then
            cmbCategory.SelectedIndex = 0
        End If
        btnSave.Enabled = True
        ItemNametxt.Focus()
    End Sub


    Private Sub btnAddGrp_Click(sender As Object, e As EventArgs) Handles btnAddGrp.Click
        ' The group dialog is modal, and the list reloads after it closes so new groups appear.
        frmitemGroups.ShowDialog()
        LoadGroups()
    End Sub

    Private Sub costtxt_TextChanged(sender As Object, e As EventArgs) Handles costtxt.TextChanged
        ' In NEW mode the opening cost follows the cost as it is typed, e.g. entering 12.5 sets
        ' opening cost to 12.5.
        If ActionFlag = "NEW" Then opCosttxt.Text = costtxt.Text


    End Sub
End Class
