' Saves, edits and deletes a sales voucher kept in three tables (Inventory_Master for the header,
' Inventory_Trans for the item lines and Acc_Trans for the ledger postings), and loads a saved
' voucher back into the form. ActionFlag holds the form's mode. SetControls enables panels and
' buttons from it, and SaveEntry chooses its path from it. The item grid's table dttemp is shared:
' CheckNload fills it from the database, and SaveEntry turns its rows into Inventory_Trans rows.
' In SaveEntry, all three tables are read into one DataSet, changed in memory, and written under
' one transaction. UpDateStock runs only after that commit.
Imports System.Data.OleDb
Partial Public Class frmsales
    Inherits Form

    ''' <summary>
    ''' Returns True once the database writes have been committed, even if the later stock update
    ''' fails. The early exits, a declined delete and an unknown ActionFlag all return False.
    ''' </summary>
    Private Function SaveEntry() As Boolean

        Dim OcmdM As OleDbCommand = cnnAcc.CreateCommand()
        Dim OcmdS As OleDbCommand = cnnAcc.CreateCommand()
        Dim OCmdA As OleDbCommand = cnnAcc.CreateCommand()
        ' One command builder serves all three adapters. It is pointed at each adapter just before
        ' that adapter's Update, so it builds insert, update and delete commands from that
        ' adapter's select.
        Dim OCBL As New OleDbCommandBuilder
        Dim OdaplM As New OleDbDataAdapter(OcmdM) 'For Master
        Dim OdaplS As New OleDbDataAdapter(OcmdS) 'For Sub
        Dim OdaplA As New OleDbDataAdapter(OCmdA) 'For Sub
        Dim OTrans As OleDbTransaction
        Dim Ors As DataRow 'For Master table
        Dim Ors1 As DataRow
        Dim Ors2 As DataRow
        Dim ds As New DataSet
        ' After SerialGetUpd runs, this value is read as the new entry number for a NEW voucher.
        Dim TnsVno As Long = 0
        Dim sql As String
        Dim sMsg As String
        ' In EDIT and DELETE, this holds a copy of the old item lines taken before they are marked
        ' deleted, so the old quantities can still be given to UpDateStock after the commit.
        Dim DTchange As New DataTable
        ' Credit account for the sales amount posting in both tax branches.
        Dim AccVno As Long = 26
        ' Becomes True right after Commit, so the Catch blocks can tell a stock failure after the
        ' commit from a database failure that still needs a rollback.
        Dim bretunVal As Boolean

        Dim diff, disc As Single
        diff = Val(netamttxt.Text) - Val(totaltxt.Text)
        If diff <> 0 Then
            ' Worked example: a total of 200 and a net of 180 give diff = -20 and disc = 1 + (-20
            ' / 200) = 0.9. When the two are equal, the division is skipped.
            disc = 1 + ((diff / Val(totaltxt.Text)))
        End If

        Cursor = Cursors.WaitCursor

        If ActionFlag = "NEW" Then
            ' A NEW voucher takes its number before any table is read: the voucher text comes back
            ' from SerialGetUpd and the numeric entry number from TnsVno.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, TnsVno, True)
            txtEntryNo.Text = Str(TnsVno)
            ' An entry number of 0 means no number was allocated, so the method leaves before
            ' touching any table.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                'Transaction Failed Check Current Year in Serial
                sMsg = "Unable to update Entry No, please try again "
                MsgBox(sMsg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Error getting next No")
                btnSave.Enabled = True
                Cursor = Cursors.Default
                Return False
            End If
        End If

        ' NEW and EDIT share the code that builds the header, item and ledger rows. DELETE has its
        ' own path. Any other flag falls through and returns False.
        Select Case ActionFlag
            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    'Load Transaction
                    sql = "Select * from Inventory_Master where Entry_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                    OcmdM.CommandText = sql
                    OdaplM.SelectCommand = OcmdM
                    OdaplM.Fill(ds, TableMaster)
                    ' Tables(0) is TableMaster here because it is the first table filled into the
                    ' new DataSet.
                    If ds.Tables(0).Rows.Count > 0 Then 'if rec. found
                        'Entry No Already Exist !
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        ds.Tables.Clear()
                        Return False
                    End If
                    ' The new header row is filled now but added to the table only after all its
                    ' fields are set, further down.
                    Ors = ds.Tables(TableMaster).NewRow
                    Ors("Entry_no") = Val(txtEntryNo.Text)
                    Ors("Voucher_no") = Trim(vchrnotxt.Text)
                    Ors("trans_type") = TransType

                    ' Filling with this filter gives the DataTable the Acc_Trans columns that
                    ' NewRow needs further down. The Inventory_Trans fill that follows does the
                    ' same for item lines.
                    OCmdA.CommandText = "select * from Acc_Trans where Pkey=0"
                    OdaplA.SelectCommand = OCmdA
                    OdaplA.Fill(ds, TableAcc)

                    OcmdS.CommandText = "select * from Inventory_Trans where pkey=0"
                    OdaplS.SelectCommand = OcmdS
                    OdaplS.Fill(ds, TableSub)


                Else

                    'Load Transaction
                    sql = "Select * from Inventory_Master where Entry_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                    OcmdM.CommandText = sql
                    OdaplM.SelectCommand = OcmdM
                    OdaplM.Fill(ds, TableMaster)
                    If ds.Tables(0).Rows.Count = 0 Then 'if no rec. found
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                        ds.Tables.Clear()
                        btnSave.Enabled = True
                        Cursor = Cursors.Default
                        Return False
                    End If

                    'Updae Master Table 
                    Ors = ds.Tables(TableMaster).Rows(0)

                    'Load Account Trans
                    Dim or_reversal As DataRow

                    ' EDIT rewrites the postings: every existing ledger row for this entry is
                    ' marked deleted and fresh rows are added, so Update sends DELETEs and
                    ' INSERTs.
                    OCmdA.CommandText = "select * from Acc_Trans where Trans_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                    OdaplA.SelectCommand = OCmdA
                    OdaplA.Fill(ds, TableAcc)

                    'Reverse the Account Trans
                    For Each or_reversal In ds.Tables(TableAcc).Rows
                        ' Delete on a row that has just been filled only marks it Deleted; it is
                        ' not removed, so the For Each loop can keep going over the same
                        ' collection.
                        or_reversal.Delete()
                    Next

                    OcmdS.CommandText = "select * from Inventory_Trans where entry_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "

                    OdaplS.SelectCommand = OcmdS
                    OdaplS.Fill(ds, TableSub)

                    ' The copy has to be taken before Delete, because the current values of a
                    ' deleted row can no longer be read.
                    DTchange = ds.Tables(TableSub).Clone
                    CopyRows(ds.Tables(TableSub), DTchange)
                    'Mark all sub rows for deletion
                    For Each Ors1 In ds.Tables(TableSub).Rows
                        Ors1.Delete()
                    Next
                End If

                'copy values to Master Rows
                Dim AcMode As Integer = 1001

                If cmbPayMode.SelectedIndex = 1 Then
                    AcMode = 1001
                ElseIf cmbPayMode.SelectedIndex = 2 Then ' Credit
                    If cmbAccount.SelectedIndex >= 0 Then AcMode = Val(cmbAccount.SelectedValue.ToString)
                ElseIf cmbPayMode.SelectedIndex = 3 Then 'Bank
                    AcMode = 20
                End If

                ' Party name is cut to its first 50 characters.
                Ors.Item("party_name") = Mid(cmbAccount.Text, 1, 50)
                Ors.Item("Entry_Date") = DtptransDate.Value.Date
                Ors.Item("Amount") = Val(totaltxt.Text)
                Ors.Item("inv_no") = invnotxt.Text
                Ors.Item("Acc_No") = AcMode
                ' The combo index itself is stored, and CheckNload writes it straight back to
                ' SelectedIndex.
                Ors.Item("Pay_mode") = cmbPayMode.SelectedIndex
                Ors.Item("Tax_Amt") = Val(taxTotaltxt.Text)
                Ors.Item("Additions") = Val(additionstxt.Text)
                Ors.Item("Discount") = Val(discountxt.Text)
                Ors.Item("Amt_Action") = +1
                Ors.Item("tender_amt") = CashTendered
                Ors.Item("notes") = Notestxt.Text

                ' Each grid row becomes a new item line. Cost_Amount adds up cost × quantity, not
                ' sale price. Example: lines of 5 × 3 and 2 × 10 store 35.
                Dim amount As Decimal = 0
                'Fill Sub Table & Master Total at the same tym
                For i = 0 To dttemp.Rows.Count - 1
                    Ors1 = ds.Tables(TableSub).NewRow
                    Ors1("Entry_no") = Val(txtEntryNo.Text)
                    Ors1("prod_code") = dttemp.Rows(i)("Prod_code")
                    ' Unit is cut to its first 3 characters. pack_qty is always written as 1.
                    Ors1("unit") = Mid(dttemp.Rows(i)("unit"), 1, 3)
                    Ors1("Rate") = dttemp.Rows(i)("Rate")
                    Ors1("Quantity") = dttemp.Rows(i)("Quantity")
                    Ors1("TaxRate") = dttemp.Rows(i)("Tax_Rate")
                    Ors1("Tax_amt") = dttemp.Rows(i)("Tax_amt")
                    Ors1("SL_no") = dttemp.Rows(i)("SL_no")
                    Ors1("Cost") = dttemp.Rows(i)("Cost")
                    Ors1("trans_date") = DtptransDate.Value.Date
                    Ors1("Trans_Type") = TransType
                    Ors1("qty_action") = -1
                    Ors1("pack_qty") = 1
                    ds.Tables(TableSub).Rows.Add(Ors1)
                    amount += (dttemp.Rows(i)("cost") * dttemp.Rows(i)("quantity"))
                Next
                Ors("Cost_Amount") = amount

                ' Only a NEW header row needs adding, because the EDIT row already belongs to the
                ' table.
                If ActionFlag = "NEW" Then
                    ds.Tables(TableMaster).Rows.Add(Ors)
                End If

                ' With VAT or GST, the net is split: net minus tax is credited to AccVno and the
                ' tax goes in a second row. Example: a net of 1100 with tax of 100 posts 1000 and
                ' 100, both debited to AcMode. Any other tax system posts one row for the whole
                ' net.
                If G_TaxSystem.ToUpper = "VAT" Or G_TaxSystem.ToUpper = "GST" Then

                    Dim amt As Decimal = 0

                    amt += (Val(netamttxt.Text) - Val(taxTotaltxt.Text))

                    Ors2 = ds.Tables(TableAcc).NewRow
                    Ors2("trans_no") = Val(txtEntryNo.Text)
                    ' The account name goes into the narration only for pay mode index 1. The text
                    ' is cut to 100 characters when stored.
                    sMsg = "Sales #:" & vchrnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    sMsg += "-" & Notestxt.Text
                    Ors2("trans_Date") = DtptransDate.Value.Date
                    Ors2("Vchr_no") = Trim(vchrnotxt.Text)

                    Ors2("Amount") = amt
                    Ors2("Narration") = Mid(sMsg, 1, 100)
                    Ors2("CrAcc_No") = AccVno
                    Ors2("DrAcc_No") = AcMode
                    Ors2("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(Ors2)
                    If Val(taxTotaltxt.Text) > 0 Then ' if tax is > 0
                        Ors2 = ds.Tables(TableAcc).NewRow
                        Ors2("trans_no") = Val(txtEntryNo.Text)
                        ' The tax narration leaves out the notes that the main posting includes.
                        sMsg = "VAT  on Inv #:" & vchrnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                        Ors2("trans_Date") = DtptransDate.Value.Date
                        Ors2("Vchr_no") = Trim(vchrnotxt.Text)

                        Ors2("Amount") = Val(taxTotaltxt.Text)
                        Ors2("Narration") = Mid(sMsg, 1, 100)
                        Ors2("CrAcc_No") = 29 'VAT payable
                        Ors2("DrAcc_No") = AcMode
                        Ors2("Trans_Type") = TransType
                        ds.Tables(TableAcc).Rows.Add(Ors2)
                    End If

                Else
                    Ors2 = ds.Tables(TableAcc).NewRow
                    Ors2("trans_no") = Val(txtEntryNo.Text)
                    sMsg = "Inv #:" & vchrnotxt.Text & "-" & IIf(cmbPayMode.SelectedIndex = 1, cmbAccount.Text, "")
                    sMsg += "-" & Notestxt.Text
                    Ors2("trans_Date") = DtptransDate.Value.Date
                    Ors2("Vchr_no") = Trim(vchrnotxt.Text)

                    Ors2("Amount") = Val(netamttxt.Text)
                    Ors2("Narration") = Mid(sMsg, 1, 100)
                    Ors2("DrAcc_No") = AcMode
                    Ors2("CrAcc_No") = AccVno
                    Ors2("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(Ors2)
                End If

                'Start Transaction to save values to data base 
                OTrans = cnnAcc.BeginTransaction
                Try
                    OCmdA.Transaction = OTrans
                    OcmdM.Transaction = OTrans
                    OcmdS.Transaction = OTrans
                    ' Writes go in this order: header, then ledger, then item lines. All three
                    ' commit or roll back together.
                    OCBL.DataAdapter = OdaplM
                    OdaplM.Update(ds, TableMaster)
                    OCBL.DataAdapter = OdaplA
                    OdaplA.Update(ds, TableAcc)
                    OCBL.DataAdapter = OdaplS
                    OdaplS.Update(ds, TableSub)

                    OTrans.Commit()
                    bretunVal = True


                    ' Stock is changed only after the commit. EDIT passes the old lines with True,
                    ' then the new grid lines with False. DELETE makes the True call alone.
                    If ActionFlag = "NEW" Then
                        UpDateStock(dttemp, False)
                    Else

                        UpDateStock(DTchange, True)
                        UpDateStock(dttemp, False)
                    End If

                Catch ex As Exception
                    ' A failure after the commit is reported without a rollback, and the method
                    ' still returns True.
                    If bretunVal Then
                        MsgBox("Stock Update failed..!" + vbNewLine + ex.Message + "  " + ex.Source.ToString + ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    Else
                        OTrans.Rollback()
                        MsgBox("Update failed..!" + vbNewLine + ex.Message + "  " + ex.Source.ToString + ex.TargetSite.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        bretunVal = False
                        ' A failed NEW save gives its number back through SerialReset and resets
                        ' the fields, so the next attempt allocates a fresh number.
                        If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                            'reset the counter in the database
                            SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text)) 'The vchr No is actually the same as the No of the Serial.
                            txtEntryNo.Text = ""
                            vchrnotxt.Text = "<AUTO>"
                        End If
                    End If
                End Try

            ' DELETE tints the form and asks first, with No as the default button. Item lines are
            ' deleted through the adapter, after they are copied to DTchange, and the ledger and
            ' header rows are deleted by direct SQL, all in one transaction.
            Case "DELETE"
                BackColor = Color.Tomato
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Deleting....!") = vbYes Then
                    OTrans = cnnAcc.BeginTransaction
                    Try
                        OCmdA.Transaction = OTrans
                        OcmdM.Transaction = OTrans
                        OcmdS.Transaction = OTrans

                        'Updae sub Table 
                        sql = "Select * from Inventory_Trans where Entry_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                        OcmdS.CommandText = sql
                        OdaplS.SelectCommand = OcmdS
                        OdaplS.Fill(ds, TableSub)

                        DTchange = ds.Tables(TableSub).Clone
                        CopyRows(ds.Tables(TableSub), DTchange)

                        'Mark all sub rows for deletion
                        For Each Ors1 In ds.Tables(TableSub).Rows
                            Ors1.Delete()
                        Next
                        OCBL.DataAdapter = OdaplS
                        OdaplS.Update(ds, TableSub)

                        sql = "DELETE FROM  Acc_Trans  WHERE trans_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                        OCmdA.CommandText = sql
                        ' The ledger and header deletes run on commands already enlisted in
                        ' OTrans, so a failure in either one rolls back the item deletes too.
                        OCmdA.ExecuteNonQuery()

                        sql = "DELETE FROM  Inventory_Master  WHERE Entry_no=" + CStr(CLng(Val(txtEntryNo.Text))) + " and trans_type like 'SLS' "
                        OcmdM.CommandText = sql
                        OcmdM.ExecuteNonQuery()

                        OTrans.Commit()
                        bretunVal = True
                        ' The saved old lines go to UpDateStock with True once the delete has
                        ' committed, and the grid is then emptied.
                        UpDateStock(DTchange, True)
                        dttemp.Rows.Clear()
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)

                    Catch ex As Exception
                        If bretunVal Then
                            MsgBox("Stock Update failed..!" + vbNewLine + ex.Message, MsgBoxStyle.Critical)
                        Else
                            OTrans.Rollback()
                            MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, ex.Message)
                            bretunVal = False
                        End If
                    End Try
                Else
                    ' Declining the prompt leaves nothing changed and returns False.
                    bretunVal = False
                End If
                ' The form's colour is restored from its Tag.
                BackColor = Tag
                Cursor = Cursors.Default
            Case Else
        End Select
        ' Adapters, commands, the DataSet and the builder are released on every path that reaches
        ' the end. The early Return statements skip this block.
        Cursor = Cursors.Default
        OdaplS.Dispose()
        OdaplM.Dispose()
        OdaplA.Dispose()
        OcmdM.Dispose()
        OcmdS.Dispose()
        OCmdA.Dispose()
        ds.Dispose()
        OCBL.Dispose()
        Ors1 = Nothing
        Ors = Nothing
        Ors2 = Nothing
        Return bretunVal
    End Function

    ''' <summary>
    ''' Abort throws away the voucher on screen and puts the form back in browse mode with empty
    ''' fields.
    ''' </summary>
    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub

    ''' <summary>
    ''' Empties the item grid and the voucher header fields, sets the date from the server clock and
    ''' clears both combo selections and CashTendered.
    ''' </summary>
    Private Sub ClearScreen()
        dttemp.Rows.Clear()
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        taxTotaltxt.Text = ""
        discountxt.Text = ""
        invnotxt.Text = ""
        netamttxt.Text = ""
        totaltxt.Text = ""
        additionstxt.Text = ""
        Notestxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
        cmbAccount.SelectedIndex = -1
        cmbPayMode.SelectedIndex = -1
        CashTendered = Nothing
    End Sub
    ''' <summary>
    ''' Clears the single-item entry fields and the drow reference, and resets the save button
    ''' caption.
    ''' </summary>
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

    ''' <summary>
    ''' Browse mode ("") enables only New and navigation. NEW also shows the &lt;Auto&gt;
    ''' placeholder, picks pay mode index 1 and clears the account. EDIT keeps the loaded values.
    ''' Other flags change nothing.
    ''' </summary>
    Private Sub SetControls()
        Select Case ActionFlag
            Case ""
                Panelitemsearch.Enabled = False
                Paneltot.Enabled = False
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
                Paneltot.Enabled = True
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
                Paneltot.Enabled = True
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                Panelnavig.Enabled = False
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Asks before closing only when the grid has lines and a mode is active. Answering No keeps
    ''' the form open.
    ''' </summary>
    Private Sub btnClose_Click(sender As System.Object, e As EventArgs)
        If dttemp.Rows.Count > 0 And ActionFlag <> "" Then
            If MsgBox("Close without saving changes ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbYes Then
                Me.Close()
            End If
            Exit Sub
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' SaveEntry does its own confirmation. Whatever it returns, the form goes back to browse mode,
    ''' is cleared, and the list is reloaded with no filter.
    ''' </summary>
    Private Sub btnDel_Click(sender As System.Object, e As EventArgs) Handles btnDel.Click
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList("")
    End Sub


    ''' <summary>
    ''' Header clicks, where an index is -1, are ignored, and so are clicks while a voucher is being
    ''' edited, so a click cannot overwrite unsaved work.
    ''' </summary>
    Private Sub dgList_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        Try
            Dim ENoStr As String
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If ActionFlag <> "" Then
                Exit Sub
            End If
            ENoStr = dgList.Rows(e.RowIndex).Cells("Entry_No").Value.ToString
            If Isempty(ENoStr) Then Exit Sub
            CheckNload(ENoStr)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns False when no header row matches, and True once the lines are loaded. The error
    ''' handler resumes at the next statement, silently for error 13 (type mismatch), for example
    ''' when a field is DBNull. Other errors show a message first, so a bad field leaves its control
    ''' unset instead of stopping the load.
    ''' </summary>
    Function CheckNload(ENoStr As String) As Boolean
        On Error GoTo Err_

        Dim DT As New DataTable
        Dim orow As DataRow
        Dim ors As DataRow
        Dim vttotalA As Decimal = 0
        Cursor = Cursors.WaitCursor
        InitialiseControls()

        dttemp.Rows.Clear()

        DT = GetDatatable("SELECT * from Inventory_Master where Entry_no=" + CStr(CLng(Val(ENoStr))) + " and trans_type like 'SLS' ", cnnAcc)
        If DT.Rows.Count = 0 Then
            Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            DT = Nothing
            Return False
        End If

        'Set the Master Controls 
        orow = DT.Rows(0)

        txtEntryNo.Text = Str(orow("entry_no"))
        vchrnotxt.Text = orow("Voucher_no")
        DtptransDate.Value = orow("Entry_Date")
        cmbAccount.Text = ""
        ' The account is matched by its stored number. If no combo item matches and the text stays
        ' empty, the saved party name is shown instead.
        cmbAccount.SelectedValue = orow("acc_No")
        If Isempty(cmbAccount.Text) Then cmbAccount.Text = orow("party_name")
        invnotxt.Text = orow("inv_no")
        cmbPayMode.SelectedIndex = orow("Pay_mode")
        additionstxt.Text = orow("Additions")
        discountxt.Text = orow("Discount")
        taxTotaltxt.Text = orow("Tax_Amt")
        CashTendered = orow("tender_amt")
        Notestxt.Text = StrDBNotEmpty(orow("notes"))

        'Fill the Sub Grid
        Dim DT1 As New DataTable
        ' Lines are read in sl_no order, so the grid shows them in the order they were saved.
        DT1 = GetDatatable("SELECT * from Inventory_Trans where Entry_no=" + CStr(CLng(Val(ENoStr))) + " and trans_type like 'SLS' order by sl_no", cnnAcc)

        For Each Orow In DT1.Rows
            ors = dttemp.NewRow
            ors("Prod_code") = Orow("prod_code")
            ' Inventory_Trans stores only the product code, so the name is looked up for each
            ' line.
            ors("prod_name") = GetProdName(Orow("prod_code"), "")
            ors("Quantity") = Orow("Quantity")
            ors("Rate") = Orow("Rate")
            ors("Unit") = Orow("Unit")
            ' Line amount is worked out again as rate × quantity, for example 12.5 × 4 = 50.
            ors("Amount") = Orow("Rate") * Orow("Quantity")
            ors("Tax_Rate") = Orow("TaxRate")
            ors("Tax_Amt") = Orow("Tax_Amt")
            ors("Cost") = Orow("Cost")
            ors("Sl_no") = Orow("sl_no")
            vttotalA += ors("Amount")
            dttemp.Rows.Add(ors)
            CheckNload = True
        Next
        Cursor = Cursors.Default
        CheckNload = True
        ' Totals are worked out again from the grid lines, not read from the saved header amount.
        CalcTotal()
        CalcNet()
        ' Edit and Delete are enabled only when a voucher number was loaded.
        btnEdit.Enabled = Not (String.IsNullOrEmpty(vchrnotxt.Text))
        btnDel.Enabled = btnEdit.Enabled
        DT.Dispose()
        DT1.Dispose()

        Exit Function
Err_:
        If Err.Number = 13 Then
            Resume Next
        End If
        MsgBox(Err.Description)
        Resume Next
    End Function

    Private Sub ItemNametxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemNametxt.Click

    End Sub

    Private Sub searchtxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.Click

    End Sub

    Private Sub searchtxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtxt.TextChanged

        ' The list is filtered again on every change to the search text.
        LoadList(searchtxt.Text)
    End Sub

    Private Sub codetxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codetxt.Click

    End Sub

    Private Sub costtxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costtxt.Click

    End Sub

    Private Sub pricetxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pricetxt.Click

    End Sub

    Private Sub qtytxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtytxt.Click

    End Sub

    Private Sub reordertxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemamttxt.Click

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        ' Exports the list grid under the name "Items".
        ExporttoExcelDG("Items", dgList, 0)
    End Sub

    Private Sub codetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codetxt.KeyPress
        ' Setting Handled stops the Enter key's default processing. Validation is turned off
        ' during the direct lookup and turned back on whatever the result. If the code is unknown
        ' or empty, the product help opens.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Isempty(codetxt.Text) = False Then
                isProdValidationNeeded = False
                If CheckNLoadprodDet(codetxt.Text) = False Then
                    isProdValidationNeeded = True
                    prodhelp()
                Else
                    isProdValidationNeeded = True
                End If
            Else
                prodhelp()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens product help seeded with the current code. Only a non-empty selection replaces the
    ''' code and loads that product's details.
    ''' </summary>
    Private Sub prodhelp()
        HelpProducts(codetxt.Text, Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            codetxt.Text = HelpSelectStr
            CheckNLoadprodDet(codetxt.Text)
        End If
        Exit Sub
    End Sub

End Class
