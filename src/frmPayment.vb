Option Explicit On
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmPayment
    ''' <summary>
    ''' Holds the result of the list query in LoadList. LoadList clears its tables before every
    ''' fill, so Tables(0) is always the latest list, and it is what dgList is bound to.
    ''' </summary>
    Dim DsMaster As New DataSet
    ''' <summary>
    ''' Field initialisers run when the form is constructed, so the shared connection cnnAcc must
    ''' already exist at that point. This command is reused by every LoadList call through DA and is
    ''' disposed when the form closes.
    ''' </summary>
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDbDataAdapter(comm)
    Dim drow As DataRow
    ''' <summary>
    ''' Edit state of the form: "" (idle), "NEW", "EDIT" or "DELETE". SetControls uses it to enable
    ''' controls and SaveEntry uses it to choose its branch, so it must be set before either is
    ''' called.
    ''' </summary>
    Dim ActionFlag As String = ""
    Const TableMaster As String = "Payments"
    Const TableSub As String = "Inv_Settle"
    Const TableAcc As String = "Acc_Trans"
    ''' <summary>
    ''' Stamped on every Acc_Trans and Inv_Settle row this form writes. The matching where clauses
    ''' use like 'PAY' with no wildcard, which acts as an equality test, so only this form's rows
    ''' are touched.
    ''' </summary>
    Const TransType As String = "PAY"
    ''' <summary>
    ''' Key passed to SerialGetUpd when a new voucher number is drawn, and to SerialReset when a
    ''' failed insert hands the number back.
    ''' </summary>
    Const VchrField As String = "PAY_NO"
    Const VchName As String = "Payments"
    Const qty_action = -1
    Dim activerow As DataRow
    Dim isformloading As Boolean = True
    Dim isProdValidationNeeded As Boolean = True
    Dim cb As New OleDb.OleDbCommandBuilder(DA)
    ''' <summary>
    ''' True only while Load runs. It stops StatusCmb_SelectedIndexChanged from reloading the list
    ''' while Load sets the combo's index, because Load calls LoadList itself right afterwards.
    ''' </summary>
    Dim isStartup As Boolean = True
    Dim CurrRow As Integer = 0
    Dim Printer_Name As String
    Dim isCoNamePrint As String
    ''' <summary>
    ''' Backs cmbAccount. LoadAccounts replaces it whenever the pay type changes or a new account
    ''' has been added.
    ''' </summary>
    Dim dtAcc As New DataTable
    ''' <summary>
    ''' Backs cmbPayFrom. It is refilled each time the pay mode changes.
    ''' </summary>
    Dim dtRAcc As New DataTable
    ''' <summary>
    ''' Unsettled invoices for the selected party, plus an added "Select" tick column. SaveEntry,
    ''' calctotinv and the print routine all read every row of it, not only the rows the current
    ''' view filter shows.
    ''' </summary>
    Dim dtinv As New DataTable
    ''' <summary>
    ''' Declared WithEvents so that document_PrintPage and doctoprint_QueryPageSettings receive this
    ''' document's events.
    ''' </summary>
    Private WithEvents doctoprint As New Printing.PrintDocument

    ''' <summary>
    ''' newAccAdded is a shared flag. When it is set, the account list is reloaded on the next
    ''' activation so the new account can be picked. The flag is then cleared so the reload happens
    ''' only once.
    ''' </summary>
    Private Sub frmPayment_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If newAccAdded Then
            LoadAccounts()
            newAccAdded = False
        End If
    End Sub

    Private Sub frmPayment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        comm.Dispose()
        cb.Dispose()
        DsMaster.Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Startup order matters. StatusCmb is set while isStartup is still True, so its handler stays
    ''' idle, and LoadList is then called once directly. SetControls runs with ActionFlag "" and
    ''' leaves the form in its read-only browsing state.
    ''' </summary>
    Private Sub frmPayment_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        newAccAdded = False

        MdiParent = frmHome
        lblhead.Text = VchName.ToUpper

        InitialiseControls()
        ' Selects the last status item. LoadList drops the pay_type filter only when that item's
        ' text contains "<ALL>".
        StatusCmb.SelectedIndex = StatusCmb.Items.Count - 1
        LoadList(True)
        isformloading = False

        btnmoveFirst.BackgroundImage = My.Resources.movefirst
        btnmoveNext.BackgroundImage = My.Resources.movenext
        btnmovePrev.BackgroundImage = My.Resources.moveprev
        btnmoveLast.BackgroundImage = My.Resources.movelast
        btnmoveFirst.BackColor = Color.Transparent
        btnmoveNext.BackColor = Color.Transparent
        btnmovePrev.BackColor = Color.Transparent
        btnmoveLast.BackColor = Color.Transparent

        SetControls()
        isStartup = False
    End Sub
    ''' <summary>
    ''' Rebuilds the voucher list from the search box and the status combo. It runs on every
    ''' keystroke in the search box and after each save or delete.
    ''' </summary>
    Sub LoadList(ByVal isComboLoad As Boolean)
        Dim mquery As String
        Dim sWhere As String = ""

        Me.Cursor = Cursors.WaitCursor
        ' Doubling single quotes lets the search text sit inside SQL string literals. For example,
        ' O'Neil becomes O''Neil.
        Dim searchstr As String = searchtxt.Text.Replace("'", "''")
        ' An empty search still produces "where 1=1", so the pay_type condition below can always
        ' be appended with "and". Searching ABC matches acc_name or voucher_no containing ABC, but
        ' cheque_no only when it equals ABC, unless the user types wildcards.
        sWhere += IIf(Isempty(searchstr), " where 1=1 ", " where (acc_name like '%" + searchstr + "%' or cheque_no like '" + searchstr + "' or voucher_no like '%" + searchstr + "%') ")
        If Not StatusCmb.Text.ToUpper.Contains("<ALL>") Then
            ' The combo's index is compared directly with pay_type. SaveEntry stores cmbpaytype's
            ' index in that column, so both combos must list the pay types in the same order.
            sWhere += " and pay_type=" + StatusCmb.SelectedIndex.ToString
        End If
        mquery = "Select Voucher_No , entry_date ,Amount,acc_name,cheque_No,cheque_date,Ref_No,Narration,Entry_no,pkey from " + TableMaster + " " & sWhere & " order by entry_No desc"
        ' The columns are cleared before rebinding, so the header, width and format settings below
        ' apply to freshly generated columns.
        dgList.Columns.Clear()
        comm.CommandText = mquery
        DA.SelectCommand = comm
        ' Without this clear, Fill would merge into the old table and the list would keep rows
        ' that no longer match the search.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgList.DataSource = DsMaster.Tables(0)
        dgList.Columns("Entry_Date").HeaderText = "Pay Date"
        dgList.Columns("Voucher_no").HeaderText = "Vchr No"
        dgList.Columns("Voucher_no").Width = 55
        dgList.Columns("Amount").DefaultCellStyle.Format = Amountformat
        dgList.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Entry_no and pkey are hidden but remain in the grid; dgList_CellClick reads Entry_No
        ' from the clicked row to load the voucher.
        dgList.Columns("pkey").Visible = False
        dgList.ReadOnly = True
        dgList.Columns("Entry_no").Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Validates the form, then hands off to SaveEntry. A failed check returns focus to the
    ''' offending control, or opens the offending combo, and nothing is written.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        'save current record
        'must check errors
        If checks.CheckIfEntryBlocked Then
            MessageBox.Show("Licence / Demo period expired or Internal Protection error, contact program vendor", "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' A DELETE needs no field checks, so it jumps straight to the save call.
        If ActionFlag = "DELETE" Then
            GoTo Save1
        End If

        ' Val reads only the leading number, so blank or non-numeric text gives 0 and is rejected
        ' here, as is any negative amount.
        If Val(amounttxt.Text) <= 0 Then
            MsgBox("A valid Amount is Required", MsgBoxStyle.Exclamation)
            amounttxt.Focus()
            Exit Sub
        End If
        If Val(disctxt.Text) < 0 Then
            MsgBox("Invalid Discount", MsgBoxStyle.Exclamation)
            disctxt.Focus()
            Exit Sub
        End If
        If cmbpaytype.SelectedIndex = -1 Then
            MsgBox("Paytype is Required", MsgBoxStyle.Exclamation)
            cmbpaytype.DroppedDown = True
            Exit Sub
        End If
        If cmbPaymode.SelectedIndex = -1 Then
            MsgBox("Pay Mode selection is Required", MsgBoxStyle.Exclamation)
            cmbPaymode.DroppedDown = True
            Exit Sub
        End If
        If cmbAccount.SelectedIndex = -1 Then
            MsgBox("Account selection is Required", MsgBoxStyle.Exclamation)
            cmbAccount.DroppedDown = True
            Exit Sub
        End If
        If cmbPayFrom.SelectedIndex = -1 Then
            MsgBox("Pay from accoumnt selection is Required", MsgBoxStyle.Exclamation)
            cmbPayFrom.DroppedDown = True
            Exit Sub
        End If

        ' Pay mode index 1 is the cheque mode. It requires a cheque number that no other payment
        ' already uses.
        If cmbPaymode.SelectedIndex = 1 Then
            If Isempty(chequenotxt.Text) Then
                MsgBox("Cheque No is  Required", MsgBoxStyle.Exclamation)
                chequenotxt.Focus()
                Exit Sub
            End If
            ' like with no wildcards behaves as an exact match. When editing, the payment's own
            ' entry number is excluded, so re-saving an unchanged cheque does not count as a
            ' duplicate.
            Dim sql As String = "select entry_no from Payments where cheque_no like '" + chequenotxt.Text.Trim.Replace("'", "''") + "'"
            If ActionFlag = "EDIT" Then
                sql += " and entry_no <> " + txtEntryNo.Text
            End If
            If GetRecordCount(sql) > 0 Then
                MsgBox("Cheque No already exists", MsgBoxStyle.Exclamation)
                chequenotxt.Focus()
                Exit Sub
            End If
        End If

        ' Pay mode 0 never keeps a cheque number. It is blanked so that neither the master row nor
        ' the ledger narration carries a stale one.
        If cmbPaymode.SelectedIndex = 0 Then
            chequenotxt.Text = ""
        End If
Save1:
        ' After a successful save the form returns to idle. SetControls disables Edit, Delete and
        ' Print, so they are re-enabled here to act on the voucher just saved. The list is then
        ' reloaded.
        If SaveEntry() Then
            If ActionFlag = "DELETE" Then
                InitialiseControls()
                ActionFlag = ""
                SetControls()
            ElseIf ActionFlag = "NEW" Then
            End If
            ActionFlag = ""
            SetControls()
            ' Changing the status index also raises StatusCmb_SelectedIndexChanged, which reloads
            ' the list, now that isStartup is False.
            StatusCmb.SelectedIndex = StatusCmb.Items.Count - 1
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnPrint.Enabled = True
            LoadList(True)
        Else
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Writes one payment as a unit. It fills a local DataSet with the master row, its ledger rows
    ''' (Acc_Trans) and its invoice settlements (Inv_Settle), then applies all three in a single
    ''' transaction. It returns True only when that transaction commits. It returns False when the
    ''' save is refused, cancelled or rolled back, or when ActionFlag is none of NEW, EDIT or
    ''' DELETE.
    ''' </summary>
    Private Function SaveEntry() As Boolean
        Dim cnn2 As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim Cmm3 As OleDb.OleDbCommand = cnnAcc.CreateCommand
        Dim comm4 As OleDbCommand = cnnAcc.CreateCommand
        ' One command builder is pointed at each adapter in turn before its Update. It generates
        ' INSERT, UPDATE and DELETE commands from that adapter's single-table select * query.
        Dim cmd As New OleDbCommandBuilder
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(cnn2)
        Dim dasub As OleDbDataAdapter = New OleDbDataAdapter(Cmm3)
        Dim daAcc As OleDbDataAdapter = New OleDbDataAdapter(comm4)
        Dim serNo As Long = 0
        Dim trans As OleDbTransaction
        Dim resp As Boolean
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim drow As DataRow
        Dim drowsub As DataRow
        Dim drowacc As DataRow
        Dim sqlquery As String
        Dim narr As String
        ' Never assigned, so it holds the default Date value. It is stored as the cheque date for
        ' payments that are not by cheque.
        Dim nulldate As Date

        Me.Cursor = Cursors.WaitCursor
        If ActionFlag = "NEW" Then
            ' For a new payment the voucher text comes back from SerialGetUpd, and the entry
            ' number is taken from serNo after the call.
            vchrnotxt.Text = SerialGetUpd("SERIAL", VchrField, True, 1, serNo, True)
            txtEntryNo.Text = Str(serNo)
            ' Str(0) gives " 0" and Val of that is 0, so a zero entry number means no number was
            ' obtained. The save stops before anything is written.
            If Val(txtEntryNo.Text) = 0 Then
                vchrnotxt.Text = "<AUTO>"
                narr = "Unable to update Entry No, please try again "
                MsgBox(narr, MsgBoxStyle.Information, "Error getting next No")
                btnSave.Enabled = True
                Me.Cursor = Cursors.Default
                Return False
            End If
        End If
        Select Case ActionFlag
            Case "NEW", "EDIT"
                If ActionFlag = "NEW" Then
                    ' Trim removes the leading space that Str puts before positive numbers. For
                    ' example, Str(57) is " 57".
                    sqlquery = "Select * from " + TableMaster + " where Entry_no=" + Trim(txtEntryNo.Text)
                    cnn2.CommandText = sqlquery
                    da.SelectCommand = cnn2
                    da.Fill(ds, TableMaster)

                    ' A row already holding the new number means the number is in use. The save is
                    ' refused without writing anything.
                    If ds.Tables(0).Rows.Count > 0 Then
                        MsgBox("Entry No already exist", MsgBoxStyle.Critical, Me.Text)
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        ds.Tables.Clear()
                        Return False
                    End If
                    ' The row is created from the filled table's schema, but it is only added to
                    ' the table further down, after all its fields are set.
                    drow = ds.Tables(TableMaster).NewRow
                    drow.Item("Entry_no") = Val(txtEntryNo.Text)
                    drow.Item("Voucher_no") = Trim(vchrnotxt.Text)

                    ' Only the column layout is needed here. Ledger and settlement rows for a new
                    ' payment are built below and never read from this query.
                    comm4.CommandText = "select * from " + TableAcc + " where Pkey=0"
                    daAcc.SelectCommand = comm4
                    daAcc.Fill(ds, TableAcc)

                    Cmm3.CommandText = "select * from " + TableSub + " where Pkey=0"
                    dasub.SelectCommand = Cmm3
                    dasub.Fill(ds, TableSub)
                Else
                    sqlquery = "Select * from " + TableMaster + " where Entry_no=" + Trim(txtEntryNo.Text)
                    cnn2.CommandText = sqlquery
                    da.SelectCommand = cnn2
                    da.Fill(ds, TableMaster)

                    ' Tables(0) is the master table, because it was the first table filled into
                    ' ds.
                    If ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Trans. No does not exist", MsgBoxStyle.Information, Me.Text)
                        ds.Tables.Clear()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If

                    drow = ds.Tables(TableMaster).Rows(0)

                    ' Editing replaces the payment's ledger rows wholesale. Every existing PAY row
                    ' for this entry is marked deleted, and the rows built below are inserted in
                    ' the same Update.
                    comm4.CommandText = "select * from " + TableAcc + " where Trans_no=" + Trim(txtEntryNo.Text) + " and trans_type like 'PAY' "
                    daAcc.SelectCommand = comm4
                    daAcc.Fill(ds, TableAcc)
                    ' Delete on a row loaded from the database only marks it Deleted and leaves it
                    ' in the collection, which is why the For Each can keep running.
                    For Each drowacc In ds.Tables(TableAcc).Rows
                        drowacc.Delete()
                    Next

                    ' The existing settlements are likewise marked for deletion. The invoices
                    ' ticked in dtinv are then written again as new rows.
                    Cmm3.CommandText = "select * from " + TableSub + " where  Trans_no=" + Trim(txtEntryNo.Text) + " and trans_type like 'PAY' "
                    dasub.SelectCommand = Cmm3
                    dasub.Fill(ds, TableSub)

                    For Each drowsub In ds.Tables(TableSub).Rows
                        drowsub.Delete()
                    Next
                End If

                drow.Item("Entry_Date") = DtptransDate.Value.Date
                ' IIf evaluates both arguments. The stored date is the picker's date only for
                ' cheque mode; otherwise it is nulldate.
                drow.Item("cheque_Date") = IIf(cmbPaymode.SelectedIndex = 1, dtpChequeDate.Value.Date, nulldate.Date)
                drow.Item("REF_NO") = RefNotxt.Text
                drow.Item("narration") = Narrationtxt.Text
                drow.Item("discount") = Val(disctxt.Text)
                drow.Item("Amount") = Val(amounttxt.Text)
                ' The account name is stored as its first 40 characters. The account number is
                ' stored next to it from SelectedValue.
                drow.Item("Acc_Name") = Mid(cmbAccount.Text, 1, 40)
                drow.Item("Acc_no") = cmbAccount.SelectedValue.ToString
                drow.Item("rAcc_no") = cmbPayFrom.SelectedValue.ToString
                drow.Item("cheque_no") = chequenotxt.Text
                ' Every save resets cheq_status to 0. btnEdit_Click and btnDel_Click refuse to act
                ' on any entry whose cheq_status is above 0.
                drow.Item("cheq_status") = 0
                drow.Item("narration") = Narrationtxt.Text
                drow.Item("pay_type") = cmbpaytype.SelectedIndex
                drow.Item("pay_mode") = cmbPaymode.SelectedIndex

                ' Only a new row needs adding. An edited row is already in the table, so the
                ' adapter turns its changed fields into an UPDATE.
                If ActionFlag = "NEW" Then
                    ds.Tables(TableMaster).Rows.Add(drow)
                End If

                ''''''''''
                If cmbpaytype.SelectedIndex = 1 Then
                    For Each r As Object In dtinv.Rows
                        ' "Select" was added after dtinv was filled, so rows present at that
                        ' moment hold DBNull until ticked. DBNull is therefore treated as not
                        ' selected.
                        If Not IsDBNull(r("Select")) Then
                            If r("Select") Then
                                drowsub = ds.Tables(TableSub).NewRow
                                drowsub("Trans_no") = Val(txtEntryNo.Text)
                                drowsub("doc_Vchr_no") = r("Voucher_No")
                                drowsub("doc_Entryno") = r("Entry_No")
                                drowsub("doc_type") = r("trans_type")
                                drowsub("Inv_no") = r("Inv_No")
                                drowsub("Amount") = r("Amount")
                                drowsub("trans_type") = TransType
                                drowsub("Acc_No") = cmbAccount.SelectedValue.ToString
                                drowsub("Amtpaid") = r("Amount")
                                ds.Tables(TableSub).Rows.Add(drowsub)
                            End If
                        End If
                    Next
                End If

                ' Exactly one ledger row per payment debits the party account. In modes other than
                ' cheque, the credit goes to the pay-from account chosen in cmbPayFrom.
                If cmbPaymode.SelectedIndex = 0 Then
                    drowacc = ds.Tables(TableAcc).NewRow
                    drowacc("trans_no") = Val(txtEntryNo.Text)
                    ' With voucher P-12, no cheque number and narration "rent", this builds "P-12
                    ' rent". Narrations are cut to 100 characters when stored.
                    narr = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", " No:" + chequenotxt.Text) & " " & Narrationtxt.Text
                    drowacc("trans_Date") = DtptransDate.Value.Date
                    drowacc("Vchr_no") = Trim(vchrnotxt.Text)
                    drowacc("Amount") = Val(amounttxt.Text)
                    drowacc("Narration") = Mid(narr, 1, 100)
                    drowacc("DrAcc_No") = cmbAccount.SelectedValue.ToString
                    drowacc("CrAcc_No") = cmbPayFrom.SelectedValue.ToString
                    drowacc("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(drowacc)
                ElseIf cmbPaymode.SelectedIndex = 1 Then
                    ' In cheque mode the credit goes to the fixed account 15, not to cmbPayFrom.
                    ' The chosen bank account is kept only in rAcc_no on the master row.
                    drowacc = ds.Tables(TableAcc).NewRow
                    drowacc("trans_no") = Val(txtEntryNo.Text)
                    narr = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", "  Cheq No:" + chequenotxt.Text) & " " & Narrationtxt.Text
                    drowacc("trans_Date") = DtptransDate.Value.Date
                    drowacc("Vchr_no") = Trim(vchrnotxt.Text)
                    drowacc("Amount") = Val(amounttxt.Text)
                    drowacc("Narration") = Mid(narr, 1, 100)
                    drowacc("DrAcc_No") = cmbAccount.SelectedValue.ToString
                    drowacc("CrAcc_No") = 15     '15=Cheques in hand
                    drowacc("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(drowacc)
                Else
                    drowacc = ds.Tables(TableAcc).NewRow
                    drowacc("trans_no") = Val(txtEntryNo.Text)
                    narr = vchrnotxt.Text & IIf(Isempty(chequenotxt.Text), "", " No:" + chequenotxt.Text) & " " & Narrationtxt.Text
                    drowacc("trans_Date") = DtptransDate.Value.Date
                    drowacc("Vchr_no") = Trim(vchrnotxt.Text)
                    drowacc("Amount") = Val(amounttxt.Text)
                    drowacc("Narration") = Mid(narr, 1, 100)
                    drowacc("DrAcc_No") = cmbAccount.SelectedValue.ToString
                    drowacc("CrAcc_No") = cmbPayFrom.SelectedValue.ToString
                    drowacc("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(drowacc)
                End If

                ' When invoices are settled with a discount, a second row debits the party for the
                ' discount amount. For example, invoices of 1,000 with 50 discount give rows of
                ' 950 and 50, so the party is debited the full 1,000.
                If Val(disctxt.Text) > 0 And cmbpaytype.SelectedIndex = 1 Then
                    drowacc = ds.Tables(TableAcc).NewRow
                    drowacc("trans_no") = Val(txtEntryNo.Text)
                    narr = "Discount Received, Pay #:" + vchrnotxt.Text
                    drowacc("trans_Date") = DtptransDate.Value.Date
                    drowacc("Vchr_no") = Trim(vchrnotxt.Text)
                    drowacc("Amount") = Val(disctxt.Text)
                    drowacc("Narration") = Mid(narr, 1, 100)
                    drowacc("DrAcc_No") = cmbAccount.SelectedValue.ToString
                    drowacc("CrAcc_No") = 22        ' discount loss
                    drowacc("Trans_Type") = TransType
                    ds.Tables(TableAcc).Rows.Add(drowacc)
                End If
                ' The transaction is opened on the shared connection. Each command must be
                ' enlisted before use, because OleDb rejects commands that run on a connection
                ' with a pending transaction but no Transaction set.
                trans = cnnAcc.BeginTransaction
                Try
                    comm4.Transaction = trans
                    cnn2.Transaction = trans
                    Cmm3.Transaction = trans

                    ' The master row is written first, then the ledger rows, then the settlements.
                    ' An exception at any step rolls all three back together.
                    cmd.DataAdapter = da
                    da.Update(ds, TableMaster)

                    cmd.DataAdapter = daAcc
                    daAcc.Update(ds, TableAcc)

                    cmd.DataAdapter = dasub
                    dasub.Update(ds, TableSub)
                    trans.Commit()
                    resp = True
                Catch ex As Exception
                    ' After a rollback, a freshly drawn number is returned through SerialReset.
                    ' The form goes back to "<AUTO>" so the next attempt draws a number again.
                    trans.Rollback()
                    MsgBox("Update failed..!" & vbCrLf & ex.Message & "  " & ex.Source.ToString & ex.TargetSite.ToString, MsgBoxStyle.Critical)
                    resp = False
                    If ActionFlag = "NEW" And Val(txtEntryNo.Text) > 0 Then
                        Call SerialReset("SERIAL", VchrField, Val(txtEntryNo.Text))
                        txtEntryNo.Text = ""
                        vchrnotxt.Text = "<AUTO>"
                    End If
                End Try
            Case "DELETE"
                ' The current back colour is parked in Tag while the form turns red for the
                ' confirmation. It is restored after the prompt whatever the answer.
                Tag = BackColor
                Me.BackColor = Color.Tomato
                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                Dim resw As MsgBoxResult = MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Deleting....!")
                If resw = MsgBoxResult.Yes Then
                    trans = cnnAcc.BeginTransaction
                    Try
                        comm4.Transaction = trans
                        cnn2.Transaction = trans
                        Cmm3.Transaction = trans
                        ' All three deletes share one transaction. The ledger and settlement
                        ' deletes are limited to trans_type PAY, so rows of other types that share
                        ' the same trans_no are kept.
                        sqlquery = "DELETE FROM  " + TableMaster + "  WHERE Entry_no=" + Trim(txtEntryNo.Text)
                        cnn2.CommandText = sqlquery
                        cnn2.ExecuteNonQuery()
                        sqlquery = "DELETE FROM  " + TableAcc + "  WHERE trans_no=" + Trim(txtEntryNo.Text) + " and trans_type like 'PAY' "
                        comm4.CommandText = sqlquery
                        comm4.ExecuteNonQuery()
                        sqlquery = "DELETE FROM  " + TableSub + "  WHERE trans_no=" + Trim(txtEntryNo.Text) + " and trans_type like 'PAY' "
                        Cmm3.CommandText = sqlquery
                        Cmm3.ExecuteNonQuery()

                        trans.Commit()
                        resp = True
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        trans.Rollback()
                        MsgBox("Delete NOT successfull", MsgBoxStyle.Exclamation, ex.Message)
                        resp = False
                    End Try
                Else
                    resp = False
                End If
                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default
        End Select
        ' Every local command, adapter, DataSet and the builder is disposed on each path that
        ' reaches this point. Early returns skip this block.
        Me.Cursor = Cursors.Default
        dasub.Dispose()
        da.Dispose()
        daAcc.Dispose()
        cnn2.Dispose()
        Cmm3.Dispose()
        comm4.Dispose()
        ds.Dispose()
        cmd.Dispose()

        drowsub = Nothing
        drow = Nothing
        drowacc = Nothing
        Return resp
    End Function

    ''' <summary>
    ''' Abandons the current edit and returns the form to idle with blank fields. Nothing is written
    ''' to the database.
    ''' </summary>
    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnAbort.Click
        InitialiseControls()
        ActionFlag = ""
        SetControls()
        ClearScreen()
    End Sub
    ''' <summary>
    ''' Resets every input. Setting the combos to -1 fires their handlers, which unbind the account
    ''' list and empty dtinv, and both dates are reset to the server time.
    ''' </summary>
    Private Sub ClearScreen()
        lblinvtot.Text = ""
        vchrnotxt.Text = ""
        txtEntryNo.Text = ""
        disctxt.Text = ""
        cmbAccount.SelectedIndex = -1
        cmbPayFrom.SelectedIndex = -1
        cmbpaytype.SelectedIndex = -1
        Narrationtxt.Text = ""
        chequenotxt.Text = ""
        RefNotxt.Text = ""
        amounttxt.Text = ""
        disctxt.Text = ""
        DtptransDate.Value = GetServerDateTime()
        dtpChequeDate.Value = GetServerDateTime()
        dtpChequeDate.Checked = False
        dtinv.DefaultView.RowFilter = ""
        ' Only the rows are removed. dtinv keeps its columns, including "Select", until the next
        ' invoice query replaces the table.
        dtinv.Rows.Clear()
    End Sub
    Private Sub InitialiseControls()
        drow = Nothing
        btnSave.Text = "Save"
    End Sub
    ''' <summary>
    ''' Enables and disables controls to match ActionFlag. There is no DELETE case, so controls keep
    ''' their previous state during a delete. The voucher box is editable only when idle, which
    ''' allows the lookup by voucher number in vchrnotxt_Validating.
    ''' </summary>
    Private Sub SetControls()
        Select Case ActionFlag
            Case ""
                Panelmain.Enabled = False
                btnnew.Enabled = True
                btnSave.Enabled = False
                btnAbort.Enabled = False
                btnAbort.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                btnEdit.Enabled = False
                Panelnavig.Enabled = True
                vchrnotxt.ReadOnly = False
                DtptransDate.Enabled = False
                DGInv.ReadOnly = True
            Case "NEW"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False

                ' A placeholder only; SaveEntry overwrites it with the voucher number returned by
                ' SerialGetUpd.
                vchrnotxt.Text = "<Auto>"
                DtptransDate.Enabled = True
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                ' Clearing the pay mode also unbinds cmbPayFrom through its handler. btnnew_Click
                ' then selects mode 0 after this call.
                cmbPaymode.SelectedIndex = -1
                dtpChequeDate.Value = GetServerDateTime()
                DGInv.ReadOnly = False
            Case "EDIT"
                Panelmain.Enabled = True
                btnnew.Enabled = False
                btnSave.Enabled = True
                btnAbort.Enabled = True
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnPrint.Enabled = False
                Panelnavig.Enabled = False
                vchrnotxt.ReadOnly = True
                DtptransDate.Enabled = True
                DGInv.ReadOnly = False
        End Select
        'set the buttons and controls enabled/disabled and other state information
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the user's permission against the voucher's date and refuses entries whose cheque has
    ''' a status above 0. SaveEntry is then called directly, which asks for confirmation. The form
    ''' is reset and the list reloaded whether or not the delete happened.
    ''' </summary>
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        'need to check access permission
        If Not (checks.CheckUserAccess(ActiveUser.userID, DtptransDate.Value, TableMaster, "Delete", False)) Then
            Exit Sub
        End If
        If GetRecordCount("select entry_no from " + TableMaster + " where cheq_Status >0 and  Entry_No=" + txtEntryNo.Text) > 0 Then
            MsgBox("Cheque cleared or bounced, Cannot delete", MsgBoxStyle.Exclamation, "Access denied")
            Exit Sub
        End If
        ActionFlag = "DELETE"
        SaveEntry()
        ActionFlag = ""
        SetControls()
        InitialiseControls()
        ClearScreen()
        LoadList(True)
    End Sub

    ''' <summary>
    ''' Loads the clicked voucher into the form. Clicks are ignored while a new entry or an edit is
    ''' in progress, so the form being edited cannot be overwritten.
    ''' </summary>
    Private Sub dgList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellClick
        Dim xno As Long
        Dim vno As String
        Try

            ' An index of -1 means a header was clicked rather than a data cell.
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If ActionFlag <> "" Then Exit Sub

            xno = dgList.Rows(e.RowIndex).Cells("Entry_No").Value


            CheckNload(xno, "")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches one payment by entry number when Eno is above 0, otherwise by voucher number. It
    ''' fills the form and, for invoice payments, rebuilds dtinv with this payment's settled
    ''' invoices ticked. It returns True once a row is found and False when none is.
    ''' </summary>
    Function CheckNload(ByVal Eno As Long, ByVal Vno As String) As Boolean
        ' Errors while filling fields do not abort the load. Each one is reported, error 13 (type
        ' mismatch) is skipped silently, and execution resumes at the next statement.
        On Error GoTo Err_
        Dim dt As New DataTable
        Me.Cursor = Cursors.WaitCursor
        InitialiseControls()

        If Eno > 0 Then
            dt = GetDatatable("SELECT * from " + TableMaster + " where Entry_no=" & Eno, cnnAcc)
        Else
            dt = GetDatatable("SELECT * from " + TableMaster + " where Voucher_no='" & Vno.Replace("'", "''") & "'", cnnAcc)
        End If
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Not Found", MsgBoxStyle.Information, "Load Voucher")
            dt = Nothing
            Return False
        End If
        Dim dRow As DataRow = dt.Rows(0)
        txtEntryNo.Text = Str(dRow.Item("entry_no"))
        vchrnotxt.Text = dRow.Item("Voucher_no")
        DtptransDate.Value = dRow.Item("Entry_Date")
        ' The pay type must be set before the account. Its change handler reloads cmbAccount with
        ' that type's accounts, and SelectedValue below can only pick an account present in the
        ' list.
        cmbpaytype.SelectedIndex = dRow.Item("pay_type")
        ' The pay mode is set before the pay-from account for the same reason. Its handler also
        ' resets the cheque date, which is why the stored date is assigned after it.
        cmbPaymode.SelectedIndex = dRow.Item("pay_mode")
        RefNotxt.Text = dRow.Item("REF_NO")
        Narrationtxt.Text = dRow.Item("Narration")
        chequenotxt.Text = dRow.Item("cheque_no")
        amounttxt.Text = dRow.Item("amount")
        dtpChequeDate.Value = dRow.Item("cheque_date")
        Narrationtxt.Text = dRow.Item("narration")
        disctxt.Text = dRow.Item("discount")
        ' Selecting the account fires cmbAccount_SelectedIndexChanged. Because ActionFlag is "" at
        ' this point, that handler leaves out invoices settled by this same payment, so the list
        ' is rebuilt below to include them.
        cmbAccount.SelectedValue = dRow.Item("Acc_no")
        cmbPayFrom.SelectedValue = dRow.Item("rAcc_no")
        If cmbpaytype.SelectedIndex = 1 Then
            ' Settlements belonging to this entry number are excluded from the not-in list, so the
            ' invoices this payment settled stay in dtinv and can be ticked.
            Dim addquery As String = " and trans_no <> " + txtEntryNo.Text
            dtinv.Columns.Clear()
            ' The invoice total is net of discount and scaled by amt_action. With amt_action 1, an
            ' invoice of 1000, tax 50, additions 0 and discount 20 shows 1030.
            dtinv = GetDatatable("select Voucher_No,Entry_Date,Inv_No,(Amount+Tax_amt+additions-discount)*amt_action as amount,Trans_Type,Entry_no from inventory_master where acc_no=" & cmbAccount.SelectedValue.ToString _
                                 & " and pay_mode = 1 and trans_type in ('PUR','PRT') and Entry_no not in (select doc_EntryNo from Inv_Settle where doc_type=inventory_master.trans_type " + addquery + " ) order by Entry_date ", cnnAcc)
            dtinv.Columns.Add("Select", Type.GetType("System.Boolean"))
            dtinv.Columns("Select").DefaultValue = False
            DGInv.DataSource = dtinv
            DGInv.Columns("amount").DefaultCellStyle.Format = "##,##0.000"
            DGInv.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGInv.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
            DGInv.Columns("Entry_Date").HeaderText = "Date"
            Dim dtsub As New DataTable
            dtsub = GetDatatable("SELECT * from Inv_Settle where trans_no=" + txtEntryNo.Text + " and trans_type like 'PAY'", cnnAcc)
            Dim r() As DataRow
            For Each rd As DataRow In dtsub.Rows
                ' Each stored settlement ticks the dtinv row with the same entry number and
                ' document type. Settlements whose invoice is not in dtinv are passed over.
                r = dtinv.Select("Entry_No=" & rd("doc_EntryNo") & " and trans_type='" & rd("doc_type") & "'")
                If r.Length > 0 Then
                    r(0)("Select") = True
                End If
            Next
            ' Only the ticked invoices are shown while a voucher is being viewed. btnEdit_Click
            ' and btnnew_Click clear this filter so every candidate invoice shows again.
            dtinv.DefaultView.RowFilter = "select=true"
        End If
        Me.Cursor = Cursors.Default
        CheckNload = True

        ' Edit, Delete and Print follow whether a voucher number was loaded.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        btnPrint.Enabled = btnEdit.Enabled
        dt.Dispose()

        Exit Function
Err_:
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Description)
        Resume Next
    End Function

    Private Sub VScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs)
        dgList.FirstDisplayedScrollingRowIndex = e.NewValue
    End Sub


    Private Sub searchtxt_Click(sender As System.Object, e As System.EventArgs) Handles searchtxt.Click

    End Sub

    Private Sub searchtxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles searchtxt.TextChanged
        LoadList(False)
    End Sub

    ''' <summary>
    ''' Checks permission and cheque status first. It then reloads the voucher from the database, so
    ''' editing starts from stored values rather than whatever is on screen.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If Not (checks.CheckUserAccess(ActiveUser.userID, DtptransDate.Value, TableMaster, "Edit", False)) Then
            Exit Sub
        End If
        If GetRecordCount("select entry_no from " + TableMaster + " where cheq_Status >0 and  Entry_No=" + txtEntryNo.Text) > 0 Then
            MsgBox("Cheque cleared or bounced, Cannot modify", MsgBoxStyle.Exclamation, "Access denied")
            Exit Sub
        End If
        ' Val of a blank box is 0, which makes CheckNload look up by an empty voucher number
        ' instead.
        CheckNload(Val(txtEntryNo.Text), "")
        InitialiseControls()
        ActionFlag = "EDIT"
        SetControls()
        dtinv.DefaultView.RowFilter = ""
    End Sub


    ''' <summary>
    ''' Checks permission against the date currently in the picker, then clears the form and enters
    ''' NEW state. The defaults of pay mode 0 and pay type 0 fire their handlers, which load the
    ''' pay-from and account lists.
    ''' </summary>
    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs) Handles btnnew.Click
        If Not (checks.CheckUserAccess(ActiveUser.userID, DtptransDate.Value, TableMaster, "New", False)) Then
            Exit Sub
        End If
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        cmbPaymode.SelectedIndex = 0
        cmbpaytype.SelectedIndex = 0
        DtptransDate.Focus()
        ' No account is preselected after the pay type handler reloads the list, so the user must
        ' choose one.
        cmbAccount.SelectedIndex = -1
        dtinv.DefaultView.RowFilter = ""
    End Sub


    Private Sub btnmovefirst_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from " + TableMaster)
    End Sub

    Private Sub btnmovelast_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from " + TableMaster)
    End Sub

    Private Sub btnmoveprev_Click(sender As System.Object, e As System.EventArgs) Handles btnmovePrev.Click
        ' Val of an empty entry box is 0, so Previous from a blank form searches below 0 and Next
        ' searches every entry.
        NavigateTo("Select max(entry_no) as Entry_no from " + TableMaster + " where entry_no < " & Val(txtEntryNo.Text))
    End Sub

    Private Sub btnmovenext_Click(sender As System.Object, e As System.EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from " + TableMaster + " where entry_no > " & Val(txtEntryNo.Text))
    End Sub
    ''' <summary>
    ''' GetNavigNo returns 0 when there is nowhere to move, and the current voucher then stays on
    ''' screen.
    ''' </summary>
    Private Sub NavigateTo(ByVal SQuery As String)
        Dim transno As Long
        transno = GetNavigNo(SQuery)
        If transno <> 0 Then
            If CheckNload(transno, "") Then
                btnEdit.Enabled = True
                btnDel.Enabled = btnEdit.Enabled
                btnPrint.Enabled = btnEdit.Enabled
            End If
        End If
    End Sub

    Private Sub vchrnotxt_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles vchrnotxt.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub
    ''' <summary>
    ''' When idle, typing a voucher number and leaving the box loads that voucher. The lookup is
    ''' skipped in NEW and EDIT state because the box is read-only then.
    ''' </summary>
    Private Sub vchrnotxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles vchrnotxt.Validating
        If vchrnotxt.ReadOnly Or Isempty(vchrnotxt.Text) Then
            Exit Sub
        End If
        CheckNload(0, vchrnotxt.Text)

    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Printing always goes through the preview dialog, since True is passed as the preview
        ' flag.
        printdoc(True)
    End Sub
    Private Sub btnPrint_EnabledChanged(sender As Object, e As EventArgs) Handles btnPrint.EnabledChanged

    End Sub
    Private Sub StatusCmb_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles StatusCmb.SelectedIndexChanged
        If isStartup Then Exit Sub
        LoadList(False)
    End Sub
    ''' <summary>
    ''' Resolves a printer, then shows the voucher in a preview or sends it straight to the printer.
    ''' A printer named under the RecPayPrinter registry setting is used without asking if it is
    ''' installed; otherwise the print dialog is shown and cancelling it stops printing.
    ''' </summary>
    Private Sub printdoc(Optional isPreview As Boolean = False)
        Printer_Name = checks.GetRegistryKey("RecPayPrinter", "")
        ' Company header printing is on unless the PrintHRecPay setting reads something other than
        ' YES, ignoring case.
        isCoNamePrint = checks.GetRegistryKey("PrintHRecPay", "YES").ToUpper.Equals("YES")
        Dim dialogPrinter As New PrintDialog()
        CurrRow = 0
        Dim Ispresent As Boolean = False
        Try
            If Not Isempty(Printer_Name) Then
                Dim count As Integer = Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
                For num As Integer = 0 To count
                    If (Printer_Name = Drawing.Printing.PrinterSettings.InstalledPrinters(num)) Then
                        dialogPrinter.PrinterSettings.PrinterName = Drawing.Printing.PrinterSettings.InstalledPrinters(num)
                        Ispresent = True
                        Exit For
                    End If
                Next
            End If
            If Ispresent Then
                dialogPrinter.PrinterSettings.PrinterName = Printer_Name
            Else
                If dialogPrinter.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If

            If dialogPrinter.PrinterSettings.PrinterName <> "" Then
                Printer_Name = dialogPrinter.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If isPreview Then
                Using printPreview As New PrintPreviewDialog
                    printPreview.Document = doctoprint
                    printPreview.Document.PrinterSettings.PrinterName = Printer_Name
                    printPreview.ClientSize = New Size(600, 600)
                    printPreview.ShowDialog()
                End Using
            Else
                doctoprint.PrinterSettings.PrinterName = Printer_Name
                doctoprint.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the whole voucher on a single page, using absolute positions from fromleft and a
    ''' running ToPosition. Values come from the form's current controls and dtinv, so it prints
    ''' what is on screen.
    ''' </summary>
    Private Sub document_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles doctoprint.PrintPage
        Dim Fnt As String = "Arial"
        Dim fntSize As Single = 9

        Dim fntbig As New Font(Fnt, fntSize + 5, FontStyle.Bold)
        Dim fntmedbig As New Font(Fnt, fntSize + 3, FontStyle.Bold)
        Dim fntmed As New Font(Fnt, fntSize + 1, FontStyle.Bold)
        Dim fntReg As New Font(Fnt, fntSize, FontStyle.Regular)
        Dim fntRegSmall As New Font(Fnt, fntSize - 2, FontStyle.Regular)
        Dim fntRegBold As New Font(Fnt, fntSize, FontStyle.Bold)
        Dim brush As Brush = Brushes.Black
        Dim ToPosition As Integer = 0
        Dim serType As New Dictionary(Of String, Integer)
        Dim serSize As New Dictionary(Of String, Integer)
        Dim serNumber As New Dictionary(Of String, String)
        ' Matches the 827-wide custom paper set in doctoprint_QueryPageSettings. The usable width
        ' is therefore 827 - 60 = 767.
        Dim lm As Single = 827
        Dim pagesize As Long = 1

        ToPosition = 28
        Dim fromleft As Single = 60
        Dim retstart As Single = fromleft
        Dim alignment As Short = 0
        Dim lspace As Single = 20
        Dim textwidth As Single = lm - fromleft
        Dim qty_prd, price_prd, amount_prd As Single
        Dim txtline As String = ""
        Dim total_page As Long = 0
        Dim i, srectr As Integer
        Dim totalQty As Single = 0
        alignment = 1
        If isCoNamePrint Then
            retstart = e.Graphics.MeasureString(ActiveCompany.Name, fntmedbig, textwidth, StringFormat.GenericTypographic).Width
            If alignment = 1 Then
                retstart = (textwidth / 2) - (retstart / 2)
            ElseIf alignment = 2 Then
                retstart = textwidth - retstart - 10
            Else
                retstart = 0
            End If
            e.Graphics.DrawString(ActiveCompany.Name, fntmedbig, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
            ToPosition += lspace

            txtline = ActiveCompany.Add1 + "  " + ActiveCompany.Add2
            retstart = e.Graphics.MeasureString(txtline, fntReg, textwidth, StringFormat.GenericTypographic).Width
            If alignment = 1 Then
                retstart = (textwidth / 2) - (retstart / 2)
            ElseIf alignment = 2 Then
                retstart = textwidth - retstart - 10
            Else
                retstart = 0
            End If
            e.Graphics.DrawString(txtline, fntReg, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
            ToPosition += lspace
            txtline = ActiveCompany.Phone
            retstart = e.Graphics.MeasureString(txtline, fntReg, textwidth, StringFormat.GenericTypographic).Width
            If alignment = 1 Then
                retstart = (textwidth / 2) - (retstart / 2)
            ElseIf alignment = 2 Then
                retstart = textwidth - retstart - 10
            Else
                retstart = 0
            End If
            e.Graphics.DrawString(txtline, fntReg, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
            ToPosition += 30
        Else
            ' Without the company header, the same vertical space is left blank, keeping the title
            ' at a similar height.
            ToPosition += 60
        End If

        txtline = "PAYMENT VOUCHER"
        retstart = e.Graphics.MeasureString(txtline, fntmed, textwidth, StringFormat.GenericTypographic).Width
        retstart = (textwidth / 2) - (retstart / 2) - 20
        e.Graphics.DrawString(txtline, fntmed, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += lspace

        ''pagination
        retstart = e.Graphics.MeasureString("Page: " + pagesize.ToString.Trim, fntRegSmall, textwidth - 15, StringFormat.GenericTypographic).Width
        ' Right-aligned text ends 60 units short of the usable width. Text 100 wide starts at 60 +
        ' 767 - 100 - 60 = 667.
        retstart = textwidth - retstart - 60
        e.Graphics.DrawString("Page: " + pagesize.ToString.Trim, fntRegSmall, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += lspace

        txtline = "Payment type   : " + cmbpaytype.Text
        e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)

        txtline = "Voucher No : " + vchrnotxt.Text
        retstart = e.Graphics.MeasureString(txtline, fntRegBold, textwidth, StringFormat.GenericTypographic).Width
        retstart = textwidth - retstart - 60
        e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += lspace
        ' Cash payments print only the mode. Other modes add the cheque number and date, plus the
        ' pay-from account on its own line.
        If cmbPaymode.SelectedIndex = 0 Then
            txtline = "Payment mode : " + cmbPaymode.Text
            e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
        Else
            txtline = "Payment mode : " + cmbPaymode.Text + "   No : " + chequenotxt.Text + ", dated : " + Format(dtpChequeDate.Value, DateFormat)
            e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
            ToPosition += 15
            txtline = "Bank Account  : " + cmbPayFrom.Text
            e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
        End If

        txtline = "Pay Date : " + Format(DtptransDate.Value, DateFormat)
        retstart = e.Graphics.MeasureString(txtline, fntRegBold, textwidth, StringFormat.GenericTypographic).Width
        retstart = textwidth - retstart - 60
        e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += lspace

        e.Graphics.DrawLine(Pens.Black, fromleft, ToPosition, textwidth, ToPosition)
        ToPosition += 7
        Dim invtxt As String = ""
        ' For invoice payments, every ticked invoice in dtinv is collected into one line of
        ' invoice number, date and amount for the settlement text below.
        If cmbpaytype.SelectedIndex = 1 Then
            txtline = "Paid to  : M/S " + cmbAccount.Text
            For Each d As DataRow In dtinv.Rows
                If Not IsDBNull(d("select")) AndAlso CBool(d("select")) Then
                    invtxt += d("inv_no") & " dated " & Format(d("entry_date"), DateFormat) & " : " & Format(d("Amount"), Amountformat).Trim & " "
                End If
            Next
        Else
            txtline = "Account : " + cmbAccount.Text
        End If
        e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
        ToPosition += 15
        txtline = "Amount Paid  :   " + Format(Val(amounttxt.Text), Amountformat).Trim
        retstart = e.Graphics.MeasureString(txtline, fntRegBold, textwidth, StringFormat.GenericTypographic).Width
        retstart = textwidth - retstart - 60
        e.Graphics.DrawString(txtline, fntRegBold, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += 15
        ' NoInWords supplies the amount in words, shown in brackets under the figure.
        txtline = "(" + NoInWords(Val(amounttxt.Text), "", "") + ")"
        retstart = e.Graphics.MeasureString(txtline, fntReg, textwidth, StringFormat.GenericTypographic).Width
        retstart = textwidth - retstart - 60
        e.Graphics.DrawString(txtline, fntReg, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
        ToPosition += lspace

        If Val(disctxt.Text) > 0 Then
            txtline = "Discount   :   " + Format(Val(disctxt.Text), Amountformat).Trim
            retstart = e.Graphics.MeasureString(txtline, fntReg, textwidth, StringFormat.GenericTypographic).Width
            retstart = textwidth - retstart - 60
            e.Graphics.DrawString(txtline, fntReg, Brushes.Black, fromleft + retstart, ToPosition, StringFormat.GenericTypographic)
            ToPosition += lspace
        End If
        ' Wraps the narration by character count, not by word. The chunk grows until its measured
        ' width reaches the usable width or the text runs out. For a 25-character narration that
        ' fits, length grows from 10 to 25 and the whole text is drawn on one line.
        If Narrationtxt.Text.Length > 0 Then
            'divide the string into 
            Dim stat As Integer = 1
            Dim length As Integer = 10
            Dim maxlen As Single = textwidth
            txtline = Narrationtxt.Text
CheckLengthN:
            Do While e.Graphics.MeasureString(Mid(txtline, stat, length), fntRegSmall, Integer.MaxValue, StringFormat.GenericTypographic).Width < maxlen
                length += 1
                If stat + length > txtline.Length Then Exit Do
            Loop
            e.Graphics.DrawString(Mid(txtline, stat, length), fntRegSmall, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
            ToPosition += 15
            ' When text remains, the next chunk starts where this one ended, and its length is
            ' measured again from 1.
            If stat + length <= txtline.Length Then
                stat += length
                length = 1
                GoTo CheckLengthN
            End If
            ToPosition += lspace
        End If
        ' The invoice list is wrapped the same way as the narration.
        If invtxt.Length > 0 Then
            invtxt = "Paid in settlement of inv# :" + invtxt
            Dim stat As Integer = 1
            Dim length As Integer = 10
            Dim maxlen As Single = textwidth
            txtline = invtxt
CheckLengthI:
            Do While e.Graphics.MeasureString(Mid(txtline, stat, length), fntRegSmall, Integer.MaxValue, StringFormat.GenericTypographic).Width < maxlen
                length += 1
                If stat + length > txtline.Length Then Exit Do
            Loop
            e.Graphics.DrawString(Mid(txtline, stat, length), fntRegSmall, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
            ToPosition += 15
            If stat + length <= txtline.Length Then
                stat += length
                length = 1
                GoTo CheckLengthI
            End If
            ToPosition += lspace
        End If

        e.Graphics.DrawLine(Pens.Black, fromleft, ToPosition, textwidth, ToPosition)
        ToPosition += 5
        e.Graphics.DrawString("Received by (Name and Sign) :", fntRegBold, Brushes.Black, fromleft, ToPosition, StringFormat.GenericTypographic)
        Using fntUser As New Font("Courier", 7, FontStyle.Italic)
            e.Graphics.DrawString("User :" + ActiveUser.user_Name + " " + Format(Now, DateFormat + " - h:mm:tt"), fntUser, Brushes.Black, fromleft + textwidth / 2 - 150, ToPosition, StringFormat.GenericTypographic)
        End Using
        e.Graphics.DrawString("Manager", fntRegBold, Brushes.Black, fromleft + textwidth - 150, ToPosition, StringFormat.GenericTypographic)
        fntbig.Dispose()
        fntmedbig.Dispose()
        fntmed.Dispose()
        fntReg.Dispose()
        fntRegSmall.Dispose()
        fntRegBold.Dispose()
        ''end printdoc
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Sets custom paper 827 by 553, which PaperSize measures in hundredths of an inch. PrintPage
    ''' positions text from its own fixed offsets rather than from these margins.
    ''' </summary>
    Private Sub doctoprint_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        Dim pS As New Printing.PaperSize("Custom", 827, 553)
        e.PageSettings.PaperSize = pS
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40
    End Sub

    ''' <summary>
    ''' Fills cmbAccount with the visible accounts that fit the pay type. Index 0 takes groups with
    ''' schedule ED or EI except groups 10 and 11; 1 takes group 16; 2 takes group 1; 3 takes group
    ''' 32; 4 takes every account but 1001. Any other index is unfiltered.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim sSql As String = "Select Acc_no,Acc_Name,Address,Phone from Accounts where isvisible  "
        If cmbpaytype.SelectedIndex = 0 Then
            sSql += " and grp_code in (select grp_code from acc_group where schedule ='ED' or schedule ='EI') and grp_code <>10 and grp_code <> 11 "
        ElseIf cmbpaytype.SelectedIndex = 1 Then
            sSql += " and grp_code=16 "
        ElseIf cmbpaytype.SelectedIndex = 2 Then
            sSql += " and grp_code=1 "
        ElseIf cmbpaytype.SelectedIndex = 3 Then
            sSql += " and grp_code=32 "
        ElseIf cmbpaytype.SelectedIndex = 4 Then
            sSql += " and acc_No<> 1001 "
        End If
        sSql += " order by acc_name"
        dtAcc = GetDatatable(sSql, cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtAcc
        ' Binding would otherwise leave the first account selected, so the selection is cleared
        ' and the user must choose.
        cmbAccount.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' The invoice grid and discount controls apply only to pay type 1, so they are shown only for
    ''' it.
    ''' </summary>
    Private Sub cmbpaytype_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbpaytype.SelectedIndexChanged
        If cmbpaytype.SelectedIndex = -1 Then
            cmbAccount.DataSource = Nothing
        Else
            LoadAccounts()
        End If
        DGInv.Visible = cmbpaytype.SelectedIndex = 1
        lbldisc.Visible = cmbpaytype.SelectedIndex = 1
        disctxt.Visible = cmbpaytype.SelectedIndex = 1
        lblinvtot.Visible = cmbpaytype.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Pay mode 0 offers only account 1001 as the source. Other modes offer every group 1 account.
    ''' A single-row list is selected automatically, and the cheque panel shows only for mode 1.
    ''' </summary>
    Private Sub cmpPaymode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPaymode.SelectedIndexChanged
        If cmbPaymode.SelectedIndex = -1 Then
            cmbPayFrom.DataSource = Nothing
            Exit Sub
        ElseIf cmbPaymode.SelectedIndex = 0 Then
            dtRAcc = GetDatatable("select acc_name ,acc_no from accounts where acc_no=1001", cnnAcc)
        Else
            dtRAcc = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
        End If
        cmbPayFrom.DisplayMember = "acc_name"
        cmbPayFrom.ValueMember = "acc_No"
        cmbPayFrom.DataSource = dtRAcc
        If dtRAcc.Rows.Count = 1 Then
            cmbPayFrom.SelectedIndex = 0
        Else
            cmbPayFrom.SelectedIndex = -1
        End If

        PanelCheque.Visible = cmbPaymode.SelectedIndex = 1
        dtpChequeDate.Value = GetServerDateTime()
    End Sub
    Private Sub cmbAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAccount.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub
    ''' <summary>
    ''' For pay type 1, rebuilds dtinv with the selected party's credit invoices of type PUR or PRT
    ''' that no settlement has claimed. The new table starts with nothing ticked, so a change of
    ''' account drops any earlier selection.
    ''' </summary>
    Private Sub cmbAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAccount.SelectedIndexChanged
        lblAcBalance.Text = "Balance ?"
        If cmbAccount.SelectedIndex = -1 Then
            dtinv.Rows.Clear()
            Exit Sub
        End If
        If cmbpaytype.SelectedIndex = 1 Then
            Me.Cursor = Cursors.WaitCursor
            Dim addquery As String = ""

            ' While editing, this payment's own settlements do not count as claims, so its
            ' invoices stay available to tick.
            If ActionFlag = "EDIT" Then
                addquery = " and trans_no <> " + txtEntryNo.Text
            End If
            dtinv.Columns.Clear()
            dtinv = GetDatatable("select Voucher_No,Entry_Date,Inv_No,(Amount+Tax_amt+additions-discount)*amt_action as amount,Trans_Type,Entry_no from inventory_master where acc_no=" & cmbAccount.SelectedValue.ToString _
                                 & " and pay_mode = 1 and trans_type in ('PUR','PRT') and Entry_no not in (select doc_EntryNo from Inv_Settle where doc_type=inventory_master.trans_type " + addquery + " ) order by Entry_date ", cnnAcc)
            dtinv.Columns.Add("Select", Type.GetType("System.Boolean"))
            dtinv.Columns("Select").DefaultValue = False
            DGInv.DataSource = dtinv
            DGInv.Columns("amount").DefaultCellStyle.Format = "##,##0.000"
            DGInv.Columns("amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGInv.Columns("Entry_Date").DefaultCellStyle.Format = DateFormat
            DGInv.Columns("Entry_Date").HeaderText = "Date"
            Me.Cursor = Cursors.Default
        Else
            dtinv.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Totals the ticked invoice amounts and sets the payment amount to that total less the
    ''' discount. For example, a total of 1,000 with a discount of 50 gives an amount of 950.
    ''' </summary>
    Private Sub calctotinv()
        Dim tot As Decimal = 0
        For Each r In dtinv.Rows
            If Not IsDBNull(r("Select")) Then
                If r("Select") Then tot += r("Amount")
            End If
        Next
        lblinvtot.Text = "Inv Selected : " + Format(tot, "##,##0.000")
        lblinvtot.Tag = tot
        ' Thousands separators are stripped from the format because Val stops at a comma.
        ' Val("1,000") would read as 1.
        amounttxt.Text = Format(tot - Val(disctxt.Text), Amountformat.Replace(",", ""))
        ' The label turns red when the amount plus discount, once formatted, no longer matches the
        ' invoice total.
        If Format(Val(amounttxt.Text) + Val(disctxt.Text), Amountformat) <> Format(tot, Amountformat) Then
            lblinvtot.ForeColor = Color.Red
        Else
            lblinvtot.ForeColor = Color.Black
        End If
    End Sub


    Private Sub DGInv_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGInv.CellValueChanged
        If DGInv.Columns(e.ColumnIndex).Name = "Select" Then
            calctotinv()
        End If
    End Sub

    ''' <summary>
    ''' A checkbox edit is committed as soon as it is clicked. This raises CellValueChanged, and so
    ''' recalculates the totals, immediately rather than when the cell loses focus.
    ''' </summary>
    Private Sub DGInv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGInv.CurrentCellDirtyStateChanged
        If TypeOf DGInv.CurrentCell Is DataGridViewCheckBoxCell Then
            DGInv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Only the tick column can be edited; every other invoice column is read-only.
    ''' </summary>
    Private Sub DGInv_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGInv.CellBeginEdit
        If DGInv.Columns(e.ColumnIndex).Name <> "Select" Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Ctrl+N, Ctrl+E and Ctrl+S act as the New, Edit and Save buttons, and PerformClick does
    ''' nothing while a button is disabled. Enter in a text box moves focus to the next control.
    ''' </summary>
    Private Sub frmPayment_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub
    ''' <summary>
    ''' Fetches the balance only when the label is clicked. A negative result is shown without its
    ''' sign and marked (Cr), so -250.5 becomes "250.50 (Cr) ". A positive result is marked (Dr),
    ''' and zero gets no marker.
    ''' </summary>
    Private Sub lblAcBalance_Click(sender As Object, e As EventArgs) Handles lblAcBalance.Click
        If cmbAccount.SelectedIndex < 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        lblAcBalance.Text = checks.GetAccBalance(cmbAccount.SelectedValue.ToString, Now.Date).ToString("0.00")
        If Val(lblAcBalance.Text) < 0 Then
            lblAcBalance.Text = lblAcBalance.Text.Replace("-", "") + " (Cr) "
        ElseIf Val(lblAcBalance.Text) > 0 Then
            lblAcBalance.Text = lblAcBalance.Text + " (Dr) "
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The shown balance belongs to the previous account, so it is reset until clicked again.
    ''' </summary>
    Private Sub cmbPayFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPayFrom.SelectedIndexChanged
        lblBal1.Text = "Balance ?"
    End Sub

    ''' <summary>
    ''' Shows the pay-from account's balance as of today, formatted the same way as the party
    ''' account's balance.
    ''' </summary>
    Private Sub lblBal1_Click(sender As Object, e As EventArgs) Handles lblBal1.Click
        If cmbPayFrom.SelectedIndex < 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        lblBal1.Text = checks.GetAccBalance(cmbPayFrom.SelectedValue.ToString, Now.Date).ToString("0.00")
        If Val(lblBal1.Text) < 0 Then
            lblBal1.Text = lblBal1.Text.Replace("-", "") + " (Cr) "
        ElseIf Val(lblBal1.Text) > 0 Then
            lblBal1.Text = lblBal1.Text + " (Dr) "
        End If
        Me.Cursor = Cursors.Default
    End Sub
End Class
