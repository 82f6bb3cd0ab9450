' Handles the line-entry side of a billing form: each item is validated and written into the
' in-memory table dttemp, which the grid dgEntry shows, and CalcTotal renumbers rows and sums cash
' and bank amounts after each add or delete. The form-level activerow links editing to saving: a
' grid Edit click loads a row into the controls and sets activerow, and the next AppendItem
' overwrites that row instead of adding one, then clears activerow. Choosing an item or a receipt
' mode fills the charge and cost boxes from dtItems through SetItemSelection, which does nothing
' while ActionFlag is empty. Customer, slip and phone handlers fill party details from lookups or
' queries, and the tender panel works out the balance from txtTotalC.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure; a zero cost or zero charge is not
    ''' rejected but needs a Yes answer from the user.
    ''' </summary>
    Private Sub AppendItem() 'add entry and calculate
        If cmbItem.SelectedIndex < 0 Then
            MsgBox("Item Selection is required", MsgBoxStyle.Exclamation)
            Return
        End If

        ' Val returns 0 for text that is not numeric, so letters pass this check and are later
        ' stored as zero.
        If Val(chargeCashtxt.Text) < 0 Or Val(chargeBanktxt.Text) < 0 Or Val(costCashtxt.Text) < 0 Or Val(CostBanktxt.Text) < 0 Then
            MsgBox("Minus value not allowed", MsgBoxStyle.Exclamation)
            Return
        End If
        'quantity validation
        If Val(qtytxt.Text) <= 0 Then
            MsgBox("quantity is required", MsgBoxStyle.Exclamation)
            Return
        End If
        'condition check
        If (Val(CostBanktxt.Text) > 0 Or Val(chargeBanktxt.Text) > 0) AndAlso cmbRecBankAc.SelectedIndex < 0 Then
            MsgBox("Please select Receipt Account for Cost/Fees", MsgBoxStyle.Exclamation)
            cmbRecBankAc.DroppedDown = True
            Return
        End If
        ' Any cost needs a paying account unless Transfer Later is checked; with no cost at all
        ' the user is asked to confirm instead.
        If (Val(CostBanktxt.Text) + Val(costCashtxt.Text) > 0) Then
            If Not chktrLater.Checked AndAlso cmbPayBankAc.SelectedIndex < 0 Then
                MsgBox("Please select bank/vallet Account for Cost/Fees Transfer", MsgBoxStyle.Exclamation)
                cmbPayBankAc.DroppedDown = True
                Return
            End If
        Else
            If Not MsgBox("Cost is not entered, Do you want to contine", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then Exit Sub
        End If
        If Val(chargeCashtxt.Text) + Val(chargeBanktxt.Text) <= 0 Then
            If Not MsgBox("Service Charge is not entered, Do you want to contine", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then Exit Sub

        End If
        'update rows
        Dim NewRow As Boolean = False
        ' activerow is Nothing for a fresh entry; dgEntry_CellClick sets it to an existing row, so
        ' the values below overwrite that row in place and Rows.Add is skipped.
        If activerow Is Nothing Then
            activerow = dttemp.NewRow
            NewRow = True
        End If

        activerow("item_id") = cmbItem.SelectedValue.ToString
        activerow("item_name") = cmbItem.Text
        activerow("Qty") = Val(qtytxt.Text)
        activerow("Charge_cash") = Val(chargeCashtxt.Text)
        activerow("Charge_bank") = Val(chargeBanktxt.Text)
        activerow("Cost_cash") = Val(costCashtxt.Text)
        activerow("Cost_bank") = Val(CostBanktxt.Text)
        ' With no receipt account chosen both account columns get 0, as for a cash-only entry.
        If cmbRecBankAc.SelectedIndex >= 0 Then
            activerow("Cost_bankAccNo") = cmbRecBankAc.SelectedValue
            activerow("Charge_bankAccNo") = cmbRecBankAc.SelectedValue
        Else
            activerow("Cost_bankAccNo") = 0
            activerow("Charge_bankAccNo") = 0
        End If
        If cmbPayBankAc.SelectedIndex >= 0 Then
            activerow("Pay_bankAccNo") = cmbPayBankAc.SelectedValue
        Else
            activerow("Pay_bankAccNo") = 0
        End If
        activerow("TransferLater") = chktrLater.Checked
        activerow("notes") = Remarkstxt.Text
        ' RecMode codes are 0 for cash, 1 for bank and 2 when neither of those radios is checked;
        ' dgEntry_CellClick reads the same codes back.
        activerow("RecMode") = IIf(radioCash.Checked, 0, IIf(radiobank.Checked, 1, 2))
        If NewRow Then dttemp.Rows.Add(activerow)

        ' activerow is cleared so the next AppendItem adds a new row; CalcTotal then renumbers
        ' sl_no, which the grid edit lookup depends on.
        InitialiseControls()
        activerow = Nothing
        CalcTotal()
        If dgEntry.Rows.Count > 0 Then dgEntry.FirstDisplayedScrollingRowIndex = dgEntry.Rows.Count - 1
        cmbItem.Focus()
    End Sub

    ''' <summary>
    ''' Rewrites sl_no as 1 to n in the table's row order and adds charge and cost into separate
    ''' cash and bank totals; a row with Charge_cash 100, Cost_cash 20 and Charge_bank 50 gives
    ''' Totalcash 120 and Totalbank 50. Only the cash total goes to txtTotalC, which drives the
    ''' tender balance.
    ''' </summary>
    Private Sub CalcTotal()
        Dim Totalcash As Decimal = 0
        Dim Totalbank As Decimal = 0
        Try
            Dim i As Integer = 1
            For Each Rw As DataRow In dttemp.Rows
                Rw("sl_no") = i
                i += 1
                Totalcash += Rw("Charge_cash")
                Totalcash += Rw("Cost_cash")
                Totalbank += Rw("Charge_bank")
                Totalbank += Rw("Cost_bank")
            Next
            ' The comma is stripped from Amountformat so totals carry no thousands separator; Val
            ' stops reading at a comma, so "1,200" would come back as 1 in the balance handlers.
            lbltot.Text = "Total Cash :" & Format(Totalcash, Amountformat.Replace(",", "")) & " Bank : " & Format(Totalbank, Amountformat.Replace(",", ""))
            txtTotalC.Text = Format(Totalcash, Amountformat.Replace(",", ""))
        Catch ex As Exception
            MsgBox("Error in totalling", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmbItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbItem.SelectedIndexChanged
        SetItemSelection()
    End Sub

    Private Sub ComboBox1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles cmbItem.PreviewKeyDown
        ' A key pressed while the item list is open closes the list first.
        If cmbItem.DroppedDown Then cmbItem.DroppedDown = False
    End Sub

    ''' <summary>
    ''' Bank mode puts the item's default charge and cost into the bank boxes, and cash or both
    ''' modes put them into the cash boxes. Items whose cost_AccNo is not positive disable the
    ''' pay-from group and clear both costs. Any error during lookup is ignored and leaves the boxes
    ''' as they are.
    ''' </summary>
    Private Sub SetItemSelection()
        If ActionFlag <> "" Then

            If cmbItem.SelectedIndex < 0 Then
                Return
            End If
            Try
                Dim rw As DataRow() = dtItems.Select("item_id=" & cmbItem.SelectedValue.ToString)
                If rw.Length > 0 Then
                    If radiobank.Checked Then
                        chargeBanktxt.Text = rw(0)("Charge")
                        CostBanktxt.Text = rw(0)("cost")
                        chargeCashtxt.Text = ""
                        costCashtxt.Text = ""
                    Else
                        chargeCashtxt.Text = rw(0)("Charge")
                        costCashtxt.Text = rw(0)("cost")
                        chargeBanktxt.Text = ""
                        CostBanktxt.Text = ""
                    End If

                    If rw(0)("cost_AccNo") > 0 Then
                        grppayfrom.Enabled = True
                    Else
                        grppayfrom.Enabled = False
                        costCashtxt.Text = ""
                        CostBanktxt.Text = ""

                    End If
                End If
                ' Zero amounts are shown as empty boxes rather than 0.
                If Val(chargeCashtxt.Text) = 0 Then chargeCashtxt.Text = ""
                If Val(chargeBanktxt.Text) = 0 Then chargeBanktxt.Text = ""
                If Val(CostBanktxt.Text) = 0 Then CostBanktxt.Text = ""
                If Val(costCashtxt.Text) = 0 Then costCashtxt.Text = ""
            Catch ex As Exception

            End Try
            ' When only one paying account exists, it is selected automatically.
            If cmbPayBankAc.Items.Count = 1 Then cmbPayBankAc.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Grid Edit and Delete buttons work only while ActionFlag is non-empty. Edit finds the table
    ''' row by sl_no and copies it into the controls; because setting cmbItem.SelectedValue runs
    ''' SetItemSelection, the stored amounts are assigned after it.
    ''' </summary>
    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            If e.RowIndex >= 0 Then
                If dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNEDIT") Then
                    If ActionFlag = "" Then
                        MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    Dim rnum As Integer = dgEntry.Item("sl_no", e.RowIndex).Value
                    If rnum > 0 Then

                        Dim rw As DataRow() = dttemp.Select("sl_no=" & rnum)
                        If rw.Length > 0 Then
                            activerow = rw(0)
                            cmbItem.SelectedValue = activerow("item_id")
                            qtytxt.Text = activerow("Qty")
                            chargeCashtxt.Text = activerow("charge_cash")
                            chargeBanktxt.Text = activerow("charge_bank")
                            ' Only Cost_bankAccNo is read back, since AppendItem stores the same
                            ' account in Charge_bankAccNo.
                            cmbRecBankAc.SelectedValue = activerow("Cost_bankAccNo")
                            costCashtxt.Text = activerow("Cost_cash")
                            CostBanktxt.Text = activerow("Cost_bank")
                            cmbPayBankAc.SelectedValue = activerow("Pay_bankAccNo")
                            chktrLater.Checked = activerow("TransferLater")
                            Remarkstxt.Text = activerow("notes")
                            radioCash.Checked = activerow("RecMode") = 0
                            radiobank.Checked = activerow("RecMode") = 1
                            radioboth.Checked = activerow("RecMode") = 2

                        End If

                    End If
                ElseIf dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNDEL") Then
                    If ActionFlag = "" Then
                        MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If MsgBox("Delete " & dgEntry.Item("item_name", e.RowIndex).Value, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        ' The row is deleted through its bound DataRowView, and AcceptChanges
                        ' removes it from dttemp so CalcTotal does not read a deleted row.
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

    Private Sub searchtxt_TextChanged_1(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Every keystroke in the search box reloads the list.
        LoadList()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btntrans_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnReports_Click(sender As Object, e As EventArgs)
        frmrepbusiness.MdiParent = frmBillMDI
        frmrepbusiness.Show()
    End Sub

    ''' <summary>
    ''' Transfer Later disables the paying account and clears its selection, so AppendItem then
    ''' stores Pay_bankAccNo as 0.
    ''' </summary>
    Private Sub chktrLater_CheckedChanged(sender As Object, e As EventArgs) Handles chktrLater.CheckedChanged
        lbltransferfrom.Enabled = Not chktrLater.Checked

        cmbPayBankAc.Enabled = Not chktrLater.Checked
        If Not cmbPayBankAc.Enabled Then cmbPayBankAc.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Cash fields show for cash or both, bank fields for bank or both, and the amounts are filled
    ''' again for the new mode.
    ''' </summary>
    Private Sub setrecmod()
        grpCashRec.Visible = radioCash.Checked Or radioboth.Checked
        grpBankRec.Visible = radiobank.Checked Or radioboth.Checked
        SetItemSelection()
    End Sub
    Private Sub radioCash_CheckedChanged(sender As Object, e As EventArgs) Handles radioCash.CheckedChanged
        setrecmod()
    End Sub

    Private Sub radiobank_CheckedChanged(sender As Object, e As EventArgs) Handles radiobank.CheckedChanged
        setrecmod()
    End Sub

    Private Sub radioboth_CheckedChanged(sender As Object, e As EventArgs) Handles radioboth.CheckedChanged
        setrecmod()
    End Sub

    Private Sub chkcredit_CheckedChanged(sender As Object, e As EventArgs) Handles chkcredit.CheckedChanged
        ' A credit bill forces cash receipt mode and locks the mode group; the customer selection
        ' is cleared both when turning it on and off.
        If chkcredit.Checked Then
            cmbCustomer.Enabled = True
            cmbCustomer.SelectedIndex = -1
            radioCash.PerformClick()
            grprecmode.Enabled = False
            PanelCr.Visible = True
        Else
            cmbCustomer.Enabled = False
            cmbCustomer.SelectedIndex = -1
            grprecmode.Enabled = True
            PanelCr.Visible = False
        End If
    End Sub

    Private Sub cmbCustomer_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles cmbCustomer.PreviewKeyDown
        If cmbCustomer.DroppedDown Then cmbCustomer.DroppedDown = False
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCustomer.SelectedIndexChanged
        If cmbCustomer.SelectedIndex >= 0 Then
            partytxt.Text = cmbCustomer.Text
            Try
                ' The phone number is copied from the matching dtCustomer row; lookup errors are
                ' ignored.
                Dim rw As DataRow() = dtCustomer.Select("acc_no=" & cmbCustomer.SelectedValue)
                If rw.Length > 0 Then
                    Phonetxt.Text = rw(0)("Phone")
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not chkcredit.Checked Then
            MsgBox("Credit Bill need to be selected.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' HelpSelectStr2 is cleared first so an earlier value is not reused; after the modal
        ' dialog closes, accounts are reloaded and a non-empty HelpSelectStr2 is selected as the
        ' customer id.
        HelpSelectStr2 = ""
        frmBillAccs.Hide()
        frmBillAccs.nametxt.Text = partytxt.Text
        frmBillAccs.phonetxt.Text = Phonetxt.Text
        frmBillAccs.ShowDialog()
        LoadAccounts(True)
        If Not Isempty(HelpSelectStr2) Then
            cmbCustomer.SelectedValue = CInt(HelpSelectStr2)
        End If

    End Sub

    Private Sub btnCustSearch_Click(sender As Object, e As EventArgs) Handles btnCustSearch.Click
        If Not chkcredit.Checked Then
            MsgBox("Credit Bill need to be selected.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' HelpCustomer leaves its choice in HelpSelectStr, which CInt requires to be numeric.
        HelpCustomer("", Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            cmbCustomer.SelectedValue = CInt(HelpSelectStr)
        End If
    End Sub

    Private Sub btnrefresh_Click(sender As Object, e As EventArgs) Handles btnrefresh.Click
        LoadAccounts(True)
    End Sub

    Private Sub btnslip_Click(sender As Object, e As EventArgs) Handles btnslip.Click
        ' With no slip number typed, the HelpServSlip picker supplies one; the matching
        ' service_slip row then fills party, phone and item, and setting the item runs
        ' SetItemSelection.
        If Isempty(slipNotxt.Text.Trim) Then
            HelpServSlip("", Me, 0, 0)
            If Isempty(HelpSelectStr) Then Exit Sub
            slipNotxt.Text = HelpSelectStr
        End If
        If Not Isempty(slipNotxt.Text) Then
            ' Single quotes are doubled so the slip number stays inside the SQL string literal.
            Dim dt As DataTable = GetDatatable("select * from service_slip where VchrNo = '" & slipNotxt.Text.Trim.Replace("'", "''") & "'", cnnAcc)
            If dt.Rows.Count > 0 Then
                partytxt.Text = dt.Rows(0)("party_name")
                Phonetxt.Text = dt.Rows(0)("phone_no")
                cmbItem.SelectedValue = dt.Rows(0)("item_id")
            End If
            dt.Dispose()
        End If
    End Sub

    Private Sub txtTotalC_TextChanged(sender As Object, e As EventArgs) Handles txtTotalC.TextChanged
        ' Balance is total minus tendered, for example total 250 and tender 300 give -50.
        txtBalanceC.Text = Format(Val(txtTotalC.Text) - Val(txtTenderC.Text), Amountformat.Replace(",", ""))
    End Sub

    Private Sub txtTenderC_TextChanged(sender As Object, e As EventArgs) Handles txtTenderC.TextChanged
        txtBalanceC.Text = Format(Val(txtTotalC.Text) - Val(txtTenderC.Text), Amountformat.Replace(",", ""))
    End Sub

    Private Sub btnOKC_Click(sender As Object, e As EventArgs) Handles btnOKC.Click
        grpTender.Visible = False
    End Sub

    Private Sub grpTender_VisibleChanged(sender As Object, e As EventArgs) Handles grpTender.VisibleChanged
        ' Hiding the tender panel clears the balance and total boxes; showing it puts focus on the
        ' tender box.
        If Not grpTender.Visible Then
            txtBalanceC.Text = ""
            txtBalanceC.Text = ""
            txtTotalC.Text = ""
        Else
            txtTenderC.Focus()
        End If
    End Sub

    Private Sub txtBalanceC_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceC.TextChanged

    End Sub

    Private Sub Phonetxt_TextChanged(sender As Object, e As EventArgs) Handles Phonetxt.TextChanged

    End Sub

    Private Sub Phonetxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Phonetxt.Validating
        ' Only when a phone is entered and the party name is empty, the name comes from the first
        ' Bills row with that phone.
        If Not Isempty(Phonetxt.Text) And Isempty(partytxt.Text) Then
            Dim dt = GetDatatable("Select party_name from Bills where Phone_no ='" & Phonetxt.Text.Trim.Replace("'", "''") & "'", cnnAcc)
            If dt.Rows.Count > 0 Then
                partytxt.Text = dt.Rows(0)(0)
            End If
        End If
    End Sub

    Private Sub dgEntry_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellContentClick

    End Sub

End Class
