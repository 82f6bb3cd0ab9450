Imports System.Data.OleDb
Partial Public Class frmBilling

    ''' <summary>
    ''' Writes the bill for the current ActionFlag: Bills, Bills_Det and its BIL ledger lines in one
    ''' transaction. Returns True only when the change was committed.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        ' Nothing is saved or deleted without a billing login; Exit Function returns the default
        ' False.
        If Isempty(frmBillMDI.BillUser) Then
            MsgBox("Login Required")
            Exit Function
        End If
        ' There is one command and one adapter for each of the three tables, so each table can be
        ' filled now and written back inside the transaction below.
        Dim Supcmd As OleDbCommand = cnnAcc.CreateCommand
        Dim subcmd As OleDbCommand = cnnAcc.CreateCommand
        Dim acramtcmd As OleDbCommand = cnnAcc.CreateCommand
        ' The single command builder is pointed at each adapter in turn before that adapter's
        ' Update, so it builds the insert, update and delete commands from the matching select.
        Dim cb As New OleDbCommandBuilder
        Dim daMast As New OleDbDataAdapter(Supcmd)
        Dim daSub As New OleDbDataAdapter(subcmd)
        Dim daAcTran As New OleDbDataAdapter(acramtcmd)
        Dim trans As OleDbTransaction
        Dim drMast As DataRow, drSub As DataRow
        Dim dsAdd As New DataSet
        ' IDNo is filled by SerialGetUpd with the new entry number; a zero afterwards is treated
        ' as failure.
        Dim IDNo As Long = 0

        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' A new bill takes its number before anything is written; if the save fails later,
            ' SerialReset in the Catch block hands the number back.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, IDNo, True)
            txtEntryNo.Text = Str(IDNo)
            ' A zero entry number stops the save before any table is read or changed, and Save is
            ' enabled again so the user can retry.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                MsgBox("Unable to update Entry No, please try again ", vbInformation, "Error getting next No")
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag
            Case "NEW", "EDIT"
                Supcmd.CommandText = "Select * from " & TableMaster & " where Entry_no=?"
                Supcmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                daMast.Fill(dsAdd, TableMaster)
                subcmd.CommandText = "Select * from " & TableSub & " where Entry_no=?"
                subcmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                daSub.Fill(dsAdd, TableSub)
                ' The bill's ledger lines are the ones with its number and this form's TransType,
                ' so Acc_Trans lines of other voucher types that share the number are not touched.
                acramtcmd.CommandText = "select * from " & TableAcc & " where Trans_no=? and trans_type like '" & TransType & "' "
                acramtcmd.Parameters.AddWithValue("@Trans_no", Val(txtEntryNo.Text))
                daAcTran.Fill(dsAdd, TableAcc)
                If ActionFlag = "NEW" Then
                    ' A master row found under a freshly issued number means the number is already
                    ' taken, so nothing is written.
                    If dsAdd.Tables(TableMaster).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    drMast = dsAdd.Tables(TableMaster).NewRow
                    drMast("Entry_no") = Val(txtEntryNo.Text)
                    drMast("VchrNo") = Trim(vchrnotxt.Text)
                    drMast("user_id") = ActiveUserBill.userID
                    ' add_time comes from GetServerDateTime, not from the local clock.
                    drMast("add_time") = GetServerDateTime()
                Else
                    ' An edit needs the bill to still exist; if it was removed meanwhile, the save
                    ' stops.
                    If dsAdd.Tables(TableMaster).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    drMast = dsAdd.Tables(TableMaster).Rows(0)
                    ' The old lines and postings are deleted and written afresh below.
                    For Each dr As DataRow In dsAdd.Tables(TableSub).Rows
                        dr.Delete()
                    Next
                    For Each dr As DataRow In dsAdd.Tables(TableAcc).Rows
                        dr.Delete()
                    Next
                    ' Edits keep the original add_time and user_id and record only edit_time and
                    ' edited_by.
                    drMast("edit_time") = GetServerDateTime()
                    drMast("edited_by") = ActiveUserBill.userID
                End If

                ' Without the credit box, the customer side of every posting is account 1001; with
                ' it, the side is the chosen customer's account.
                Dim CustAcc As Long = 1001
                If chkcredit.Checked Then CustAcc = Val(cmbCustomer.SelectedValue.ToString)
                ' Totals add the cash and bank amounts of every line. For example, lines charging
                ' 100 cash plus 50 bank and 30 cash give ttlCharge 180.
                Dim ttlCharge As Decimal = 0, ttlCost As Decimal = 0
                ' Every row of the on-screen line table dttemp becomes a new TableSub row; in an
                ' edit, the old rows were already marked deleted above.
                For Each rw As DataRow In dttemp.Rows
                    drSub = dsAdd.Tables(TableSub).NewRow
                    drSub("Entry_no") = Val(txtEntryNo.Text)
                    drSub("sl_no") = rw("sl_no")
                    drSub("item_id") = Val(rw("item_id"))
                    drSub("item_name") = rw("item_name")
                    drSub("Qty") = rw("Qty")
                    drSub("Charge_cash") = rw("Charge_cash")
                    drSub("Charge_bank") = rw("Charge_bank")
                    drSub("Cost_cash") = rw("Cost_cash")
                    drSub("Cost_bank") = rw("Cost_bank")
                    ' The grid's column names differ from the table's here: Charge_bankAccNo is
                    ' stored as Charge_bAccNo, and the same holds for the cost and pay accounts.
                    drSub("Charge_bAccNo") = rw("Charge_bankAccNo")
                    drSub("Cost_bACCNo") = rw("Cost_bankAccNo")
                    drSub("Pay_bAccNo") = rw("Pay_bankAccNo")
                    drSub("Transfer_Later") = rw("TransferLater")
                    drSub("Notes") = rw("Notes")
                    drSub("RecMode") = rw("RecMode")
                    dsAdd.Tables(TableSub).Rows.Add(drSub)
                    ttlCharge += rw("Charge_cash") + rw("Charge_bank")
                    ttlCost += rw("Cost_cash") + rw("Cost_bank")

                    ' Charges are income of the item's charge ledger; costs are held in its cost
                    ' ledger and paid out from the pay-from account unless transfer is later.
                    Dim ChargeAcc As Long = 12, CostAcc As Long = 31
                    ' The defaults 12 and 31 stay when the item is missing from dtItems or its
                    ' account field is empty or zero.
                    Dim itm As DataRow() = dtItems.Select("item_id=" & Val(rw("item_id")))
                    If itm.Length > 0 Then
                        If Val(StrDBNotEmpty(itm(0)("Charge_AccNo"))) > 0 Then ChargeAcc = itm(0)("Charge_AccNo")
                        If Val(StrDBNotEmpty(itm(0)("Cost_AccNo"))) > 0 Then CostAcc = itm(0)("Cost_AccNo")
                    End If
                    Dim Narr As String = rw("item_name") & " " & partytxt.Text
                    ' A cash charge debits the customer side and credits the item's charge ledger;
                    ' a bank charge debits the line's bank account instead.
                    AddPosting(dsAdd, rw("Charge_cash"), CustAcc, ChargeAcc, "Charge " & Narr)
                    AddPosting(dsAdd, rw("Charge_bank"), rw("Charge_bankAccNo"), ChargeAcc, "Charge " & Narr)
                    ' Costs are debited the same way, to the customer side or the line's cost bank
                    ' account, and credited to the item's cost ledger.
                    AddPosting(dsAdd, rw("Cost_cash"), CustAcc, CostAcc, "Cost " & Narr)
                    AddPosting(dsAdd, rw("Cost_bank"), rw("Cost_bankAccNo"), CostAcc, "Cost " & Narr)
                    ' Unless the line is marked TransferLater, its whole cost is paid out in one
                    ' posting from the cost ledger to Pay_bankAccNo. Cost cash 40 and cost bank 60
                    ' give one 100 posting. A line thus makes up to five postings, and AddPosting
                    ' skips zero amounts.
                    If Not rw("TransferLater") Then
                        AddPosting(dsAdd, rw("Cost_cash") + rw("Cost_bank"), CostAcc, rw("Pay_bankAccNo"), "Cost paid " & Narr)
                    End If
                Next

                drMast("Entry_Date") = DtptransDate.Value.Date
                drMast("party_name") = partytxt.Text
                drMast("Phone_no") = Phonetxt.Text
                drMast("Charge") = ttlCharge
                drMast("Cost") = ttlCost
                drMast("is_credit") = chkcredit.Checked
                ' Non-credit bills store 0 as the customer account rather than 1001.
                drMast("Cust_AccNo") = IIf(chkcredit.Checked, CustAcc, 0)
                drMast("notes") = refNo2txt.Text
                ' The remarks are cut to their first 100 characters.
                drMast("remarks") = Mid(Remarkstxt.Text, 1, 100)
                ' Only a new row is added; in an edit, drMast is already a row of the table, and
                ' adding it again would throw.
                If ActionFlag = "NEW" Then dsAdd.Tables(TableMaster).Rows.Add(drMast)

                ' The transaction starts only after every row is prepared in memory, so the reads
                ' above run outside it.
                trans = cnnAcc.BeginTransaction
                Try
                    ' Each command used while the transaction is open is enlisted in it, because
                    ' OleDb will not run a command on that connection without it.
                    Supcmd.Transaction = trans
                    subcmd.Transaction = trans
                    acramtcmd.Transaction = trans
                    cb.DataAdapter = daMast
                    ' Master, lines and postings are written in that order; a failure in any of
                    ' them rolls back all three.
                    daMast.Update(dsAdd, TableMaster)
                    cb.DataAdapter = daSub
                    daSub.Update(dsAdd, TableSub)
                    cb.DataAdapter = daAcTran
                    daAcTran.Update(dsAdd, TableAcc)
                    trans.Commit()
                    SaveEntry = True
                Catch ex As Exception
                    ' After the rollback no table holds any part of the bill, so the screen values
                    ' can be saved again.
                    trans.Rollback()
                    MsgBox("Update failed..!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    SaveEntry = False
                    ' Only a failed new bill gives its number back; an edit keeps the number it
                    ' already had.
                    If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                        SerialReset("SERIAL", VchrField, CLng(Val(txtEntryNo.Text)))
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try

            Case "DELETE"
                ' If the user answers No, nothing runs and SaveEntry returns its default False.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2 + vbYesNo, "Deleting....!") = vbYes Then
                    trans = cnnAcc.BeginTransaction
                    Try
                        Supcmd.Transaction = trans
                        ' The one Entry_no parameter stays on Supcmd and binds the single ? in all
                        ' three DELETE statements, removing lines, master and ledger lines
                        ' together.
                        Supcmd.CommandText = "DELETE FROM " & TableSub & " WHERE Entry_no=?"
                        Supcmd.Parameters.AddWithValue("@Entry_no", Val(txtEntryNo.Text))
                        Supcmd.ExecuteNonQuery()
                        Supcmd.CommandText = "DELETE FROM " & TableMaster & " WHERE Entry_no=?"
                        Supcmd.ExecuteNonQuery()
                        Supcmd.CommandText = "DELETE FROM " & TableAcc & " WHERE trans_no=? and trans_type like '" & TransType & "'"
                        Supcmd.ExecuteNonQuery()
                        trans.Commit()
                        SaveEntry = True
                        MsgBox("Deleted Successfully", vbInformation)
                    Catch ex As Exception
                        trans.Rollback()
                        MsgBox("Delete NOT successfull", vbExclamation, ex.Message)
                        SaveEntry = False
                    End Try
                End If
        End Select
        ' Both the save branch and the delete branch end here to restore the cursor and free the
        ' adapters, commands and data set.
        Me.Cursor = Cursors.Default
        daMast.Dispose()
        daSub.Dispose()
        daAcTran.Dispose()
        Supcmd.Dispose()
        subcmd.Dispose()
        acramtcmd.Dispose()
        dsAdd.Dispose()
        cb.Dispose()
    End Function

    ''' <summary>One BIL ledger line; nothing is posted for a zero amount.</summary>
    Private Sub AddPosting(dsAdd As DataSet, Amount As Decimal, DrAcc As Long, CrAcc As Long, Narration As String)
        ' Amounts of zero or below post nothing, so a line without a bank charge adds no bank
        ' posting.
        If Amount <= 0 Then Exit Sub
        Dim drTrn As DataRow = dsAdd.Tables(TableAcc).NewRow
        drTrn("trans_no") = Val(txtEntryNo.Text)
        drTrn("trans_Date") = DtptransDate.Value.Date
        drTrn("Vchr_no") = Trim(vchrnotxt.Text)
        drTrn("Amount") = Amount
        ' The narration keeps only its first 100 characters.
        drTrn("Narration") = Mid(Narration, 1, 100)
        drTrn("DrAcc_No") = DrAcc
        drTrn("CrAcc_No") = CrAcc
        drTrn("Trans_Type") = TransType
        dsAdd.Tables(TableAcc).Rows.Add(drTrn)
    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        ' Abort clears the item boxes and the whole bill, then goes back to browsing.
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    ''' <summary>
    ''' SaveEntry asks for the confirmation; the form is reset and the list reloaded whether the
    ''' delete went through, was refused, or failed.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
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
            ' List clicks are ignored during NEW or EDIT so that the bill being entered is not
            ' replaced.
            If ActionFlag <> "" Then Exit Sub
            Dim TnoStr As String = dgList.Rows(e.RowIndex).Cells("Entry_no").Value.ToString
            ' Rows without an Entry_no are skipped.
            If Isemptyol(TnoStr) Then Exit Sub
            CheckNload(TnoStr)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Clears the item entry boxes only; the bill's header and lines stay.</summary>
    Private Sub InitialiseControls()
        activerow = Nothing
        cmbItem.SelectedIndex = -1
        ' The quantity starts at 1 for each new item.
        qtytxt.Text = "1"
        chargeCashtxt.Text = ""
        chargeBanktxt.Text = ""
        costCashtxt.Text = ""
        CostBanktxt.Text = ""
        Remarkstxt.Text = ""
        chktrLater.Checked = False
    End Sub

    Private Sub ClearScreen()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        partytxt.Text = ""
        Phonetxt.Text = ""
        refNo2txt.Text = ""
        Remarkstxt.Text = ""
        slipNotxt.Text = ""
        lbltot.Text = ""
        lbluserlog.Text = ""
        ' Clearing dttemp drops every line of the bill, which is the data SaveEntry would write.
        dttemp.Rows.Clear()
    End Sub

    Private Sub SetControls()
        ' Only "" and NEW/EDIT change the controls; during "DELETE" they keep their state until
        ' btnDel_Click sets the flag back to "".
        Select Case ActionFlag
            Case ""
                Panelmain.Enabled = False
                btnnew.Enabled = True
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnDel.Enabled = False
                btnEdit.Enabled = False
                btnPrint.Enabled = False
                Panelnavig.Enabled = True
                dgList.Enabled = True
                ' While browsing, the voucher box can be typed in; during entry it is read-only
                ' because the number is issued at save.
                vchrnotxt.ReadOnly = False
                DtptransDate.Enabled = False
            Case "NEW", "EDIT"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                If ActionFlag = "NEW" Then vchrnotxt.Text = "<Auto>"
                Panelnavig.Enabled = False
                dgList.Enabled = False
                vchrnotxt.ReadOnly = True
                DtptransDate.Enabled = True
        End Select
    End Sub
End Class
