' Loads a saved bill and its detail lines into the billing form, moves between bills by entry
' number, switches the form into edit or new mode, and prints the bill on screen. CheckNload is
' the central loader. The navigation buttons, the voucher-number box and the Edit button all call
' it, and it sets createdBy, which btnEdit_Click checks against the active user straight after
' loading. Detail lines are kept in the form-level table dttemp, and CalcTotal and
' document_PrintPage both read from it. Printing draws only what the form and dttemp hold at that
' moment, so a bill must be loaded or entered before printdoc runs.
Imports BriteVo.Functions
Imports BriteVo.Module1
Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when no Bills row matches. Otherwise it reaches the end and returns True.
    ''' ENoStr goes through Val, so "12abc" looks up entry 12 and non-numeric text looks up 0. With
    ''' NoOwnercheck set, the form is left view-only at the end.
    ''' </summary>
    Public Function CheckNload(ENoStr As String, Optional NoOwnercheck As Boolean = False) As Boolean
        ' Every error resumes at the next statement, so a failing field assignment skips only that
        ' field and the load carries on.
        On Error GoTo L0
        Dim dtblMain As New DataTable
        Me.Cursor = Cursors.WaitCursor
        InitialiseControls()

        ' Val turns the text into a number before it is joined into the SQL, so only a number
        ' reaches the query.
        dtblMain = GetDatatableOL("SELECT * from Bills where Entry_no=" & Val(ENoStr), cnnAcc)
        If dtblMain.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Not Found", vbInformation, "Load Voucher")
            dtblMain = Nothing
            Return False
        End If
        Dim drMain As DataRow = dtblMain.Rows(0)

        ' createdBy is set before the owner check. btnEdit_Click depends on it holding the creator
        ' of the bill just loaded.
        createdBy = drMain!user_id

        ' For UserType 0 users, a bill created by someone else only produces a message. The load
        ' still continues.
        If (ActiveUserBill.UserType = 0) And (Not NoOwnercheck) Then
            If (drMain!user_id <> ActiveUserBill.userID) Then
                Me.Cursor = Cursors.Default
                MsgBox("Created by : " & drMain!user_id, vbInformation)
            End If
        End If
        ' Str gives positive numbers a leading space (5 becomes " 5"). Later Val calls on this
        ' text still read it correctly.
        txtEntryNo.Text = Str(drMain!entry_no)
        vchrnotxt.Text = drMain!VchrNo
        DtptransDate.Value = drMain!Entry_Date
        Phonetxt.Text = drMain!phone_no
        partytxt.Text = drMain!party_name
        chkcredit.Checked = drMain!is_credit
        refNo2txt.Text = StrDBNotEmpty(drMain!notes)
        Remarkstxt.Text = StrDBNotEmpty(drMain!remarks)
        ' A customer is selected only for credit bills, and the combo is cleared for cash bills,
        ' so no customer from an earlier bill stays selected.
        If chkcredit.Checked Then
            cmbCustomer.SelectedValue = drMain!Cust_AccNo
        Else
            cmbCustomer.SelectedIndex = -1
        End If
        lbltot.Text = ""
        lbluserlog.Text = "Created : " & drMain!user_id & " " & drMain!add_time

        ' A null edited_by means the bill was never edited, so the log shows only the creation.
        If Not IsDBNull(drMain!edited_by) Then
            lbluserlog.Text += " Edited : " & drMain!edited_by & " " & drMain!edit_time
        End If
        Dim drnew As DataRow
        ' Ordering by sl_no keeps the detail lines in their saved order in dttemp and on the
        ' printout.
        Dim dtblSub As DataTable = GetDatatableOL("SELECT * from Bills_Det where Entry_no=" & Val(ENoStr) & " order by sl_no", cnnAcc)

        ' dttemp is cleared first so lines from the previously shown bill do not mix with this
        ' one.
        dttemp.Rows.Clear()
        For Each dr As DataRow In dtblSub.Rows
            drnew = dttemp.NewRow()

            drnew!item_id = dr!item_id
            drnew!item_name = dr!item_name
            drnew!Qty = dr!Qty
            drnew!Charge_cash = dr!Charge_cash
            drnew!Charge_bank = dr!Charge_bank
            drnew!Cost_cash = dr!Cost_cash
            drnew!Cost_bank = dr!Cost_bank
            ' Some column names differ between Bills_Det and dttemp (Charge_bAccNo becomes
            ' Charge_bankAccNo, Transfer_Later becomes TransferLater). Keep this mapping in step
            ' with both tables.
            drnew!Charge_bankAccNo = dr!Charge_bAccNo
            drnew!Cost_bankAccNo = dr!Cost_bACCNo
            drnew!Pay_bankAccNo = dr!Pay_bAccNo
            drnew!TransferLater = dr!Transfer_Later
            drnew!Notes = dr!Notes
            drnew!Sl_no = dr!sl_no
            drnew!RecMode = dr!RecMode

            dttemp.Rows.Add(drnew)
            CheckNload = True
        Next
        dtblSub.Dispose()

        ' Runs once, after every line is in dttemp.
        CalcTotal()

        PanelCr.Visible = chkcredit.Checked
        Me.Cursor = Cursors.Default
        CheckNload = True
        ' Edit, Delete and Print are enabled only when the loaded bill has a voucher number.
        btnEdit.Enabled = Not String.IsNullOrEmpty(vchrnotxt.Text)
        btnDel.Enabled = btnEdit.Enabled
        btnPrint.Enabled = btnEdit.Enabled
        dtblMain.Dispose()
        ' Runs after the buttons are enabled above, so in view-only mode it overrides them. Print
        ' stays as set above.
        If NoOwnercheck Then
            dgList.Enabled = False
            btnDel.Enabled = False
            btnAbort.Enabled = False
            btnEdit.Enabled = False
            btnnew.Enabled = False
        End If
        ' Exits before L0, so the handler runs only when an error is raised.
        Return CheckNload
L0:
        ' Error 13 is a type mismatch, such as a null column being assigned to a control. It is
        ' skipped without a message. Any other error is shown, and then execution resumes.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Description)
        Resume Next
        Return CheckNload
    End Function

    ''' <summary>
    ''' Scrolls the grid so the row at the new scroll value becomes the first visible row.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs)
        dgList.FirstDisplayedScrollingRowIndex = e.NewValue
    End Sub
    ''' <summary>
    ''' Reloads the bill from the database before checking rights, so createdBy reflects the saved
    ''' record and not stale form data. The reload happens even when the edit is then refused.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        CheckNload(txtEntryNo.Text)
        ' Only admins or the bill's creator may edit.
        If Not (ActiveUserBill.IsAdmin OrElse createdBy = ActiveUserBill.userID) Then
            MsgBox("Cannot Edit, Created by " & createdBy, vbExclamation)
            Exit Sub
        End If
        InitialiseControls()

        ' ActionFlag is set before SetControls is called.
        ActionFlag = "EDIT"
        SetControls()

        ' UserType 0 users cannot change the bill date while editing.
        If ActiveUserBill.UserType = 0 Then DtptransDate.Enabled = False
        grpTender.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the form for a new bill, then applies the defaults: quantity 1, cash (not credit), no
    ''' customer, today's date, and the active user as creator.
    ''' </summary>
    Private Sub btnnew_Click(sender As System.Object, e As System.EventArgs) Handles btnnew.Click
        ActionFlag = "NEW"
        InitialiseControls()
        ClearScreen()
        SetControls()
        cmbItem.SelectedIndex = -1
        cmbPayBankAc.SelectedIndex = -1
        grppayfrom.Enabled = False
        grpBankRec.Visible = False
        Phonetxt.Focus()
        qtytxt.Text = "1"
        chkcredit.Checked = False
        PanelCr.Visible = chkcredit.Checked
        cmbCustomer.SelectedIndex = -1
        cmbCustomer.Enabled = False
        DtptransDate.Value = TodaysDt
        lbluserlog.Text = ""
        ' The active user becomes the creator, so the creator check in btnEdit_Click matches for
        ' bills this user enters.
        createdBy = ActiveUserBill.userID
        cmbRecBankAc.SelectedIndex = -1

        If ActiveUserBill.UserType = 0 Then DtptransDate.Enabled = False
        grpTender.Visible = False
        ' PerformClick raises radioCash's click so its handlers run, and setrecmod is called after
        ' that.
        radioCash.PerformClick()
        setrecmod()
    End Sub
    Private Sub btnmovefirst_Click(sender As Object, e As EventArgs) Handles btnmoveFirst.Click
        NavigateTo("Select min(entry_no) as Entry_no from Bills")
    End Sub

    Private Sub btnmovelast_Click(sender As Object, e As EventArgs) Handles btnmoveLast.Click
        NavigateTo("Select max(entry_no) as Entry_no from Bills")
    End Sub

    ''' <summary>
    ''' Ordering descending puts the nearest lower entry first. For example, from entry 15 with
    ''' entries 10, 12 and 20, the first row is 12.
    ''' </summary>
    Private Sub btnmoveprev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        NavigateTo("Select  entry_no from Bills where entry_no < " & Val(txtEntryNo.Text) & " order by entry_no desc")
    End Sub

    ''' <summary>
    ''' Ordering ascending puts the nearest higher entry first. From 15 in the same example, that is
    ''' 20.
    ''' </summary>
    Private Sub btnmovenext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        NavigateTo("Select  entry_no from Bills where entry_no > " & Val(txtEntryNo.Text) & " order by entry_no")
    End Sub
    ''' <summary>
    ''' GetNavigNoOL returns a Long, and 0 is treated as "no such bill". The Long is converted to
    ''' text when passed to CheckNload.
    ''' </summary>
    Private Sub NavigateTo(SQuery As String)
        Dim NoStr As Long = GetNavigNoOL(SQuery, cnnAcc)

        If NoStr <> 0 Then  'If eof then do nothing
            If CheckNload(NoStr) Then
                btnEdit.Enabled = True
                btnDel.Enabled = btnEdit.Enabled
                btnPrint.Enabled = btnEdit.Enabled
            End If
        End If
    End Sub

    Private Sub vchrnotxt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles vchrnotxt.KeyPress
        ' Enter acts like Tab: focus moves on, which raises Validating and loads the bill.
        If (e.KeyChar = ChrW(Keys.Return)) Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If
    End Sub
    ''' <summary>
    ''' The voucher text is passed to CheckNload, which looks it up against Entry_no. Nothing
    ''' happens while the box is read-only or empty.
    ''' </summary>
    Private Sub vchrnotxt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles vchrnotxt.Validating
        If vchrnotxt.ReadOnly Or Isemptyol(vchrnotxt.Text) Then Exit Sub
        CheckNload(vchrnotxt.Text)
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        printdoc(chkPreview.Checked)
    End Sub

    Private Sub btnPrint_EnabledChanged(sender As Object, e As EventArgs) Handles btnPrint.EnabledChanged
    End Sub
    ''' <summary>
    ''' Picks a printer, then either previews or prints doctoprint. The page content is produced by
    ''' document_PrintPage.
    ''' </summary>
    Private Sub printdoc(Optional isPreview As Boolean = False)

        Printer_Name = ""
        isCoNamePrint = True
        Dim prnU As New PrintDialog
        CurrRow = 0
        Dim IFCONmatch As Boolean = False
        Try

            ' Looks for an installed printer whose name equals Printer_Name. If one matches, the
            ' print dialog is skipped.
            If Not Isemptyol(Printer_Name) Then
                For intCt As Integer = 0 To Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
                    If Printer_Name = Drawing.Printing.PrinterSettings.InstalledPrinters(intCt) Then
                        prnU.PrinterSettings.PrinterName = Drawing.Printing.PrinterSettings.InstalledPrinters(intCt)
                        IFCONmatch = True
                        Exit For
                    End If
                Next
            End If

            If IFCONmatch Then
                prnU.PrinterSettings.PrinterName = Printer_Name
            Else
                If prnU.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If
            ' The chosen printer name is stored back in Printer_Name and used for both preview and
            ' direct printing.
            If prnU.PrinterSettings.PrinterName <> "" Then
                Printer_Name = prnU.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If isPreview Then
                ' Using disposes only the preview dialog. doctoprint belongs to the form and is
                ' reused for later prints.
                Using pView As New PrintPreviewDialog()
                    pView.Document = doctoprint

                    pView.Document.PrinterSettings.PrinterName = Printer_Name

                    pView.ClientSize = New Size(600, 600)

                    pView.ShowDialog()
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
    ''' Draws the whole bill on one page with fixed coordinates: company header, title, party
    ''' details, one row per dttemp line, total, and footer. HasMorePages is always False, so pageno
    ''' stays 1.
    ''' </summary>
    Private Sub document_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles doctoprint.PrintPage
        Dim fontName As String = "Arial"
        Dim fontSize As Single = 9
        Dim reportLargeFont As New Font(fontName, fontSize + 5, FontStyle.Bold)
        Dim reportBoldFont As New Font(fontName, fontSize + 3, FontStyle.Bold)
        Dim reportBoldFontMedium As New Font(fontName, fontSize + 1, FontStyle.Bold)
        Dim reportFont As New Font(fontName, fontSize, FontStyle.Regular)
        Dim reportSmallerFont As New Font(fontName, fontSize - 2, FontStyle.Regular)
        Dim lblFont As New Font(fontName, fontSize, FontStyle.Bold)
        Dim reportFontBrush As Brush = Brushes.Black
        Dim startY As Integer = 0
        Dim dicMarginLeft As New Dictionary(Of String, Integer)
        Dim dicMarginTop As New Dictionary(Of String, Integer)

        Dim dicMarginPos As New Dictionary(Of String, String)
        ' marginWithin is 750 - 60 = 690. Right-aligned items below use x = 60 + 690 - width - 60,
        ' so their right edge sits at 690.
        Dim marginRight As Single = 750
        Dim pageno As Long = 1

        Dim GreetLineSpacing As Single = 28

        Dim CoName As String = ActiveCompany.Name
        Dim CoAdd1 As String = ActiveCompany.Add1
        Dim CoAdd2 As String = ActiveCompany.Add2
        Dim CoPhone As String = ActiveCompany.Phone

        startY = GreetLineSpacing

        ' alignPos 0 is left, 1 is centre and 2 is right. It stays 0 here, so header lines take
        ' the left branch. With 1, a 200-wide name would start at 60 + 345 - 100 = 305.
        Dim leftmarginBase As Single = 60, stringxPos As Single = leftmarginBase, alignPos As Int16 = 0, chgmargin As Single = 20

        Dim marginWithin As Single = marginRight - leftmarginBase

        Dim text As String = ""
        alignPos = 0

        Dim ttlcash As Decimal, ttlAmt As Decimal

        Dim ActualSize As SizeF

        If isCoNamePrint Then
            Try
                Dim imgfile As String = (G_AppFolder & "\Logo.jpg")
                If My.Computer.FileSystem.FileExists(imgfile) Then
                    ' The logo is scaled to 160 by 80 and drawn with its right edge at
                    ' marginWithin. Any failure is swallowed so the bill still prints without the
                    ' logo.
                    Dim newImg As Image = ResizeImage(imgfile, 160, 80)

                    e.Graphics.DrawImage(newImg, New Point(marginWithin - newImg.Width, 20))
                    newImg.Dispose()
                End If
            Catch ex As Exception

            End Try

            ActualSize = e.Graphics.MeasureString(CoName, reportBoldFont, marginWithin, StringFormat.GenericTypographic)
            stringxPos = ActualSize.Width
            If alignPos = 1 Then
                stringxPos = (marginWithin / 2) - (stringxPos / 2)
            ElseIf alignPos = 2 Then
                stringxPos = marginWithin - stringxPos - 10
            Else
                stringxPos = 0
            End If

            e.Graphics.DrawString(CoName, reportBoldFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)
            startY = startY + chgmargin

            text = CoAdd1
            ActualSize = e.Graphics.MeasureString(text, reportFont, marginWithin, StringFormat.GenericTypographic)
            stringxPos = ActualSize.Width
            If alignPos = 1 Then
                stringxPos = (marginWithin / 2) - (stringxPos / 2)
            ElseIf alignPos = 2 Then
                stringxPos = marginWithin - stringxPos - 10
            Else
                stringxPos = 0
            End If

            e.Graphics.DrawString(text, reportFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)
            startY = startY + chgmargin

            text = CoAdd2
            ActualSize = e.Graphics.MeasureString(text, reportFont, marginWithin, StringFormat.GenericTypographic)
            stringxPos = ActualSize.Width
            If alignPos = 1 Then
                stringxPos = (marginWithin / 2) - (stringxPos / 2)
            ElseIf alignPos = 2 Then
                stringxPos = marginWithin - stringxPos - 10
            Else
                stringxPos = 0
            End If

            e.Graphics.DrawString(text, reportFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)
            startY = startY + chgmargin

            text = CoPhone
            ActualSize = e.Graphics.MeasureString(text, reportFont, marginWithin, StringFormat.GenericTypographic)
            stringxPos = ActualSize.Width
            If alignPos = 1 Then
                stringxPos = (marginWithin / 2) - (stringxPos / 2)
            ElseIf alignPos = 2 Then
                stringxPos = marginWithin - stringxPos - 10
            Else
                stringxPos = 0
            End If

            e.Graphics.DrawString(text, reportFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)
            startY = startY + chgmargin
        Else
            ' Without the company header, 60 units of space are left blank at the top instead.
            startY = startY + 60
        End If

        text = "SERVICE BILL " + IIf(chkcredit.Checked, "(Credit)", "")

        ActualSize = e.Graphics.MeasureString(text, reportBoldFontMedium, marginWithin, StringFormat.GenericTypographic)
        stringxPos = ActualSize.Width

        ' Centred within marginWithin, then shifted 20 units left.
        stringxPos = (marginWithin / 2) - (stringxPos / 2) - 20
        e.Graphics.DrawString(text, reportBoldFontMedium, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin

        ActualSize = e.Graphics.MeasureString("Page: " & pageno.ToString.Trim, reportSmallerFont, marginWithin - 15, StringFormat.GenericTypographic)
        stringxPos = ActualSize.Width
        stringxPos = marginWithin - stringxPos - 60
        e.Graphics.DrawString("Page: " & pageno.ToString.Trim, reportSmallerFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = "Party  : " & partytxt.Text
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = Phonetxt.Text
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = "Ref : " & refNo2txt.Text
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = "Voucher No : " & vchrnotxt.Text
        ActualSize = e.Graphics.MeasureString(text, lblFont, marginWithin, StringFormat.GenericTypographic)
        stringxPos = ActualSize.Width
        stringxPos = marginWithin - stringxPos - 60
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = "Date  : " & Format(DtptransDate.Value, "dd-MMM-yyyy")
        ActualSize = e.Graphics.MeasureString(text, lblFont, marginWithin, StringFormat.GenericTypographic)
        stringxPos = ActualSize.Width
        stringxPos = marginWithin - stringxPos - 60
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)

        'Underline the Customer Details heading
        startY = startY + chgmargin
        e.Graphics.DrawLine(Pens.Black, leftmarginBase, startY, marginWithin, startY)

        startY += 7

        ttlcash = 0
        ttlAmt = 0
        For Each dr As DataRow In dttemp.Rows
            ' The unit amount is the sum of the four charge and cost columns, and it is reassigned
            ' for each row. For example, 100 + 0 + 50 + 0 = 150; with Qty 2 the line shows 300,
            ' and 300 is added to ttlAmt.
            ttlcash = dr!charge_Cash + dr!charge_Bank + dr!cost_Cash + dr!cost_Bank
            text = dr!SL_No & ".  " & dr!item_Name
            e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

            text = dr!Qty & "             " & Format(ttlcash, Amountformat)
            ' Quantity and unit amount start at a fixed x of 510. The spaces in the string
            ' separate the two values.
            e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase + 450, startY, StringFormat.GenericTypographic)

            text = Format(ttlcash * dr!Qty, Amountformat)
            ActualSize = e.Graphics.MeasureString(text, lblFont, marginWithin, StringFormat.GenericTypographic)
            stringxPos = ActualSize.Width
            stringxPos = marginWithin - stringxPos - 60
            e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)
            ttlAmt = ttlAmt + ttlcash * dr!Qty

            startY = startY + chgmargin
            ' A line's notes get an extra row only when they are not empty. Otherwise the next
            ' item follows directly.
            If Not Isemptyol(dr!notes) Then
                text = dr!notes
                e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)
                startY = startY + chgmargin
            End If
        Next

        e.Graphics.DrawLine(Pens.Black, leftmarginBase, startY, marginWithin, startY)

        startY += 5
        text = "Total : " & Format(ttlAmt, Amountformat)
        ActualSize = e.Graphics.MeasureString(text, reportBoldFontMedium, marginWithin, StringFormat.GenericTypographic)
        stringxPos = ActualSize.Width
        stringxPos = marginWithin - stringxPos - 61
        e.Graphics.DrawString(text, reportBoldFontMedium, Brushes.Black, leftmarginBase + stringxPos, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        'end of summary lines

        e.Graphics.DrawLine(Pens.Black, leftmarginBase, startY, marginWithin, startY)

        startY = startY + 5
        ' Shows the active user and the time of printing, not the bill's creator or save time.
        e.Graphics.DrawString("Prepared by :" & ActiveUserBill.user_Name & " " & Format(Now, DateFormat & " - h:mm:tt"), New Font("Courier", 7, FontStyle.Italic), Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

        startY = startY + chgmargin
        text = "This is computer generated invoice and bears no signature."
        e.Graphics.DrawString(text, lblFont, Brushes.Black, leftmarginBase, startY, StringFormat.GenericTypographic)

        e.HasMorePages = False
    End Sub

    Private Sub doctoprint_QueryPageSettings(sender As Object, e As Drawing.Printing.QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        ' PaperSize and Margins are in hundredths of an inch, so the page is 7.5 by 10 inches with
        ' 0.4-inch margins on the left, top and bottom.
        Dim custPaperSize As New Drawing.Printing.PaperSize("Custom", 750, 1000)
        e.PageSettings.PaperSize = custPaperSize
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40 'margin at top
        e.PageSettings.Margins.Right = 15 'margin at right 
        e.PageSettings.Margins.Bottom = 40 'margin at bottom
    End Sub

    ''' <summary>
    ''' Binds the item combo to all items sorted by name and keeps the table in dtItems. ValueMember
    ''' and DisplayMember are set before DataSource, and SelectedIndex -1 leaves no item
    ''' preselected.
    ''' </summary>
    Public Sub Loaditems()
        Dim SQuery As String = "Select * from items order by item_name"
        dtItems = GetDatatableOL(SQuery, cnnAcc)
        cmbItem.ValueMember = "Item_id"
        cmbItem.DisplayMember = "item_Name"
        cmbItem.DataSource = dtItems
        cmbItem.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Adds the current item entry as a line through AppendItem.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        AppendItem()
    End Sub


End Class
