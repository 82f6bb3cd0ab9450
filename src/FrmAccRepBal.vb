' Builds a balance list for accounts whose Grp_code is 15 and offers printing, WhatsApp payment
' reminders, receipts, to-do reminders and ledger drill-down from it. btnShow_Click loads the
' balances from Functions.GetTB, keeps only group 15 rows, adds each account's phone as Mobile,
' totals Debit and Credit, can collapse groups 16, 15 and 29 into one net row each, and binds a
' sorted view to the grid. The working table dttmp and its view dataSortView are shared by the
' show, print, search and grid handlers, so btnShow_Click must run before printing or searching
' gives results. Button1, the print button, is enabled at the end of btnShow_Click.
Imports Microsoft.Reporting.WinForms

Public Class FrmAccRepBal
    ''' <summary>
    ''' dtgrp feeds the group combo; dataSortView is the sorted view that is bound to the grid,
    ''' handed to the report and filtered by the search box.
    ''' </summary>
    Dim dsp As New DataSet, dtgrp As DataTable, dataSortView As DataView
    ''' <summary>
    ''' Working table rebuilt on every Show/Refresh; cell handlers look accounts up in it by Acc_No.
    ''' </summary>
    Dim dttmp As New DataTable
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' DtpFrom is enabled only while ChkOmitOB is checked, so the From/To order matters and is
        ' checked only in that mode.
        If (ChkOmitOB.Checked = True) Then
            If DtpFrom.Value > Dtpto.Value Then
                MsgBox("Please Select a valid Period", vbExclamation, "Invalid Entry") : Exit Sub
            End If
        End If
        btnShow.Text = "Refresh"
        Me.Cursor = Cursors.WaitCursor
        dttmp = Functions.GetTB(DtpFrom.Value, Dtpto.Value, ChkOmitOB.Checked, False)
        searchtxt.Text = ""
        Dim dr As DataRow
        Dim sumcr, sumdr As Decimal
        sumcr = 0 : sumdr = 0
        ' Walks backwards so that rows dropped immediately on Delete do not shift the rows still
        ' to be visited. Example: Grp_code values 15, 3, 15 leave two rows once AcceptChanges
        ' commits the deletes.
        For i As Integer = dttmp.Rows.Count - 1 To 0 Step -1
            If dttmp.Rows(i).Item("Grp_code") <> 15 Then
                dttmp.Rows(i).Delete()
            End If
        Next
        dttmp.AcceptChanges()
        ' Mobile is not part of the GetTB result; it is filled below from the accounts table and
        ' is used by the search filter and the Reminder button.
        dttmp.Columns.Add("Mobile", System.Type.GetType("System.String"))
        Dim dtacc As DataTable = Functions.GetDatatable("select acc_No, phone,phone2 from accounts", cnnAcc)
        Dim drs As DataRow()
        For i As Integer = dttmp.Rows.Count - 1 To 0 Step -1
            ' Null amounts count as 0, so the totals label covers only the group 15 rows that are
            ' left.
            sumdr += IIf(IsDBNull(dttmp.Rows(i).Item("Debit")), 0, dttmp.Rows(i).Item("Debit"))
            sumcr += IIf(IsDBNull(dttmp.Rows(i).Item("Credit")), 0, dttmp.Rows(i).Item("Credit"))
            ' Only the first matching account's phone column is copied; phone2 is not used here.
            drs = dtacc.Select("Acc_no=" & dttmp.Rows(i).Item("Acc_No"))
            If drs.Length > 0 Then
                dttmp.Rows(i).Item("Mobile") = drs(0).Item("Phone")
            End If
        Next
        dtacc.Dispose()
        Me.lbltotal.Text = "Dr : " + Format(sumdr, Functions.Amountformat) + "  Cr : " + Format(sumcr, Functions.Amountformat)

        ' Commits the Mobile edits so that every row is Unchanged before the summary step deletes
        ' rows.
        dttmp.AcceptChanges()

        ' Summary mode replaces all rows of groups 16, 15 and 29 with one net row per group.
        ' Example: Debit 500 and Credit 200 give a net of 300, shown as Debit 300 with a null
        ' Credit. A net of -300 is shown as Credit 300. A net of 0 adds no row, so that group
        ' drops out.
        If (ChkSummary.Checked = True) Then
            Dim drp, drr, drl As DataRow()
            Dim NetProfit, NetReserve, NetLoss As Double
            NetProfit = 0 : NetLoss = 0 : NetReserve = 0
            Dim strPGrp, strRGrp, strLGrp As String
            drp = dttmp.Select("grp_Code=16") 'Net Profit
            For J As Integer = 0 To drp.Length - 1
                ' Nulls are written back into dttmp as 0 so that the subtraction below never meets
                ' DBNull.
                If IsDBNull(drp(J)("Debit")) Then drp(J)("Debit") = 0
                If IsDBNull(drp(J)("Credit")) Then drp(J)("Credit") = 0

                NetProfit += drp(J)("Debit") - drp(J)("Credit")
                ' The group name comes from the last row visited and labels the net row added
                ' later.
                strPGrp = drp(J)("Grp_name")
            Next

            drr = dttmp.Select("grp_Code=15") 'Net reserve
            For J As Integer = 0 To drr.Length - 1
                If IsDBNull(drr(J)("Debit")) Then drr(J)("Debit") = 0
                If IsDBNull(drr(J)("Credit")) Then drr(J)("Credit") = 0

                NetReserve += drr(J)("Debit") - drr(J)("Credit")
                strRGrp = drr(J)("Grp_name")
            Next

            drl = dttmp.Select("grp_Code=29") 'Net loss
            For J As Integer = 0 To drl.Length - 1
                If IsDBNull(drl(J)("Debit")) Then drl(J)("Debit") = 0
                If IsDBNull(drl(J)("Credit")) Then drl(J)("Credit") = 0

                NetLoss += drl(J)("Debit") - drl(J)("Credit")
                strLGrp = drl(J)("Grp_name")
            Next

            drp = Nothing : drr = Nothing : drl = Nothing
            ' The rows are all Unchanged here, so Delete only marks them Deleted and the For Each
            ' is not disturbed. AcceptChanges then removes them.
            For Each dr In dttmp.Rows
                If dr("grp_code") = 16 Then ' Remove net Profit
                    dr.Delete()
                ElseIf dr("grp_code") = 15 Then ' Remove Net Reserve
                    dr.Delete()
                ElseIf dr("grp_code") = 29 Then ' Remove Net Loss
                    dr.Delete()
                End If
            Next
            dttmp.AcceptChanges()
            ' Net rows carry no Acc_No, so OpenLedger and the WhatsApp handler exit early for
            ' them.
            If NetProfit <> 0 Then
                dr = dttmp.NewRow
                dr("Grp_code") = 16
                dr("Grp_Name") = strPGrp
                dr("Acc_Name") = strPGrp
                dr("Debit") = IIf(NetProfit > 0, NetProfit, DBNull.Value)
                dr("Credit") = IIf(NetProfit < 0, Math.Abs(NetProfit), DBNull.Value)
                dttmp.Rows.Add(dr)
                dttmp.AcceptChanges()
            End If
            If NetReserve <> 0 Then
                dr = dttmp.NewRow
                dr("Grp_code") = 15
                dr("Grp_Name") = strRGrp
                dr("Acc_Name") = strRGrp
                dr("Debit") = IIf(NetReserve > 0, NetReserve, DBNull.Value)
                dr("Credit") = IIf(NetReserve < 0, Math.Abs(NetReserve), DBNull.Value)
                dttmp.Rows.Add(dr)
                dttmp.AcceptChanges()
            End If
            If NetLoss <> 0 Then
                dr = dttmp.NewRow
                dr("Grp_code") = 29
                dr("Grp_Name") = strLGrp
                dr("Acc_Name") = strLGrp
                dr("Debit") = IIf(NetLoss > 0, NetLoss, DBNull.Value)
                dr("Credit") = IIf(NetLoss < 0, Math.Abs(NetLoss), DBNull.Value)
                dttmp.Rows.Add(dr)
                dttmp.AcceptChanges()
            End If
        End If
        ' A fresh view replaces the old one, so no earlier search filter carries over. The search
        ' box was already cleared above.
        dataSortView = New DataView(dttmp)
        dataSortView.Sort = "Grp_Name,acc_name ASC"
        ' Clearing the columns before rebinding keeps the image and button columns inserted below
        ' from piling up on each Refresh.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dataSortView
        DataGridView1.Columns("Acc_No").Width = 50
        DataGridView1.Columns("Acc_Name").Width = 300
        DataGridView1.Columns("Debit").Width = 100
        DataGridView1.Columns("Debit").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Credit").Width = 100
        DataGridView1.Columns("Credit").DefaultCellStyle.Format = Functions.Amountformat
        DataGridView1.Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Grp_Name").Width = 150
        DataGridView1.Columns("Grp_Code").Width = 50
        DataGridView1.Columns("Grp_Code").DisplayIndex = 6
        DataGridView1.Columns("Mobile").Width = 100
        DataGridView1.Columns("Mobile").DisplayIndex = 4
        ' These names must exist in the GetTB result; a missing column throws here.
        DataGridView1.Columns("RGrp_Name").Visible = False
        DataGridView1.Columns("RGrp_Code").Visible = False
        DataGridView1.Columns("Grp_Code").Visible = False
        DataGridView1.Columns("Sub_Code").Visible = False
        DataGridView1.Columns("Subs_Type").Visible = False
        DataGridView1.Columns("Grp_Name").Visible = False


        Dim dgImage As DataGridViewImageColumn
        dgImage = New DataGridViewImageColumn
        dgImage.HeaderText = "WhatsApp"
        dgImage.Name = "btnWA"
        dgImage.Image = My.Resources.wa1
        ' The inserts are done by position, so each one shifts the columns after it. CellClick
        ' identifies them by Name, not by index.
        DataGridView1.Columns.Insert(4, dgImage)

        Dim BtnColumn As DataGridViewButtonColumn
        BtnColumn = New DataGridViewButtonColumn
        BtnColumn.HeaderText = "Receipt"
        BtnColumn.Name = "btnRec"
        BtnColumn.Text = "Receipt"
        BtnColumn.UseColumnTextForButtonValue = True
        DataGridView1.Columns.Insert(6, BtnColumn)

        Dim BtnRemender As DataGridViewButtonColumn
        BtnRemender = New DataGridViewButtonColumn
        BtnRemender.HeaderText = "Reminder"
        BtnRemender.Name = "btnReminder"
        BtnRemender.Text = "Reminder"
        BtnRemender.UseColumnTextForButtonValue = True
        DataGridView1.Columns.Insert(7, BtnRemender)
        ' Printing uses dataSortView, which exists only after a Show.
        Button1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmAccRepTB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub FrmAccRepTB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then Me.Close()

    End Sub


    Private Sub FrmAccRepTB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Functions.ThemeSet(Me, G_BackColor, G_FontColor)
        DtpFrom.Value = Date.Today : Dtpto.Value = Date.Today
        DtpFrom.Format = DateTimePickerFormat.Custom : Dtpto.Format = DateTimePickerFormat.Custom
        DtpFrom.CustomFormat = Functions.DateFormat
        Dtpto.CustomFormat = Functions.DateFormat
        ' A -1 "<All>" entry is added; the report heading treats any value that is not positive as
        ' no group.
        dtgrp = Functions.GetDatatable("Select Grp_code,Grp_name from Acc_Group where active=true", cnnAcc)
        Dim newrow As DataRow = dtgrp.NewRow
        newrow("grp_code") = -1
        newrow("grp_name") = "<All>"
        dtgrp.Rows.Add(newrow)
        dtgrp.DefaultView.Sort = "Grp_Name"
        cmbSubType.DisplayMember = "Grp_name" : cmbSubType.ValueMember = "grp_code" : cmbSubType.DataSource = dtgrp
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The embedded resource name is built from the assembly name, so the .rdlc must be
        ' embedded under that namespace.
        Dim ReportName As String = Functions.AssemblyName & ".AccRepTB.rdlc"
        Dim LoclReport As New ReportDataSource
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Heading As String
            Dim ReportParameter As New List(Of ReportParameter)()
            ' With opening balances omitted the heading shows the From-To period. Otherwise it
            ' reads "As on" the To date only.
            If ChkOmitOB.Checked = True Then
                Heading = "Customer Net Transaction Report " & IIf(Val(cmbSubType.SelectedValue) > 0, " Group : " & cmbSubType.Text, "") & vbNewLine &
                    "From " & Format(DtpFrom.Value, "dd-MMM-yyyy") & " To " & Format(Dtpto.Value, "dd-MMM-yyyy") & IIf(ChkOmitOB.Checked, " (Net Transaction Only)", "")
            Else
                Heading = "Customer Balamce Rport " & IIf(Val(cmbSubType.SelectedValue) > 0, " Group : " & cmbSubType.Text, "") & vbNewLine &
                    "As on " & Format(Dtpto.Value, "dd-MMM-yyyy")
            End If
            ' SetParameters fails unless the report defines Heading, CompanyName and AmtFormat;
            ' the Catch below shows that error.
            ReportParameter.Add(New ReportParameter("Heading", Heading))
            ReportParameter.Add(New ReportParameter("CompanyName", ActiveCompany.Name))
            ReportParameter.Add(New ReportParameter("AmtFormat", Amountformat))
            ' The viewer form is chosen by the parent MDI form's name. Both paths bind the data
            ' under "DataSet1_TB", which must match the report's dataset name.
            If Me.ParentForm.Name = frmBillMDI.Name Then
                Dim frmRep As New frmReportvieweBill
                frmRep.ReportViewer1.LocalReport.ReportEmbeddedResource = ReportName
                LoclReport.Name = "DataSet1_TB" : LoclReport.Value = dataSortView
                frmRep.ReportViewer1.LocalReport.DataSources.Add(LoclReport)
                frmRep.ReportViewer1.LocalReport.SetParameters(ReportParameter)
                frmRep.Show()
                frmRep.ReportViewer1.RefreshReport()
            Else
                Dim frmRep As New frmReportviewer
                frmRep.ReportViewer1.LocalReport.ReportEmbeddedResource = ReportName
                LoclReport.Name = "DataSet1_TB" : LoclReport.Value = dataSortView
                frmRep.ReportViewer1.LocalReport.DataSources.Add(LoclReport)
                frmRep.ReportViewer1.LocalReport.SetParameters(ReportParameter)
                frmRep.Show()
                frmRep.ReportViewer1.RefreshReport()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub DtpFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles DtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops Enter from reaching the picker; the key instead opens the
            ' ledger for the grid's current row.
            e.SuppressKeyPress = True
            If DataGridView1.CurrentCell Is Nothing Then Exit Sub
            OpenLedger(Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub

    Private Sub DtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles DtpFrom.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub Dtpto_ValueChanged(sender As Object, e As EventArgs) Handles Dtpto.ValueChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub ChkOmitOB_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOmitOB.CheckedChanged
        ' Unchecked means a balance as on the To date, so the From date is not used and is locked.
        DtpFrom.Enabled = ChkOmitOB.Checked
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Clicks on header cells (index -1) are ignored.
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If DataGridView1.Columns(e.ColumnIndex).Name = "btnWA" Then
                ' The UPI ID is required because it is written into the reminder message.
                If Functions.Isempty(Functions.ActiveCompany.UpiID) Then
                    MsgBox("Please update upi ID in Service point info", vbExclamation) : Exit Sub
                End If
                Dim AccNo As String = Me.DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value.ToString
                ' Net summary rows have an empty Acc_No and stop here. The numeric check keeps the
                ' value usable in the Select and SQL strings below.
                If Functions.Isempty(AccNo) Then Exit Sub
                If Not IsNumeric(AccNo) Then Exit Sub
                Dim drs As DataRow() = dttmp.Select("Acc_No =" & AccNo)
                Dim dtacc As DataTable = Functions.GetDatatable(" select * from accounts where Acc_No =" & AccNo, cnnAcc)
                Dim phone As String = ""
                ' The message is sent only when the account exists in both the database and dttmp.
                ' phone2 is used when phone is empty.
                If dtacc.Rows.Count > 0 And drs.Length > 0 Then
                    phone = dtacc.Rows(0).Item("phone").ToString
                    If Functions.Isempty(phone) Then phone = dtacc.Rows(0).Item("phone2").ToString
                    If Functions.Isempty(phone) Then MsgBox("Phone number not updated...!", vbExclamation) : Exit Sub
                    ' The Malayalam reminder quotes the row's Debit as the amount due, then adds
                    ' the UPI ID, company details and the current user name.
                    Dim message = "പ്രിയപ്പെട്ട ഉപഭോക്താവേ, " & Environment.NewLine & "വിവിധ സേവനങ്ങൾക്കുള്ള ബാലൻസ് തുകയായ  ₹" & drs(0).Item("Debit")
                    message += " ഉടനടി  അടക്കണമെന്ന് വിനീതമായി അഭ്യർത്ഥിക്കുന്നു."
                    message += vbNewLine & Functions.ActiveCompany.UpiID
                    message += vbNewLine & "കൂടുതൽ വിവരങ്ങൾക്ക്  ബന്ധപ്പെടുക:-"
                    message += vbNewLine & Functions.ActiveCompany.Name & vbNewLine & Functions.ActiveCompany.Add2 & vbNewLine & Functions.ActiveCompany.Phone _
                        & vbNewLine & ActiveUser.user_Name
                    ' The URL-encoded copy goes into the link's text parameter, while the raw text
                    ' is placed on the clipboard as well.
                    Dim msg = System.Web.HttpUtility.UrlEncode(message)

                    Clipboard.SetData(DataFormats.Text, message)
                    ' The chat is opened first and, after a short Sleep, opened again with the
                    ' text. The stored number is prefixed with 91 in both links.
                    Process.Start("xdg-open", """whatsapp://send?phone=91" + phone + """")
                    Sleep(200)
                    Process.Start("xdg-open", """whatsapp://send?phone=91" + phone + "&text=" & msg & """")
                End If
            ElseIf DataGridView1.Columns(e.ColumnIndex).Name = "btnRec" Then
                ' CInt below throws on an empty Acc_No, for example on a net row; the outer Catch
                ' shows the message.
                Dim AccNo As String = Me.DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value.ToString
                Dim rdon As New frmReceipt
                rdon.Hide()
                If Me.ParentForm.Name = frmBillMDI.Name Then
                    rdon.MdiParent = frmBillMDI
                Else
                    rdon.MdiParent = frmHome
                End If
                rdon.isFromBill = True
                rdon.Show()
                rdon.BringToFront()
                ' btnnew is clicked before the account is set so that the account lands on a new
                ' receipt.
                rdon.btnnew.PerformClick()
                rdon.cmbAccount.SelectedValue = CInt(AccNo)

            ElseIf DataGridView1.Columns(e.ColumnIndex).Name = "btnReminder" Then
                ' Uses the default instance of frmToDos rather than a new form, so repeated clicks
                ' reuse one window.
                Dim frmRem = frmToDos
                frmRem.Show()
                frmRem.btnnew.PerformClick()
                frmRem.partytxt.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("Acc_Name").Value.ToString
                frmRem.cmbItem.Text = "Collection"
                frmRem.Phonetxt.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("Mobile").Value.ToString
                frmRem.cmbDocType.SelectedIndex = 2
                frmRem.Messagetxt.Text = ""
                frmRem.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicks on the header row are ignored.
        If e.RowIndex < 0 Then Exit Sub
        OpenLedger(Me.DataGridView1.Rows(e.RowIndex).Cells("Acc_No").Value)
    End Sub
    Private Sub OpenLedger(AccNo As Object)
        ' Net summary rows (null Acc_No) and account 0 have no ledger to open.
        If IsDBNull(AccNo) Then Exit Sub
        If AccNo = 0 Then Exit Sub
        Try
            Dim rep As New frmRepLedger
            rep.Show()
            ' The ledger runs from 1 January of the To date's year through the To date. Example:
            ' To = 15 Mar gives 1 Jan to 15 Mar of that year. Day and month are both 1, so the
            ' date string reads the same in any culture.
            rep.DtpFrom.Value = CDate("01/01/" & Year(Dtpto.Value))
            rep.Dtpto.Value = Dtpto.Value
            rep.cmbAccount.SelectedValue = AccNo.ToString
            ' The range and account are set before the click, so the ledger loads with these
            ' values.
            rep.btnShow.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the grid opens the ledger instead of moving to the next row.
            e.SuppressKeyPress = True
            If DataGridView1.CurrentCell Is Nothing Then Exit Sub
            OpenLedger(Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Acc_No").Value)
        End If
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Totals show only when more than one cell is selected; otherwise the status bar stays
        ' blank.
        StatusStrip1.Items(0).Text = ""
        StatusStrip1.Items(1).Text = ""
        StatusStrip1.Items(2).Text = ""
        Dim sumTotal As Double = 0
        If Me.DataGridView1.SelectedCells.Count > 1 Then
            For i As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                Try
                    ' Val reads a leading number or gives 0, so text cells add nothing but still
                    ' count. Example: 100, 250 and a name give Total 350, Average 116.67, Count 3.
                    sumTotal += Val(Me.DataGridView1.SelectedCells(i).Value)
                Catch ex As Exception
                End Try
            Next
            StatusStrip1.Items(0).Text = "Total : " & Format(Math.Round(sumTotal, 2), Functions.Amountformat)
            StatusStrip1.Items(1).Text = " Average : " & Format(Math.Round(sumTotal / DataGridView1.SelectedCells.Count, 2), Functions.Amountformat)
            StatusStrip1.Items(2).Text = " Count : " & DataGridView1.SelectedCells.Count
        End If
    End Sub

    Private Sub cmbSubType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSubType.SelectedIndexChanged
        If dsp.Tables.Count > 0 Then
            dsp.Tables(0).Rows.Clear()
        End If
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        ' Nothing is filtered before the first Show, or when the table is empty.
        If DataGridView1.DataSource Is Nothing Or dttmp.Rows.Count = 0 Then Exit Sub
        If Functions.Isempty(searchtxt.Text) Then
            dataSortView.RowFilter = ""
            Exit Sub
        End If
        ' The text is escaped before it goes into the RowFilter expression. Mobile must start with
        ' the text, while the account name may contain it anywhere. Example: "98" matches mobiles
        ' beginning with 98 or names containing 98.
        Dim searchText As String = EscapeFilterText(searchtxt.Text)
        dataSortView.RowFilter = "Mobile like '" & searchText & "%'" _
            & "  or acc_name like '%" & searchText & "%'"
    End Sub
End Class
