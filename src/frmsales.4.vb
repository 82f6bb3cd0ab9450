' Runs item entry, totals, navigation, stock updates and printing for a sales voucher form. A
' product lookup fills the item fields. Quantity and price edits recompute the line amount and
' tax. AppendItem writes the item into dttemp, either as a new row or over the row held in
' activerow from a grid edit click. CalcTotal then renumbers and sums the rows, and CalcNet folds
' in additions and discount. Navigation buttons query Inventory_Master for an 'SLS' entry number
' and load it through CheckNload. Printing chooses a printer and then one of two print documents
' by paper size.
Imports System.Drawing.Printing
Partial Public Class frmsales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up codetxt (not the prodcode argument) with ProductCheck and copies ProductDetails
    ''' into the item fields. Inactive products return False. When prodcode equals the product's
    ''' barcode, the item is appended at once; otherwise focus moves to quantity for manual entry.
    ''' </summary>
    Private Function CheckNLoadprodDet(prodcode) As Boolean

        If ProductCheck(codetxt.Text, "E", True) = True Then

            If ProductDetails.Inactive Then
                Return False
            End If

            ItemNametxt.Text = ProductDetails.prod_name
            pricetxt.Text = ProductDetails.price_sales
            Unittxt.Text = ProductDetails.unit
            ' A zero cost falls back to prate. The tax rate rides in costtxt.Tag, where
            ' calcitemtot and AppendItem read it.
            costtxt.Text = IIf(ProductDetails.cost = 0, ProductDetails.prate, ProductDetails.cost)
            costtxt.Tag = ProductDetails.TaxRate
            ' Replaces whatever was typed or scanned with the canonical product code. This is why
            ' the barcode test below uses the prodcode argument rather than codetxt.
            codetxt.Text = ProductDetails.prod_code
            If prodcode.Equals(ProductDetails.barcode) Then
                If Val(pricetxt.Text) > 0 Then
                    ' A scanned barcode with an empty quantity becomes quantity 1, so a price of
                    ' 45 gives an amount of 45 before the item is appended.
                    If Val(qtytxt.Text) = 0 Then
                        qtytxt.Text = "1"
                    End If

                    calcitemtot()
                    AppendItem()
                Else
                    pricetxt.Focus()
                    ' A product without a sales price cannot be auto-appended, so the price box is
                    ' unlocked for the user to type one.
                    pricetxt.ReadOnly = False
                    MsgBox("Invalid Price", vbExclamation)
                End If
            Else
                If qtytxt.Enabled Then
                    qtytxt.Focus()
                End If
            End If

            Return True
        End If

    End Function

    Private Sub qtytxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles qtytxt.KeyPress
        ' Enter moves on to price only when the quantity is positive. Setting Handled stops the
        ' key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Val(qtytxt.Text) > 0 Then
                If pricetxt.Enabled Then
                    pricetxt.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub qtytxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qtytxt.TextChanged
        ' Keeps the line amount and tax current on every keystroke.
        calcitemtot()
    End Sub

    Private Sub pricetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pricetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter in the price box commits the item, so a keyboard user goes code, quantity,
            ' price, Enter.
            AppendItem()
        End If
    End Sub

    Private Sub calcitemtot()
        ' Thousands separators are stripped from the format because later code reads this text
        ' back with Val, which stops at a comma. For example, Val("1,250.00") gives 1.
        itemamttxt.Text = Format(Val(qtytxt.Text) * Val(pricetxt.Text), Amountformat.Replace(",", ""))

        ' Tax is amount times the rate in costtxt.Tag over 100, so an amount of 200 at rate 5
        ' gives 10. With the tax system off, the text is blank and Val stores 0 in tax_amt.
        If Not G_TaxSystem.ToUpper.Equals("OFF") Then
            itemtaxAmttxt.Text = Val(itemamttxt.Text) * costtxt.Tag / 100
        Else
            itemtaxAmttxt.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Requires positive quantity and price, then writes the entry fields into activerow. That is
    ''' either a row picked through the grid edit button or a fresh row from dttemp.
    ''' </summary>
    Private Sub AppendItem()
        Dim bfound As Boolean

        If Val(qtytxt.Text) <= 0 Then
            MsgBox("Quantity is required", vbExclamation)
            Exit Sub
        End If

        If Val(pricetxt.Text) <= 0 Then
            MsgBox("Price is required", vbExclamation)
            Exit Sub
        End If

        If Val(pricetxt.Text) <= 0 Then
            MsgBox("Selling Price is required", vbExclamation)
        End If

        bfound = False

        ' bfound marks a newly created row that still has to be added to the table. A row being
        ' edited is already in dttemp and is only updated in place.
        If activerow Is Nothing Then
            activerow = dttemp.NewRow()
            bfound = True
        End If

        activerow("prod_code") = codetxt.Text
        activerow("prod_name") = ItemNametxt.Text
        activerow("Quantity") = Val(qtytxt.Text)

        activerow("unit") = Unittxt.Text
        activerow("rate") = Val(pricetxt.Text)
        activerow("Cost") = Val(costtxt.Text)
        activerow("amount") = Val(itemamttxt.Text)
        activerow("tax_rate") = costtxt.Tag
        activerow("tax_amt") = Val(itemtaxAmttxt.Text)

        If bfound = True Then
            dttemp.Rows.Add(activerow)
        End If

        InitialiseControls()
        ' Clearing activerow makes the next append create a new row instead of overwriting the
        ' edited one.
        activerow = Nothing
        CalcTotal()
        codetxt.Focus()
        ' Scrolls the grid so the last row is visible.
        dgEntry.FirstDisplayedScrollingRowIndex = dgEntry.Rows.Count - 1
    End Sub

    ''' <summary>
    ''' Walks dttemp in table order and sets sl_no to 1, 2, 3 and so on. This keeps the numbers
    ''' contiguous after deletions, which the grid edit button relies on to find a row. Amount and
    ''' tax (DBNull taken as 0) are summed into the total boxes before CalcNet runs.
    ''' </summary>
    Private Sub CalcTotal()
        Dim lAmount As Decimal = 0
        Dim lTaxAmount As Decimal = 0

        Dim dr As DataRow
        Dim icount As Integer

        Try
            icount = 1

            For Each dr In dttemp.Rows
                dr("sl_no") = icount
                icount = icount + 1
                lAmount = lAmount + dr("Amount")
                lTaxAmount = lTaxAmount + IIf(IsDBNull(dr("tax_amt")), 0, dr("tax_amt"))
            Next

            totaltxt.Text = Format(lAmount, Amountformat.Replace(",", ""))
            taxTotaltxt.Text = Format(lTaxAmount, Amountformat.Replace(",", ""))

            CalcNet()
        Catch ex As Exception
            MsgBox("Error in totalling", vbExclamation)
        End Try

    End Sub

    Private Sub CalcNet()
        Dim netvalue As Decimal

        ' Net equals total plus additions plus tax minus discount. For example, 500 + 20 + 25 - 10
        ' = 535, rounded to two decimals. Empty boxes count as 0 through Val.
        netvalue = Val(totaltxt.Text) + Val(additionstxt.Text) + Val(taxTotaltxt.Text) - Val(discountxt.Text)

        netamttxt.Text = Format(Math.Round(netvalue, 2), Amountformat.Replace(",", ""))

    End Sub

    Private Sub frmSales_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        setGrid()
    End Sub

    ''' <summary>
    ''' Reloads the voucher from txtEntryNo before switching to EDIT mode, so edits start from the
    ''' stored rows.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        CheckNload(txtEntryNo.Text)

        InitialiseControls()
        ActionFlag = "EDIT"
        SetControls()
        codetxt.Focus()

    End Sub

    ''' <summary>
    ''' Grid cells can be edited only while a NEW or EDIT action is active, and then only in the
    ''' Quantity and Rate columns.
    ''' </summary>
    Private Sub dgEntry_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgEntry.CellBeginEdit
        If ActionFlag = "" Then
            e.Cancel = True
            Exit Sub
        End If

        If Not dgEntry.Columns(e.ColumnIndex).Name = "Quantity" Then
            If Not dgEntry.Columns(e.ColumnIndex).Name = "Rate" Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub btnAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AppendItem()
    End Sub

    Private Sub codetxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles codetxt.Validating
        ' Runs only when isProdValidationNeeded is set and a code was entered. An unknown code is
        ' blanked, and focus is not held.
        If isProdValidationNeeded AndAlso Not Isempty(codetxt.Text) Then
            If Not ProductCheck(codetxt.Text, "E", True) Then
                codetxt.Text = ""

            End If
        End If
    End Sub


    ''' <summary>
    ''' Handles the two button columns of the grid. BTNEDIT loads a row into the entry fields and
    ''' sets activerow, so the next AppendItem overwrites that row. BTNDEL deletes the row after a
    ''' Yes/No prompt that defaults to No. Both require an active NEW or EDIT action.
    ''' </summary>
    Private Sub dgEntry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Dim EntrySI As Integer
        Dim foundRows() As DataRow

        Try

            If (e.RowIndex >= 0) Then

                If dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNEDIT") Then
                    If ActionFlag = "" Then
                        MsgBox("Click Voucher Edit Button to start Editing", vbExclamation)
                        Exit Sub
                    End If

                    EntrySI = dgEntry("sl_no", e.RowIndex).Value
                    If EntrySI > 0 Then
                        ' Finds the row by sl_no, which CalcTotal keeps equal to the position in
                        ' the table.
                        foundRows = dttemp.Select("sl_no=" & EntrySI)

                        If foundRows.Length > 0 Then


                            activerow = foundRows(0)
                            codetxt.Text = activerow("prod_code")
                            ItemNametxt.Text = activerow("prod_name")

                            qtytxt.Text = activerow("Quantity")

                            Unittxt.Text = activerow("unit")
                            costtxt.Text = activerow("cost")
                            pricetxt.Text = activerow("rate")
                            costtxt.Tag = activerow("tax_rate")

                            qtytxt.Focus()
                            ' Recomputes the line amount and tax for the loaded row, since setting
                            ' the text boxes alone leaves them stale.
                            calcitemtot()
                        End If

                    End If
                ElseIf dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNDEL") Then
                    If ActionFlag = "" Then
                        MsgBox("Click Voucher Edit Button to start Editing", vbExclamation)
                        Exit Sub
                    End If


                    If MsgBox("Delete " & (dgEntry.Item("prod_name", e.RowIndex)).Value, MsgBoxStyle.DefaultButton2 _
                        + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' AcceptChanges removes the deleted row from dttemp outright. Without it,
                        ' CalcTotal would loop over a deleted row and fail to read its fields.
                        CType(dgEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Delete()
                        dttemp.AcceptChanges()
                        CalcTotal()
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Any change to tax, additions or discount recomputes the net amount.
    ''' </summary>
    Private Sub taxtxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles taxTotaltxt.TextChanged
        CalcNet()
    End Sub

    Private Sub additionstxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles additionstxt.TextChanged
        CalcNet()
    End Sub

    Private Sub discountxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles discountxt.TextChanged
        CalcNet()
    End Sub

    ''' <summary>
    ''' Adds each row's quantity to products.quantity when IsAdd is True, and subtracts it
    ''' otherwise. It issues one UPDATE per row, matched on prod_code with embedded quotes doubled.
    ''' </summary>
    Private Sub UpDateStock(dTable As DataTable, IsAdd As Boolean)
        Dim ds As DataSet = New DataSet()
        Dim dr As DataRow

        Dim lStock As Double = 0
        Dim lPrice As Single = 0.0
        Dim lCost As Single = 1

        If IsAdd Then
            For Each dr In dTable.Rows
                lPrice = dr("rate")

                lStock = dr("Quantity")
                RunSQLcmd("update products set quantity=quantity + " & lStock & " where prod_code='" & dr("prod_code").ToString().Replace("'", "''") & "'")
            Next
        Else
            For Each dr In dTable.Rows
                lPrice = dr("rate")

                lStock = dr("Quantity")
                RunSQLcmd("update products set quantity=quantity - " & lStock & " where prod_code='" & dr("prod_code").ToString().Replace("'", "''") & "'")
            Next
        End If
    End Sub

    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        codetxt.Focus()
        ' Clears the cash tendered amount left from the previous voucher.
        CashTendered = 0
    End Sub

    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        ' Lowest and highest entry numbers among 'SLS' transactions give the first and last
        ' vouchers.
        NavigateTo("Select min(entry_no) as Entry_no from Inventory_Master where trans_type like 'SLS'")

    End Sub

    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Inventory_Master where trans_type like 'SLS'")

    End Sub

    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        ' Selects entries below the current number in descending order, so the nearest previous
        ' voucher comes first. The next button below mirrors this with ascending order.
        NavigateTo("Select  entry_no from Inventory_Master where entry_no < " & Val(txtEntryNo.Text) & " and trans_type like 'SLS' order by entry_no desc; ")

    End Sub

    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from Inventory_Master where entry_no > " & Val(txtEntryNo.Text) & " and trans_type like 'SLS' order by entry_no ; ")

    End Sub

    ''' <summary>
    ''' GetNavigNo returns 0 when nothing was found. Edit and delete are enabled only after
    ''' CheckNload loads the voucher successfully.
    ''' </summary>
    Private Sub NavigateTo(SQuery As String)
        Dim bkmark As Long

        bkmark = GetNavigNo(SQuery)
        If bkmark <> 0 AndAlso CheckNload(bkmark) Then
            btnEdit.Enabled = True
            btnDel.Enabled = btnEdit.Enabled
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        prodhelp()
    End Sub

    ''' <summary>
    ''' Reads print options from the registry. A Printer_Name that matches an installed printer is
    ''' used without asking; otherwise the print dialog must return OK. The chosen name is then
    ''' stored back in Printer_Name. CurrRow is reset to 0 before each print or preview.
    ''' </summary>
    Private Sub printdoc(Optional isPreview As Boolean = False)
        Dim prnDialog As PrintDialog
        Dim isPrinterFound As Boolean
        Dim pcount As Integer

        Printer_Name = "" : isCoNamePrint = GetRegistryKey("PrintHSalesInv", "YES").ToUpper.Equals("YES") : Papersizeindex = Val(GetRegistryKey("SalePaperSize", "0"))
        prnDialog = New PrintDialog : CurrRow = 0 : isPrinterFound = False
        Try
            If Not Isempty(Printer_Name) Then
                For pcount = 0 To PrinterSettings.InstalledPrinters.Count - 1
                    If Printer_Name = PrinterSettings.InstalledPrinters(pcount) Then
                        prnDialog.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(pcount)
                        isPrinterFound = True
                        Exit For
                    End If
                Next
            End If

            If isPrinterFound Then
                prnDialog.PrinterSettings.PrinterName = Printer_Name
            Else
                If prnDialog.ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If
            End If

            If prnDialog.PrinterSettings.PrinterName <> "" Then
                Printer_Name = prnDialog.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If isPreview Then
                Using prevdlg As CoolPrintPreviewDialog = New CoolPrintPreviewDialog()
                    ' A SalePaperSize of 0 or 1 uses doctoprint. Any higher index, such as 2, uses
                    ' DocSmallPrint. The same choice is made for direct printing below.
                    If Papersizeindex <= 1 Then
                        prevdlg.Document = doctoprint
                    Else
                        prevdlg.Document = DocSmallPrint
                    End If
                    prevdlg.Document.PrinterSettings.PrinterName = Printer_Name
                    prevdlg.ClientSize = New System.Drawing.Size(820, 600)
                    prevdlg.ShowDialog()
                    prevdlg._preview.Zoom = 1
                End Using
            Else
                If Papersizeindex <= 1 Then
                    doctoprint.PrinterSettings.PrinterName = Printer_Name
                    doctoprint.Print()
                Else
                    DocSmallPrint.PrinterSettings.PrinterName = Printer_Name
                    DocSmallPrint.Print()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
