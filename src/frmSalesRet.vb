Imports System.Data.OleDb
Imports System.Drawing.Printing


Public Class frmSalesRet
    Dim DsMaster As New DataSet
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDbDataAdapter(comm)
    Dim drow As DataRow
    Dim ActionFlag As String = ""

    Const TableMaster As String = "Inventory_Master"
    Const TableSub As String = "Inventory_Trans"
    Const TableAcc As String = "Acc_Trans"
    Const TransType As String = "SRT"
    Const VchrField As String = "SRET_NO"
    Const VchName As String = "Sales Return"
    Const qty_action As Integer = 1
    Const amt_action As Integer = -1

    Dim activerow As DataRow
    Dim dttemp As New DataTable
    Dim dtAcc As New DataTable
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True
    Dim cb As New OleDbCommandBuilder(DA)
    Dim CurrRow As Integer = 0
    Dim Printer_Name As String
    Dim isCoNamePrint As String


    Private Sub frmPurchase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmPurchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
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
        dttemp.Columns.Add("tax_rate", Type.GetType("System.Single"))
        dttemp.Columns.Add("tax_amt", Type.GetType("System.Single"))
        dttemp.Columns.Add("Cost", Type.GetType("System.Decimal"))

        dgEntry.DataSource = dttemp


        Dim printButton As New DataGridViewImageColumn()
        printButton.HeaderText = "Edit"
        printButton.Name = "btnEdit"
        printButton.Image = My.Resources.editj
        dgEntry.Columns.Insert(0, printButton)
        printButton.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        Dim btnDel As New DataGridViewImageColumn()
        btnDel.HeaderText = "Del"
        btnDel.Name = "btnDel"
        btnDel.Image = My.Resources.closej
        dgEntry.Columns.Insert(8, btnDel)
        btnDel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        LoadAccounts()
        InitialiseControls()
        LoadList()
        isformloading = False
        setGrid()
        SetControls()
    End Sub

    Private Sub LoadAccounts()
        dtAcc = GetDatatable("Select Acc_no,Acc_Name from Accounts where grp_code=15 order by acc_name ", cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        cmbAccount.SelectedIndex = -1
    End Sub

    Private Sub setGrid()
        If isformloading Then Exit Sub
        Try
            dgEntry.Columns("sl_no").HeaderText = "SL#"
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

            dgEntry.Columns("tax_amt").Width = dgEntry.Width * 0.07
            dgEntry.Columns("tax_amt").DefaultCellStyle.Format = Rateformat
            dgEntry.Columns("tax_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If G_TaxSystem.ToUpper.Equals("OFF") Then
                dgEntry.Columns("tax_rate").Visible = False
                dgEntry.Columns("tax_amt").Visible = False
                lbltaxAmt.Visible = False
                itemtaxAmttxt.Visible = False
            ElseIf G_TaxSystem.ToUpper.Equals("VAT") Then
                dgEntry.Columns("tax_rate").HeaderText = "VAT%"
                dgEntry.Columns("tax_amt").HeaderText = "VAT.Amt"
            ElseIf G_TaxSystem.ToUpper.Equals("GST") Then
                dgEntry.Columns("tax_rate").HeaderText = "GST%"
                dgEntry.Columns("tax_amt").HeaderText = "GST.Amt"
            End If


            For idx As Integer = 0 To dgEntry.Columns.Count - 1
                Select Case dgEntry.Columns(idx).Name
                    Case "Quantity", "Rate"
                        dgEntry.Columns(idx).ReadOnly = False
                    Case Else
                        dgEntry.Columns(idx).ReadOnly = True
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub dgEntry_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellEndEdit
        If Isempty(dgEntry.CurrentRow.Cells("Quantity").Value) Then
            dgEntry.CurrentRow.Cells("Quantity").Value = 0
            MsgBox("Invalid Quantity", MsgBoxStyle.Exclamation)
        ElseIf dgEntry.CurrentRow.Cells("Quantity").Value <= 0 Then
            dgEntry.CurrentRow.Cells("Quantity").Value = 0
            MsgBox("Invalid Quantity", MsgBoxStyle.Exclamation)
        End If

        If Isempty(dgEntry.CurrentRow.Cells("Rate").Value) Then
            dgEntry.CurrentRow.Cells("Rate").Value = 0
            MsgBox("Invalid Rate", MsgBoxStyle.Exclamation)
        ElseIf dgEntry.CurrentRow.Cells("Rate").Value <= 0 Then
            dgEntry.CurrentRow.Cells("Rate").Value = 0
            MsgBox("Invalid Rate", MsgBoxStyle.Exclamation)
        End If

        dgEntry.CurrentRow.Cells("Amount").Value = dgEntry.CurrentRow.Cells("Quantity").Value * dgEntry.CurrentRow.Cells("Rate").Value
        If Not G_TaxSystem.ToUpper.Equals("OFF") Then
            dgEntry.CurrentRow.Cells("tax_amt").Value = (dgEntry.CurrentRow.Cells("Amount").Value * dgEntry.CurrentRow.Cells("tax_rate").Value) / 100
        Else
            dgEntry.CurrentRow.Cells("tax_amt").Value = 0
        End If
        CalcTotal()
    End Sub

    Sub LoadList(Optional ByVal mstr As String = "")
        Dim strsql As String
        strsql = "Select Voucher_No, amount+tax_amt+additions-discount as amount,entry_date,party_name as customer, inv_no as Ref_No,Entry_no,pkey" & _
                    " from Inventory_Master where trans_type like '" & TransType & "' " & IIf(Isempty(mstr), "", " and (party_name like '%" & Replace(mstr, "'", "''") & "%' or inv_no like '" & Replace(mstr, "'", "''") & "%') ") & " order by entry_No desc"

        dgList.Columns.Clear()
        comm.CommandText = strsql
        DA.SelectCommand = comm
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)

        dgList.DataSource = DsMaster.Tables(0)

        dgList.Columns("Entry_Date").HeaderText = "Vch Date"
        dgList.Columns("customer").Width = dgList.Width * 0.6

        dgList.Columns("amount").Width = dgList.Width * 0.3
        dgList.Columns("amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If CheckIfEntryBlocked() Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", _
           MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If cmbPayMode.SelectedIndex <= 0 Then
            MsgBox("Please Select Paymode", MsgBoxStyle.Exclamation)
            cmbPayMode.DroppedDown = True
            Exit Sub
        End If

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

        If SaveEntry() Then
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
                dttemp.Rows.Clear()
            End If
            ActionFlag = ""
            SetControls()
            Cursor = Cursors.Default

            btnSave.Enabled = False
            btnEdit.Enabled = True
            btnDel.Enabled = True
            LoadList()
        Else
            btnSave.Enabled = True
            Cursor = Cursors.Default
        End If

    End Sub

    Private Function SaveEntry() As Boolean
        Dim strsql As String, mSelstr As String
        Dim mVchrno As String
        Dim comm As OleDbCommand = cnnAcc.CreateCommand
        Dim comm2 As OleDbCommand = cnnAcc.CreateCommand
        Dim comm3 As OleDbCommand = cnnAcc.CreateCommand
        Dim cb As New OleDbCommandBuilder
        Dim DA As New OleDbDataAdapter(comm)
        Dim DA2 As New OleDbDataAdapter(comm2)
        Dim DA3 As New OleDbDataAdapter(comm3)
        Dim STrans As OleDb.OleDbTransaction
        Dim dFRow, dtRow, daRow As DataRow
        Dim Ds As New DataSet
        Dim count As Long = 0
        Dim dtinv As New DataTable
        Dim VatGroup As Long = 28
        Dim TotalTax As Single = Val(netamttxt.Text) - Val(totaltxt.Text)
        Dim taxfact As Single
        Dim mOrderno As String

        If TotalTax <> 0 Then
            taxfact = 1 + (TotalTax / Val(totaltxt.Text))
        End If
        Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, count, True) 'get next Sequence number updates seq. tab
            txtEntryNo.Text = Str(count)
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                mSelstr = "Unable to update Entry No, please try again "
                MsgBox(mSelstr, MsgBoxStyle.Information, "Error getting next No")
                btnSave.Enabled = True
                Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag

            Case "NEW", "EDIT"

                If ActionFlag = "NEW" Then
                    strsql = "Select * from Inventory_Master where Entry_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                    comm.CommandText = strsql
                    DA.SelectCommand = comm
                    DA.Fill(Ds, TableMaster)

                    If Ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Ds.Tables.Clear()
                        Return False
                    End If

                    dFRow = Ds.Tables(TableMaster).NewRow

                    dFRow("Entry_no") = Val(txtEntryNo.Text)
                    dFRow("Voucher_no") = Trim(vchrnotxt.Text)
                    dFRow("trans_type") = TransType
                    comm3.CommandText = "select * from Acc_Trans where Pkey=0"
                    DA3.SelectCommand = comm3
                    DA3.Fill(Ds, TableAcc)

                    comm2.CommandText = "select * from Inventory_Trans where pkey=0"
                    DA2.SelectCommand = comm2
                    DA2.Fill(Ds, TableSub)

                Else

                    strsql = "Select * from Inventory_Master where Entry_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                    comm.CommandText = strsql
                    DA.SelectCommand = comm
                    DA.Fill(Ds, TableMaster)


                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        Ds.Tables.Clear()
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Return False

                    End If
                    dFRow = Ds.Tables(TableMaster).Rows(0)

                    comm3.CommandText = "select * from Acc_Trans where Trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                    DA3.SelectCommand = comm3
                    DA3.Fill(Ds, TableAcc) 'read old data
                    For Each daRow In Ds.Tables(TableAcc).Rows
                        daRow.Delete()
                    Next

                    comm2.CommandText = "select * from Inventory_Trans where entry_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                    DA2.SelectCommand = comm2
                    DA2.Fill(Ds, TableSub) 'read old data

                    dtinv = Ds.Tables(TableSub).Clone
                    CopyRows(Ds.Tables(TableSub), dtinv) 'make copy of old rows before deleting them
                    For Each dtRow In Ds.Tables(TableSub).Rows
                        dtRow.Delete()
                    Next


                End If

                Dim CustAcc As Integer = 1001
                If cmbAccount.SelectedIndex >= 0 Then
                    CustAcc = Val(cmbAccount.SelectedValue.ToString)
                End If

                dFRow("party_name") = cmbAccount.Text
                dFRow("Entry_Date") = DtptransDate.Value.Date
                dFRow("Amount") = Val(totaltxt.Text)
                dFRow("inv_no") = invnotxt.Text
                dFRow("Acc_No") = CustAcc
                dFRow("Pay_mode") = cmbPayMode.SelectedIndex
                dFRow("Tax_Amt") = Val(taxTotaltxt.Text)
                dFRow("Additions") = Val(additionstxt.Text)
                dFRow("Discount") = Val(discountxt.Text)
                dFRow("Amt_Action") = amt_action

                Dim mCostamt As Decimal = 0

                For i As Integer = 0 To dttemp.Rows.Count - 1

                    dtRow = Ds.Tables(TableSub).NewRow
                    dtRow("Entry_no") = Val(txtEntryNo.Text) 'serial code num
                    dtRow("prod_code") = dttemp.Rows(i).Item("Prod_code")
                    dtRow("unit") = dttemp.Rows(i).Item("unit")
                    dtRow("Rate") = dttemp.Rows(i).Item("Rate")
                    dtRow("Quantity") = dttemp.Rows(i).Item("Quantity")
                    dtRow("TaxRate") = dttemp.Rows(i).Item("Tax_Rate")
                    dtRow("Tax_amt") = dttemp.Rows(i).Item("Tax_amt")
                    dtRow("SL_no") = dttemp.Rows(i).Item("SL_no")
                    dtRow("Cost") = dttemp.Rows(i).Item("Cost")
                    dtRow("trans_date") = DtptransDate.Value.Date
                    dtRow("Trans_Type") = TransType
                    dtRow("qty_action") = qty_action
                    dtRow("pack_qty") = 1
                    Ds.Tables(TableSub).Rows.Add(dtRow)
                    mCostamt = mCostamt + (dttemp.Rows(i).Item("cost") * dttemp.Rows(i).Item("quantity"))

                Next

                dFRow("Cost_Amount") = mCostamt

                If ActionFlag = "NEW" Then
                    Ds.Tables(TableMaster).Rows.Add(dFRow)
                End If

                If G_TaxSystem.ToUpper = "VAT" Or G_TaxSystem.ToUpper = "GST" Then
                    Dim mAmount As Decimal = 0
                    mAmount = mAmount + (Val(netamttxt.Text) - Val(taxTotaltxt.Text))

                    daRow = Ds.Tables(TableAcc).NewRow

                    daRow("trans_no") = Val(txtEntryNo.Text)
                    mSelstr = "Sales Return #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    daRow("trans_Date") = DtptransDate.Value.Date
                    daRow("Vchr_no") = Trim(vchrnotxt.Text)
                    daRow("Amount") = mAmount
                    daRow("Narration") = Mid(mSelstr, 1, 100)
                    daRow("DrAcc_No") = VatGroup
                    daRow("CrAcc_No") = CustAcc
                    daRow("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(daRow)

                    If Val(taxTotaltxt.Text) > 0 Then
                        daRow = Ds.Tables(TableAcc).NewRow

                        daRow("trans_no") = Val(txtEntryNo.Text)
                        mSelstr = "VAT  on Inv #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                        daRow("trans_Date") = DtptransDate.Value.Date
                        daRow("Vchr_no") = Trim(vchrnotxt.Text)
                        daRow("Amount") = Val(taxTotaltxt.Text)
                        daRow("Narration") = Mid(mSelstr, 1, 100)
                        daRow("DrAcc_No") = 29 'vat acc no
                        daRow("CrAcc_No") = CustAcc
                        daRow("Trans_Type") = TransType
                        Ds.Tables(TableAcc).Rows.Add(daRow)
                    End If
                Else

                    daRow = Ds.Tables(TableAcc).NewRow

                    daRow("trans_no") = Val(txtEntryNo.Text)
                    mSelstr = "Inv #:" & invnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    daRow("trans_Date") = DtptransDate.Value.Date
                    daRow("Vchr_no") = Trim(vchrnotxt.Text)
                    daRow("Amount") = Val(netamttxt.Text)
                    daRow("Narration") = Mid(mSelstr, 1, 100)
                    daRow("DrAcc_No") = VatGroup
                    daRow("CrAcc_No") = CustAcc
                    daRow("Trans_Type") = TransType
                    Ds.Tables(TableAcc).Rows.Add(daRow)

                End If

                STrans = cnnAcc.BeginTransaction

                Try

                    comm3.Transaction = STrans
                    comm.Transaction = STrans
                    comm2.Transaction = STrans

                    cb.DataAdapter = DA
                    DA.Update(Ds, TableMaster)

                    cb.DataAdapter = DA3
                    DA3.Update(Ds, TableAcc)

                    cb.DataAdapter = DA2
                    DA2.Update(Ds, TableSub)

                    STrans.Commit()
                    SaveEntry = True
                    If ActionFlag = "NEW" Then
                        UpDateStock(dttemp, True)
                    Else
                        UpDateStock(dtinv, False)
                        UpDateStock(dttemp, True)
                    End If

                Catch ex As Exception
                    If SaveEntry = True Then
                        MsgBox("Stock Update failed..!" & vbCrLf & ex.Message & "  " & _
                            ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    Else
                        STrans.Rollback()
                        MsgBox("Update failed..!" & vbCrLf & ex.Message & "  " & _
                            ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                        SaveEntry = False
                        If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                            'if data not saved, reset the serial in the table
                            SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text))
                            txtEntryNo.Text = ""
                            vchrnotxt.Text = "<AUTO>"
                        End If
                    End If

                End Try


            Case "DELETE"

                BackColor = Color.Tomato

                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Deleting....!") = MsgBoxResult.Yes Then

                    STrans = cnnAcc.BeginTransaction
                    Try

                        comm3.Transaction = STrans
                        comm.Transaction = STrans
                        comm2.Transaction = STrans

                        ' get entry

                        strsql = "Select * from Inventory_Trans where Entry_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                        comm2.CommandText = strsql
                        DA2.SelectCommand = comm2
                        DA2.Fill(Ds, TableSub)

                        'store to later update the stock, give qtyaction = .. sales should INCREASE stock, purchases-DECREASES

                        dtinv = Ds.Tables(TableSub).Clone
                        CopyRows(Ds.Tables(TableSub), dtinv) 'make copy (for deleting stock update later) of old rows before deleting them

                        For Each dtRow In Ds.Tables(TableSub).Rows
                            dtRow.Delete()
                        Next

                        cb.DataAdapter = DA2
                        DA2.Update(Ds, TableSub) 'delete product entries

                        mSelstr = "DELETE FROM  Acc_Trans  WHERE trans_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                        comm3.CommandText = mSelstr
                        comm3.ExecuteNonQuery()

                        mSelstr = "DELETE FROM  Inventory_Master  WHERE Entry_no=" & Trim(txtEntryNo.Text) & " and trans_type like '" & TransType & "' "
                        comm.CommandText = mSelstr
                        comm.ExecuteNonQuery()

                        STrans.Commit()
                        SaveEntry = True

                        UpDateStock(dtinv, False)
                        dttemp.Rows.Clear()
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        STrans.Rollback()
                        MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                        SaveEntry = False

                    End Try

                Else
                    SaveEntry = False
                End If

                Me.BackColor = Me.Tag
                Cursor = Cursors.Default

        End Select

        Cursor = Cursors.Default
        DA2.Dispose()
        DA.Dispose()
        DA3.Dispose()
        comm.Dispose()
        comm2.Dispose()
        comm3.Dispose()
        Ds.Dispose()
        cb.Dispose()
        dtRow = Nothing
        dFRow = Nothing
        daRow = Nothing

    End Function

    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    Sub ClearScreen()
        dttemp.Rows.Clear()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        taxTotaltxt.Text = ""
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
        costtxt.Text = ""
        pricetxt.Text = ""
        itemamttxt.Text = ""
        itemtaxAmttxt.Text = ""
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
                vchrnotxt.Text = "<Auto>"
                cmbPayMode.SelectedIndex = 1
                Panelnavig.Enabled = False
                cmbAccount.SelectedIndex = -1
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


    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs)

        If dttemp.Rows.Count > 0 And (Not ActionFlag = "") Then
            If MsgBox("Close without saving changes ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Nothing) = MsgBoxResult.Yes Then

                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList()
    End Sub


    Private Sub dgList_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
                Exit Sub
            End If

            If Not ActionFlag = "" Then
                Exit Sub
            End If

            Dim mEno As String, vData As String
            vData = dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString
            If Isempty(vData) Then Exit Sub
            mEno = vData

            CheckNload(mEno)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Function CheckNload(ENoStr As String) As Boolean

        On Error GoTo errorhandler
        Dim mReader As OleDbDataReader
        Dim dtPurch As New DataTable
        Dim drMast As DataRow
        Dim drprod As DataRow

        Cursor = Cursors.WaitCursor
        InitialiseControls()
        dttemp.Rows.Clear()

        dtPurch = GetDatatable("SELECT * from Inventory_Master where Entry_no=" & ENoStr & " and trans_type like '" & TransType & "' ", cnnAcc)
        If dtPurch.Rows.Count = 0 Then
            Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            dtPurch = Nothing
            Return False
        End If
        drMast = dtPurch.Rows(0)

        txtEntryNo.Text = Str(drMast("entry_no"))
        vchrnotxt.Text = drMast("Voucher_no")
        DtptransDate.Value = CDate(drMast("Entry_Date"))
        cmbAccount.SelectedValue = drMast("acc_No")
        invnotxt.Text = (drMast("inv_no"))
        cmbPayMode.SelectedIndex = drMast("Pay_mode")
        additionstxt.Text = drMast("Additions")
        discountxt.Text = drMast("Discount")
        taxTotaltxt.Text = drMast("Tax_Amt")

        Dim dtPurchbody As New DataTable
        dtPurchbody = GetDatatable("SELECT * from Inventory_Trans where Entry_no=" & ENoStr & _
                                   " and trans_type like '" & TransType & "' order by sl_no", cnnAcc)

        Dim drPurchbody As DataRow
        Dim dblTot As Decimal = 0
        Dim drnewrow As DataRow

        For Each drPurchbody In dtPurchbody.Rows

            drnewrow = dttemp.NewRow
            drnewrow("Prod_code") = drPurchbody("prod_code")

            drnewrow("prod_name") = GetProdName(drPurchbody("prod_code"), "")


            drnewrow("Quantity") = drPurchbody("Quantity")
            drnewrow("Rate") = drPurchbody("Rate")
            drnewrow("Unit") = drPurchbody("Unit")
            drnewrow("Amount") = drPurchbody("Rate") * drPurchbody("Quantity")

            drnewrow("Tax_Rate") = drPurchbody("TaxRate")
            drnewrow("Tax_Amt") = drPurchbody("Tax_Amt")
            drnewrow("Cost") = drPurchbody("Cost")
            drnewrow("Sl_no") = drPurchbody("sl_no")
            dblTot = dblTot + drnewrow("Amount")
            dttemp.Rows.Add(drnewrow)
            CheckNload = True
        Next

        Cursor = Cursors.Default
        CheckNload = True
        CalcTotal()
        CalcNet()
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        btnSave.Enabled = False
        btnAbort.Enabled = False


        dtPurch.Dispose()
        dtPurchbody.Dispose()
        Exit Function

errorhandler:

        If Err.Number = 13 Then
            Resume Next
        End If

        MsgBox(Err.Description)
        Resume Next


    End Function
    Private Sub ItemNametxt_Click(sender As System.Object, e As System.EventArgs) Handles ItemNametxt.Click

    End Sub


    Private Sub searchtxt_Click(sender As System.Object, e As System.EventArgs) Handles searchtxt.Click

    End Sub

    Private Sub searchtxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles searchtxt.TextChanged
        LoadList(searchtxt.Text)
    End Sub

    Private Sub codetxt_Click(sender As System.Object, e As System.EventArgs) Handles codetxt.Click

    End Sub

    Private Sub costtxt_Click(sender As System.Object, e As System.EventArgs) Handles costtxt.Click

    End Sub

    Private Sub pricetxt_Click(sender As System.Object, e As System.EventArgs) Handles pricetxt.Click

    End Sub


    Private Sub qtytxt_Click(sender As System.Object, e As System.EventArgs) Handles qtytxt.Click

    End Sub


    Private Sub reordertxt_Click(sender As System.Object, e As System.EventArgs) Handles itemamttxt.Click

    End Sub

    Private Sub Label12_Click(sender As System.Object, e As System.EventArgs) Handles Label12.Click
        ExporttoExcelDG("Items", dgList, 0)
    End Sub


    Private Sub codetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Not Isempty(codetxt.Text) Then

                isProdValidationNeeded = False
                If Not CheckNLoadprodDet(codetxt.Text) Then

                    isProdValidationNeeded = True
                    prodhelp()
                    Exit Sub
                End If
                isProdValidationNeeded = True
                Exit Sub

            End If

            prodhelp()

        End If
    End Sub
    Private Sub prodhelp()
        HelpProducts(codetxt.Text, Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            CheckNLoadprodDet(codetxt.Text)
            Exit Sub
        End If

    End Sub


    Private Function CheckNLoadprodDet(prodcode As Object) As Boolean

        If Not ProductCheck(codetxt.Text, "E", True) Then Exit Function
        If ProductDetails.Inactive Then Return False
        ItemNametxt.Text = ProductDetails.prod_name
        pricetxt.Text = ProductDetails.price_sales
        Unittxt.Text = ProductDetails.unit
        costtxt.Text = IIf(ProductDetails.cost = 0, ProductDetails.prate, ProductDetails.cost)
        costtxt.Tag = ProductDetails.TaxRate
        codetxt.Text = ProductDetails.prod_code

        If prodcode.Equals(ProductDetails.barcode) Then
            If Val(pricetxt.Text) > 0 Then
                If Val(qtytxt.Text) = 0 Then
                    qtytxt.Text = "1"
                End If
                calcitemtot()

                AppendItem()
            Else
                pricetxt.Focus()
                pricetxt.ReadOnly = False
                MsgBox("Invalid Price", MsgBoxStyle.Exclamation)

            End If
        ElseIf qtytxt.Enabled Then
            qtytxt.Focus()

        End If
        Return True
    End Function


    Private Sub qtytxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles qtytxt.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Val(qtytxt.Text) > 0 AndAlso pricetxt.Enabled Then pricetxt.Focus()
        End If
    End Sub
    Private Sub qtytxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles qtytxt.TextChanged
        calcitemtot()
    End Sub

    Private Sub pricetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pricetxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            AppendItem()
        End If
    End Sub

    Private Sub calcitemtot()
        itemamttxt.Text = Format(Val(qtytxt.Text) * Val(pricetxt.Text), Amountformat.Replace(",", ""))
        If Not G_TaxSystem.ToUpper.Equals("OFF") Then
            itemtaxAmttxt.Text = (Val(itemamttxt.Text) * costtxt.Tag) / 100
        End If
    End Sub

    Private Sub AppendItem()

        If Val(qtytxt.Text) <= 0 Then
            MsgBox("Quantity is required", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf Val(pricetxt.Text) <= 0 Then
            MsgBox("Price is required", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf Val(pricetxt.Text) <= 0 Then
            MsgBox("Selling Price is required", MsgBoxStyle.Exclamation)

        End If

        Dim blnNew As Boolean = False
        If activerow Is Nothing Then
            activerow = dttemp.NewRow
            blnNew = True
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
        If blnNew Then dttemp.Rows.Add(activerow)
        InitialiseControls()
        activerow = Nothing
        CalcTotal()
        codetxt.Focus()
        dgEntry.FirstDisplayedScrollingRowIndex = dgEntry.Rows.Count - 1
    End Sub
    Private Sub CalcTotal()
        Dim mTotal As Decimal = 0
        Dim mTaxtotal As Decimal = 0
        Dim count As Integer
        Dim drcurr As DataRow
        Try
            count = 1
            For Each drcurr In dttemp.Rows
                drcurr("sl_no") = count
                count = count + 1
                mTotal = mTotal + drcurr("Amount")
                mTaxtotal = mTaxtotal + (IIf(IsDBNull(drcurr("tax_amt")), 0, drcurr("tax_amt")))
            Next drcurr
            totaltxt.Text = Format(mTotal, Amountformat.Replace(",", ""))
            taxTotaltxt.Text = Format(mTaxtotal, Amountformat.Replace(",", ""))
            CalcNet()
        Catch ex As Exception
            MsgBox("Error in totalling", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub CalcNet()
        Dim mTotal As Decimal = 0
        mTotal = (Val(totaltxt.Text) + Val(additionstxt.Text) + Val(taxTotaltxt.Text) - Val(discountxt.Text))

        netamttxt.Text = Format(mTotal, Amountformat.Replace(",", ""))
    End Sub

    Private Sub frmpurchase_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        setGrid()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        CheckNload(txtEntryNo.Text)
        InitialiseControls()
        ActionFlag = "EDIT"
        SetControls()
        codetxt.Focus()
    End Sub

    Private Sub dgEntry_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgEntry.CellBeginEdit
        If ActionFlag = "" Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub btnAdd_Click_1(sender As Object, e As EventArgs) Handles btnAdd.Click
        AppendItem()
    End Sub


    Private Sub codetxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles codetxt.Validating
        If isProdValidationNeeded AndAlso (Not Isempty(codetxt.Text)) AndAlso Not ProductCheck(codetxt.Text, "E", True) Then


            codetxt.Text = ""
        End If
    End Sub

    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim vdata As Integer, vrow As DataRow()
            If dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNEDIT") Then
                If ActionFlag = "" Then
                    MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                vdata = dgEntry.Item("sl_no", e.RowIndex).Value
                If vdata <= 0 Then Exit Sub
                vrow = dttemp.Select("sl_no=" & vdata)

                If vrow.Length > 0 Then
                    activerow = vrow(0)
                    codetxt.Text = activerow("prod_code")
                    ItemNametxt.Text = activerow("prod_name")
                    qtytxt.Text = activerow("Quantity")
                    Unittxt.Text = activerow("unit")
                    costtxt.Text = activerow("cost")
                    pricetxt.Text = activerow("rate")
                    costtxt.Tag = activerow("tax_rate")
                    qtytxt.Focus()
                    calcitemtot()
                End If


            ElseIf dgEntry.Columns(e.ColumnIndex).Name.ToUpper.Equals("BTNDEL") Then
                If ActionFlag = "" Then
                    MsgBox("Click Voucher Edit Button to start Editing", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If MsgBox("Delete " & dgEntry.Item("prod_name", e.RowIndex).Value, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Nothing) = MsgBoxResult.Yes Then
                    CType(dgEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Delete()
                    dttemp.AcceptChanges()
                    CalcTotal()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub taxtxt_TextChanged(sender As Object, e As EventArgs) Handles taxTotaltxt.TextChanged
        CalcNet()
    End Sub

    Private Sub additionstxt_TextChanged(sender As Object, e As EventArgs) Handles additionstxt.TextChanged
        CalcNet()
    End Sub

    Private Sub discountxt_TextChanged(sender As Object, e As EventArgs) Handles discountxt.TextChanged
        CalcNet()
    End Sub

    Private Sub UpDateStock(dTable As DataTable, IsAdd As Boolean)
        Dim Ds As New DataSet
        Dim dtRow As DataRow
        Dim num As Double = 0
        Dim factor As Single = 1


        If IsAdd Then
            For Each dtRow In dTable.Rows
                factor = CSng(dtRow("rate"))
                num = CDbl(dtRow("Quantity"))
                RunSQLcmd("update products set quantity=quantity + " & num & " where prod_code='" & Replace(dtRow("prod_code").ToString, "'", "''") & "'")
            Next
        Else
            For Each dtRow In dTable.Rows
                factor = CSng(dtRow("rate"))
                num = CDbl(dtRow("Quantity"))
                RunSQLcmd("update products set quantity=quantity - " & num & " where prod_code='" & Replace(dtRow("prod_code").ToString, "'", "''") & "'")
            Next
        End If

    End Sub


    Private Sub btnnew_Click(sender As Object, e As EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        codetxt.Focus()
    End Sub


    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub


    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Inventory_Master where trans_type like '" & TransType & "'")
    End Sub

    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        NavigateTo("Select  entry_no from Inventory_Master where entry_no < " & Val(txtEntryNo.Text) & " and trans_type like '" & TransType & "' order by entry_no desc; ")
    End Sub

    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from Inventory_Master where entry_no > " & Val(txtEntryNo.Text) & " and trans_type like '" & TransType & "' order by entry_no ; ")
    End Sub

    Private Sub NavigateTo(SQuery As String)
        Dim mVno As Long
        mVno = GetNavigNo(SQuery)
        If mVno = 0 Then Exit Sub
        If CheckNload(mVno) Then
            btnEdit.Enabled = True
            btnDel.Enabled = btnEdit.Enabled
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        prodhelp()
    End Sub

    Private Sub pricetxt_TextChanged(sender As Object, e As EventArgs) Handles pricetxt.TextChanged
        calcitemtot()
    End Sub


    Private Sub printdoc(Optional ByVal isPreview As Boolean = False)
        Printer_Name = GetRegistryKey("SaleInvPrinter", "")
        isCoNamePrint = GetRegistryKey("PrintHSalesInv", "YES").ToUpper.Equals("YES")
        Dim prdiag1 As New PrintDialog
        CurrRow = 0
        Dim pr_found As Boolean = False
        Try
            If Not Isempty(Printer_Name) Then
                For i As Integer = 0 To PrinterSettings.InstalledPrinters.Count - 1
                    If Printer_Name = PrinterSettings.InstalledPrinters(i) Then
                        prdiag1.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(i)
                        pr_found = True
                        Exit For
                    End If
                Next
            End If
            If pr_found Then
                prdiag1.PrinterSettings.PrinterName = Printer_Name
            Else
                If prdiag1.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If

            If prdiag1.PrinterSettings.PrinterName <> "" Then
                Printer_Name = prdiag1.PrinterSettings.PrinterName
            Else

                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                Exit Sub
            End If

            If isPreview Then

                Using objprintdiag As New PrintPreviewDialog

                    objprintdiag.Document = doctoprint
                    objprintdiag.Document.PrinterSettings.PrinterName = Printer_Name
                    objprintdiag.ClientSize = New Size(600, 600)
                    objprintdiag.ShowDialog()
                End Using
                Exit Sub

            End If


            doctoprint.PrinterSettings.PrinterName = Printer_Name
            doctoprint.Print()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private WithEvents doctoprint As New Printing.PrintDocument

    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles doctoprint.PrintPage


        Dim recordNo As Integer

        Dim companieFont As New Font("Arial", 14, FontStyle.Bold)
        Dim Font0 As New Font("Arial", 12, FontStyle.Bold)
        Dim Font1 As New Font("Arial", 10, FontStyle.Bold)
        Dim Font2 As New Font("Arial", 9, FontStyle.Regular)
        Dim Font7 As New Font("Arial", 7, FontStyle.Regular)
        Dim FontUnderLine As New Font("Arial", 9, FontStyle.Bold)

        Dim solidBrush As Brush = System.Drawing.Brushes.Black

        Dim intRowLines As Integer = 0
        Dim DicRowCount As New Dictionary(Of String, Integer)
        Dim DicRowCountst As New Dictionary(Of String, Integer)
        Dim DicRowText As New Dictionary(Of String, String)
        Dim strcurr As String
        Dim lineRow As DataRow
        Dim mLeft As Single = 827 - 40 - 15 'remove margin left and right
        Static mPageno As Long = 1
        Dim mLineFeed As Single
        mLineFeed = 28
        intRowLines = 28
        Dim x As Single = 60
        Dim mAdd As Single = x
        Dim i, mItemNum As Short
        i = 0
        mItemNum = 0
        Dim trwidth As Short = 0
        Dim ypos As Single = 23

        i = 1
        strcurr = ""
        If isCoNamePrint Then
            mAdd = e.Graphics.MeasureString(ActiveCompany.Name, Font0, mLeft, StringFormat.GenericTypographic).Width
            If i = 1 Then
                mAdd = (mLeft / 2) - (mAdd / 2)
            ElseIf i = 2 Then
                mAdd = mLeft - mAdd - 10
            Else
                mAdd = 0
            End If
            e.Graphics.DrawString(ActiveCompany.Name, Font0, System.Drawing.Brushes.Black, x + mAdd, intRowLines, StringFormat.GenericTypographic)

            intRowLines = intRowLines + ypos
            strcurr = ActiveCompany.Add1 & "  " & ActiveCompany.Add2
            mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
            If i = 1 Then
                mAdd = (mLeft / 2) - (mAdd / 2)
            ElseIf i = 2 Then
                mAdd = mLeft - mAdd - 10
            Else
                mAdd = 0
            End If
            e.Graphics.DrawString(strcurr, Font2, System.Drawing.Brushes.Black, x + mAdd, intRowLines, StringFormat.GenericTypographic)

            intRowLines = intRowLines + ypos
            strcurr = ActiveCompany.Phone
            mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
            If i = 1 Then
                mAdd = (mLeft / 2) - (mAdd / 2)
            ElseIf i = 2 Then
                mAdd = mLeft - mAdd - 10
            Else
                mAdd = 0
            End If
            e.Graphics.DrawString(strcurr, Font2, System.Drawing.Brushes.Black, x + mAdd, intRowLines, StringFormat.GenericTypographic)
            intRowLines = intRowLines + 30
        Else
            intRowLines = intRowLines + 60
        End If


        strcurr = "SALES RETURN"
        mAdd = e.Graphics.MeasureString(strcurr, Font1, mLeft, StringFormat.GenericTypographic).Width
        mAdd = (mLeft / 2) - (mAdd / 2) - 20
        e.Graphics.DrawString(strcurr, Font1, System.Drawing.Brushes.Black, x + mAdd, intRowLines, StringFormat.GenericTypographic)

        intRowLines = intRowLines + ypos
        strcurr = "Invoice No : " & vchrnotxt.Text
        e.Graphics.DrawString(strcurr, FontUnderLine, System.Drawing.Brushes.Black, x, intRowLines, StringFormat.GenericTypographic)

        strcurr = "Date : " & Format(DtptransDate.Value, DateFormat)
        mAdd = e.Graphics.MeasureString(strcurr, FontUnderLine, mLeft, StringFormat.GenericTypographic).Width
        mAdd = mLeft - mAdd - 65
        e.Graphics.DrawString(strcurr, FontUnderLine, System.Drawing.Brushes.Black, x + mAdd, intRowLines, StringFormat.GenericTypographic)

        intRowLines = intRowLines + ypos
        mAdd = e.Graphics.MeasureString("Page: " & mPageno.ToString.Trim, Font7, mLeft - 15, StringFormat.GenericTypographic).Width
        mAdd = mLeft - mAdd - 60
        e.Graphics.DrawString("Page: " & mPageno.ToString.Trim, Font7, System.Drawing.Brushes.Black, x + mAdd, intRowLines - 40, StringFormat.GenericTypographic)

        Dim xpos As Integer = 95 'width
        '--------- table

        Dim yTopLine As Integer = 0
        Dim yfirstline As Integer = intRowLines
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, intRowLines, mLeft, intRowLines)

        intRowLines = intRowLines + 7
        e.Graphics.DrawString("SL#", FontUnderLine, System.Drawing.Brushes.Black, x + 5, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Description", FontUnderLine, System.Drawing.Brushes.Black, x + 40, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Quantity", FontUnderLine, System.Drawing.Brushes.Black, x + mLeft + xpos - 360, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Rate", FontUnderLine, System.Drawing.Brushes.Black, x + mLeft + xpos - 270, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Amount", FontUnderLine, System.Drawing.Brushes.Black, x + mLeft + xpos - 210, intRowLines, StringFormat.GenericTypographic)
        intRowLines = intRowLines + ypos
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, intRowLines, mLeft, intRowLines)

        'make table rows

        recordNo = dttemp.Rows.Count - 1
        intRowLines = intRowLines + 8

        For pagecount As Integer = CurrRow To recordNo

            If intRowLines + mLineFeed > e.PageBounds.Height - 60 Then

                e.Graphics.DrawString("Continued...", Font2, System.Drawing.Brushes.Black, x + mLeft - 100, intRowLines, StringFormat.GenericTypographic)
                CurrRow = pagecount
                yTopLine = intRowLines
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x, intRowLines, mLeft, intRowLines)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x, yfirstline, x, yTopLine)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x + 30, yfirstline, x + 30, yTopLine)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 390, yfirstline, x + mLeft + xpos - 390, yTopLine)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 300, yfirstline, x + mLeft + xpos - 300, yTopLine)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 250, yfirstline, x + mLeft + xpos - 250, yTopLine)

                e.HasMorePages = True
                mPageno = mPageno + 1
                Return
            End If

            mItemNum = mItemNum + 1
            lineRow = dttemp.Rows(pagecount)
            e.Graphics.DrawString(lineRow("Sl_No").ToString(), Font2, System.Drawing.Brushes.Black, x + 5, intRowLines, StringFormat.GenericTypographic)
            e.Graphics.DrawString(lineRow("prod_name"), Font2, System.Drawing.Brushes.Black, x + 40, intRowLines, StringFormat.GenericTypographic)

            strcurr = Format(lineRow("Quantity"), "###,##0.00") + " " + lineRow("Unit").Trim
            mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
            mAdd = mLeft - mAdd - 310 + xpos
            e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

            strcurr = Format(lineRow("Rate"), Rateformat)
            mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
            mAdd = mLeft - mAdd - 240 + xpos
            e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

            strcurr = Format(lineRow("Amount"), Amountformat)
            mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
            mAdd = mLeft - mAdd - 160 + xpos
            e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

            intRowLines = intRowLines + ypos

            trwidth = trwidth + 1
        Next

        yTopLine = intRowLines
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, intRowLines, mLeft, intRowLines)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, yfirstline, x, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + 30, yfirstline, x + 30, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 390, yfirstline, x + mLeft + xpos - 390, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 300, yfirstline, x + mLeft + xpos - 300, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft + xpos - 235, yfirstline, x + mLeft + xpos - 235, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft - 60, yfirstline, x + mLeft - 60, yTopLine)
        yfirstline = intRowLines
        intRowLines = intRowLines + 10
        strcurr = "Total  : " & Format(Val(totaltxt.Text), Amountformat)
        mAdd = e.Graphics.MeasureString(strcurr, FontUnderLine, mLeft, StringFormat.GenericTypographic).Width
        mAdd = mLeft - mAdd - 160 + xpos
        e.Graphics.DrawString(strcurr, FontUnderLine, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

        intRowLines = intRowLines + 15

        If Val(taxTotaltxt.Text) > 0 Or Val(discountxt.Text) > 0 Or Val(additionstxt.Text) Then
            If Val(discountxt.Text) > 0 Then

                strcurr = "Discount  : " & Format(Val(discountxt.Text), Amountformat)
                mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
                mAdd = mLeft - mAdd - 160 + xpos
                e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

                intRowLines = intRowLines + 15
            End If
            If Val(additionstxt.Text) > 0 Then
                strcurr = "Additions : " & Format(Val(additionstxt.Text), Amountformat)
                mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
                mAdd = mLeft - mAdd - 160 + xpos
                e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

                intRowLines = intRowLines + 15
            End If
            If Val(taxTotaltxt.Text) > 0 Then
                If G_TaxSystem.Equals("VAT") Then
                    strcurr = "VAT Amount :   " & Format(Val(taxTotaltxt.Text), Amountformat)
                Else
                    strcurr = "GST Amount :   " & Format(Val(taxTotaltxt.Text), Amountformat)
                End If
                mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
                mAdd = mLeft - mAdd - 160 + xpos
                e.Graphics.DrawString(strcurr, Font2, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

                intRowLines = intRowLines + 15
            End If
            strcurr = "G.Total  : " & Format(Val(netamttxt.Text), Amountformat)
            mAdd = e.Graphics.MeasureString(strcurr, FontUnderLine, mLeft, StringFormat.GenericTypographic).Width
            mAdd = mLeft - mAdd - 160 + xpos
            e.Graphics.DrawString(strcurr, FontUnderLine, solidBrush, mAdd + x, intRowLines, StringFormat.GenericTypographic)

        End If

        intRowLines = intRowLines + 7
        yTopLine = intRowLines + 10
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft - 205, yfirstline, x + mLeft - 205, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x + mLeft - 60, yfirstline, x + mLeft - 60, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, yfirstline, x, yTopLine)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, x, yTopLine, x + mLeft - 60, yTopLine)
        strcurr = "(" & NoInWords(Val(netamttxt.Text), "", "") & ")"
        mAdd = e.Graphics.MeasureString(strcurr, Font2, mLeft, StringFormat.GenericTypographic).Width
        mAdd = mLeft - mAdd - 220
        e.Graphics.DrawString(strcurr, Font2, System.Drawing.Brushes.Black, x + mAdd, intRowLines - 10, StringFormat.GenericTypographic)

        intRowLines = intRowLines + ypos
        e.Graphics.DrawString("Supervisor", FontUnderLine, System.Drawing.Brushes.Black, x, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Prepared by :" & ActiveUser.user_Name & " " & Format(Now(), DateFormat & " - h:mm:tt"), New Font("Courier", 7, FontStyle.Italic), Brushes.Black, x + mLeft / 2 - 150, intRowLines, StringFormat.GenericTypographic)
        e.Graphics.DrawString("Manager", FontUnderLine, System.Drawing.Brushes.Black, x + mLeft - 180, intRowLines, StringFormat.GenericTypographic)


        e.HasMorePages = False 'for now force back to 1 page
        mPageno = 1


    End Sub

    Private Sub doctoprint_QueryPageSettings(sender As Object, e As QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        Dim psize As New PaperSize("Custom", 827, 553)

        e.PageSettings.PaperSize = psize
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40
    End Sub

    Private Sub btnEdit_EnabledChanged(sender As Object, e As EventArgs) Handles btnEdit.EnabledChanged
        btnPrint.Enabled = btnEdit.Enabled
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        printdoc(True)
    End Sub
End Class
