''' <summary>
''' Lets the user set the clearing status of one receipt or payment cheque and records a matching
''' clearing posting. The caller sets EntryNo and transtype before the form loads. Load reads the
''' voucher row into Dset as "Table1" and shows a summary of it. Button1 then loads any existing
''' clearing row from acc_trans as "TableAcc", edits both tables in memory, and writes them in one
''' transaction through the shared command builder. Dset, DAMast, CmdMast and cb are shared across
''' the handlers and released when the form closes.
''' </summary>
Public Class frmCheqStatus

    ''' <summary>
    ''' Voucher number to look up; transtype "REC" reads Receipts and "PAY" reads Payments.
    ''' </summary>
    Public EntryNo As Long
    Dim dtbank As DataTable
    Dim CmdMast As OleDb.OleDbCommand = cnnAcc.CreateCommand
    ''' <summary>
    ''' One builder serves both adapters; Button1 points it at each adapter in turn before asking
    ''' for its update command.
    ''' </summary>
    Dim cb As New OleDb.OleDbCommandBuilder
    Dim DAMast As New OleDb.OleDbDataAdapter(CmdMast)
    Dim DrMast As DataRow
    Dim Dset As New DataSet
    Public transtype As String = ""
    ''' <summary>
    ''' Releases the dataset, builder and master command that the handlers kept for the whole life
    ''' of the form.
    ''' </summary>
    Private Sub frmjobConfirm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dset.Tables.Clear()
        Dset.Dispose()
        cb.Dispose()
        DrMast = Nothing
        CmdMast.Dispose()

        Me.Dispose()
    End Sub

    Private Sub frmjobConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' Bank accounts for the Cleared posting; when only one exists it is preselected.
        dtbank = GetDatatable("Select Acc_no,Acc_Name from Accounts where grp_code=1", cnnAcc)
        cmbAccount.ValueMember = "Acc_No"
        cmbAccount.DisplayMember = "Acc_Name"
        cmbAccount.DataSource = dtbank
        If dtbank.Rows.Count = 1 Then
            cmbAccount.SelectedIndex = 0
        End If

        cb.DataAdapter = DAMast
        Dim strSql As String
        If transtype = "REC" Then
            strSql = "Select * from Receipts where Entry_no=" & EntryNo.ToString
        ElseIf transtype = "PAY" Then
            strSql = "Select * from Payments where Entry_no=" & EntryNo.ToString
        End If

        Dim sts() As String = {"UnCleared", "Cleared", "Bounced"}

        CmdMast.CommandText = strSql
        DAMast.SelectCommand = CmdMast
        ' "Table1" is the first table added to Dset, so Tables(0) below always refers to the
        ' voucher row.
        DAMast.Fill(Dset, "Table1")
        If Dset.Tables(0).Rows.Count = 1 Then
            ' An uncleared cheque (0) preselects Cleared (1); otherwise the stored status is
            ' shown, e.g. 2 selects Bounced.
            cmbStatus.SelectedIndex = IIf(Dset.Tables(0).Rows(0)("cheq_status") = 0, 1, Dset.Tables(0).Rows(0)("cheq_status"))
            If Dset.Tables(0).Rows(0)("cheq_status") = 0 Then
                dtpconfdate.Value = Dset.Tables(0).Rows(0)("Cheque_date")
            Else
                ' Uses the saved clearing date if there is one, otherwise falls back to the cheque
                ' date.
                If Not IsDBNull(Dset.Tables(0).Rows(0)("Clear_date")) Then
                    dtpconfdate.Value = Dset.Tables(0).Rows(0)("Clear_date")
                Else
                    dtpconfdate.Value = Dset.Tables(0).Rows(0)("Cheque_date")
                End If
            End If
            TextBox1.Text = Dset.Tables(0).Rows(0)("Acc_Name") & Environment.NewLine
            TextBox1.Text += "Amount : " & Dset.Tables(0).Rows(0)("Amount") & Environment.NewLine
            TextBox1.Text += "Type   : " & transtype & Environment.NewLine
            TextBox1.Text += "Chq No : " & Dset.Tables(0).Rows(0)("Cheque_No") & " dated : " & Format(Dset.Tables(0).Rows(0)("Cheque_date"), DateFormat) & Environment.NewLine
            ' cheq_status indexes sts directly, so stored codes are expected to be 0, 1 or 2 in
            ' this order.
            TextBox1.Text += "Status : " & sts(Dset.Tables(0).Rows(0)("cheq_status"))
        Else
            ' Any count other than exactly one row closes the form from inside Load.
            MsgBox("Cheque not found", MsgBoxStyle.Exclamation)
            Me.Close()
        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If cmbStatus.SelectedIndex < 0 Then
            MsgBox("Select a status", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are you sure to update status ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Status Update") = MsgBoxResult.Yes Then
            Dim CmdAcc As OleDb.OleDbCommand = cnnAcc.CreateCommand
            Dim Daacc As New OleDb.OleDbDataAdapter(CmdAcc)
            If Dset.Tables(0).Rows.Count = 1 Then
                If transtype = "REC" Then
                    ' trans_type goes in as the positional OleDb "?" parameter, while EntryNo is
                    ' joined into the text.
                    CmdAcc.CommandText = "select * from acc_trans where trans_type=? and Trans_No=" & EntryNo & " and isClearing=true "
                Else
                    CmdAcc.CommandText = "select * from acc_trans where trans_type=? and Trans_No=" & EntryNo & " and isClearing=true"
                End If
                CmdAcc.Parameters.AddWithValue("@trans_type", transtype)

                Daacc.SelectCommand = CmdAcc
                ' Adding "TableAcc" to the same dataset lets the single HasChanges check below
                ' cover both tables.
                Daacc.Fill(Dset, "TableAcc")

                ' The combo index is saved as the status code itself.
                Dset.Tables(0).Rows(0)("cheq_status") = cmbStatus.SelectedIndex
                Dset.Tables(0).Rows(0)("Clear_date") = dtpconfdate.Value.Date
                ' Reverting to UnCleared clears the date and deletes the first clearing posting,
                ' if there is one.
                If cmbStatus.SelectedIndex = 0 Then
                    Dset.Tables(0).Rows(0)("Clear_date") = DBNull.Value
                    If Dset.Tables("TableAcc").Rows.Count > 0 Then Dset.Tables("TableAcc").Rows(0).Delete()
                Else
                    Dim DR As Data.DataRow
                    ' Reuses the first existing posting; a new row is created only when none
                    ' exists.
                    If Dset.Tables("TableAcc").Rows.Count = 0 Then
                        DR = Dset.Tables("TableAcc").NewRow
                        DR("trans_no") = EntryNo
                        DR("Vchr_no") = Dset.Tables(0).Rows(0)("Voucher_No")
                    Else
                        DR = Dset.Tables("TableAcc").Rows(0)
                    End If
                    DR("Amount") = Dset.Tables(0).Rows(0)("Amount")
                    DR("Trans_Type") = transtype
                    DR("isClearing") = True
                    ' For example, Cleared with voucher 12 and cheque 345 gives "Clearing, CHQ
                    ' #:12, Cheq No:345"; Mid keeps at most 100 characters.
                    Dim narr = IIf(cmbStatus.SelectedIndex = 1, "Clearing,", "Bounced,") & " CHQ #:" & Dset.Tables(0).Rows(0)("Voucher_No") & ", Cheq No:" & Dset.Tables(0).Rows(0)("Cheque_No")
                    DR("Narration") = Mid(narr, 1, 100)
                    DR("trans_Date") = dtpconfdate.Value.Date
                    ' Payments always debit account 15 and credit the bank when cleared or the
                    ' party when bounced; receipts mirror this with account 14 on the credit side.
                    If transtype = "PAY" Then
                        If cmbStatus.SelectedIndex = 1 Then '[Cleared] 
                            DR("DrAcc_No") = 15
                            DR("CrAcc_No") = cmbAccount.SelectedValue.ToString
                        Else
                            DR("DrAcc_No") = 15
                            DR("CrAcc_No") = Dset.Tables(0).Rows(0)("Acc_No")
                        End If
                    Else
                        If cmbStatus.SelectedIndex = 1 Then '[Cleared] 
                            DR("CrAcc_No") = 14
                            DR("DrAcc_No") = cmbAccount.SelectedValue.ToString
                        Else
                            DR("CrAcc_No") = 14
                            DR("DrAcc_No") = Dset.Tables(0).Rows(0)("Acc_No")   '[Party account]
                        End If

                    End If
                    ' Only the new row needs adding; an existing row is already tracked as
                    ' modified.
                    If Dset.Tables("TableAcc").Rows.Count = 0 Then
                        Dset.Tables("TableAcc").Rows.Add(DR)
                    End If

                End If
            End If

            If Dset.HasChanges Then
                Dim Tran As OleDb.OleDbTransaction
                Tran = cnnAcc.BeginTransaction
                Try
                    ' Both select commands carry the transaction so the builder-derived commands
                    ' run inside it.
                    CmdMast.Transaction = Tran
                    CmdAcc.Transaction = Tran
                    cb.DataAdapter = DAMast
                    DAMast.UpdateCommand = cb.GetUpdateCommand
                    ' Writes the voucher row first; the acc_trans update below may insert, update
                    ' or delete through the builder's generated commands.
                    DAMast.Update(Dset, "Table1")

                    cb.DataAdapter = Daacc
                    Daacc.UpdateCommand = cb.GetUpdateCommand
                    Daacc.Update(Dset, "TableAcc")
                    Tran.Commit()
                    MsgBox("Status updated", MsgBoxStyle.Information)
                    ' Only Cleared closes the form with OK; other statuses leave it open.
                    If cmbStatus.SelectedIndex = 1 Then
                        DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Catch ex As Exception
                    ' Any failure in either update undoes both, so the voucher and its posting
                    ' stay consistent.
                    Tran.Rollback()
                    MsgBox("Update Failed" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                End Try

            End If

        End If


    End Sub
End Class
