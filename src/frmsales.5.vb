' Prints a sales invoice from the form's data and keeps each grid line's amount and tax current as
' it is edited. document_PrintPage draws one page per call from dttemp: an optional company header
' with logo, the invoice title, customer, number and date, then a ruled item table, and on the
' final page the totals box, the net amount in words and the footer lines. The shared fields
' CurrRow and PageNo carry the resume row and page number between calls, and the handler sets
' HasMorePages to drive the next call. doctoprint_QueryPageSettings picks the paper size from
' Papersizeindex before each page, and btnPrint_Click starts printing through printdoc.
' dgEntry_CellEndEdit zeroes bad quantities or rates, recomputes Amount and tax_amt, then calls
' CalcTotal.
Imports System.Drawing.Printing
Partial Public Class frmsales
    Inherits System.Windows.Forms.Form

#Region "doc printing"
    ''' <summary>
    ''' This runs once per printed page. CurrRow and PageNo carry the position in dttemp and the page
    ''' number between calls, and every call redraws the header and column titles.
    ''' </summary>
    Private Sub document_PrintPage(ByVal sender As Object, _
                                   ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doctoprint.PrintPage
        ' Every font comes from this 9-point base: titles at 14, 12 and 10 bold, body text at 9,
        ' and the footer at 7.
        Dim fontName As String = "Arial"
        Dim fontsize As Single = 9
        Dim XFontTitle1 As New System.Drawing.Font(fontName, fontsize + 5, System.Drawing.FontStyle.Bold)
        Dim XFontTitle2 As New System.Drawing.Font(fontName, fontsize + 3, System.Drawing.FontStyle.Bold)
        Dim XFontTitle3 As New System.Drawing.Font(fontName, fontsize + 1, System.Drawing.FontStyle.Bold)
        Dim XFontText As New System.Drawing.Font(fontName, fontsize, System.Drawing.FontStyle.Regular)
        Dim XfontFooter As New System.Drawing.Font(fontName, fontsize - 2, System.Drawing.FontStyle.Regular)
        Dim XFontBoldText As New System.Drawing.Font(fontName, fontsize, System.Drawing.FontStyle.Bold)
        Dim XBrush As System.Drawing.Brush = System.Drawing.Brushes.Black
        Dim yPoint As Integer = 0
        Dim addonheaders As New Dictionary(Of String, Integer)
        Dim addonfields As New Dictionary(Of String, Integer)
        Dim addonfieldvalues As New Dictionary(Of String, String)
        Dim row As DataRow
        ' PageNo is copied before the row loop can increment it, so the "Page:" label shows this
        ' page's number rather than the next one.
        Dim addonpageno As Long = PageNo
        ' 827 - 40 - 15 = 772, the paper width less the left and right margins set in
        ' doctoprint_QueryPageSettings; every right-aligned x below is measured from this width.
        Dim printablewidth As Single = 827 - 40 - 15
        Dim RowCounter As Integer
        ' rowHeight is used only in the page-end test, while each printed row advances by
        ' RowMaxheight (23), so a row needs 28 units of free space to be placed.
        Dim rowHeight As Single = 28
        yPoint = rowHeight 'for ne pg
        Dim startx As Single = 60
        Dim currentx = startx
        Dim HeaderAlignment As Short = 0
        Dim RowAlignment As Short = 0
        Dim ColAlignment As Short = 0
        Dim RowMaxheight As Single = 23   'to find the max height and assign to current line
        HeaderAlignment = 0
        Dim dispText As String = ""
        Dim prodalign As Integer
        Dim colPos As Integer
        Dim alignmentwidth As Integer

        ' When the company header is off, the same block of space is skipped by a flat 60-unit
        ' advance instead.
        If isCoNamePrint Then
            Try
                ' Any exception while loading or drawing the logo is swallowed, so a missing or
                ' unreadable logo never stops the invoice from printing.
                Dim logo As String = G_AppFolder & "\Logo.jpg"
                If My.Computer.FileSystem.FileExists(logo) = True Then
                    Dim Img As Image = ResizeImage(logo, 160, 80)
                    ' The logo is requested at 160 by 80 and placed so its right edge sits at
                    ' printablewidth, 20 units from the top.
                    e.Graphics.DrawImage(Img, New Point(printablewidth - Img.Width, 20))
                    Img.Dispose()
                End If
            Catch ex As Exception
            End Try
            ' HeaderAlignment is 0 on every path, so each measured width is replaced by 0 and the
            ' header lines print flush at startx; 1 would centre them (a 200-wide name at 772 / 2
            ' - 100 = 286) and 2 would end them 10 units short of the right edge.
            currentx = e.Graphics.MeasureString(ActiveCompany.Name, XFontTitle2, printablewidth, StringFormat.GenericTypographic).Width
            If HeaderAlignment = 1 Then currentx = (printablewidth / 2) - currentx / 2
            If HeaderAlignment = 2 Then currentx = printablewidth - currentx - 10
            If (HeaderAlignment = 0) Then currentx = 0
            e.Graphics.DrawString(ActiveCompany.Name, XFontTitle2, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            ' Each header line advances 18 (23 - 5), and the phone line is followed by a wider
            ' 30-unit gap.
            yPoint += RowMaxheight - 5
            dispText = ActiveCompany.Add1
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            If HeaderAlignment = 1 Then currentx = (printablewidth / 2) - currentx / 2
            If HeaderAlignment = 2 Then currentx = printablewidth - currentx - 10
            If (HeaderAlignment = 0) Then currentx = 0
            e.Graphics.DrawString(dispText, XFontText, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            yPoint += RowMaxheight - 5
            dispText = ActiveCompany.Add2
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            If HeaderAlignment = 1 Then currentx = (printablewidth / 2) - currentx / 2
            If HeaderAlignment = 2 Then currentx = printablewidth - currentx - 10
            If (HeaderAlignment = 0) Then currentx = 0
            e.Graphics.DrawString(dispText, XFontText, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            yPoint += RowMaxheight - 5
            dispText = ActiveCompany.Phone
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            If HeaderAlignment = 1 Then currentx = (printablewidth / 2) - currentx / 2
            If HeaderAlignment = 2 Then currentx = printablewidth - currentx - 10
            If (HeaderAlignment = 0) Then currentx = 0
            e.Graphics.DrawString(dispText, XFontText, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            yPoint += 30
        Else
            yPoint += 60
        End If
        'new append
        dispText = "SALES INVOICE"
        currentx = e.Graphics.MeasureString(dispText, XFontTitle3, printablewidth, StringFormat.GenericTypographic).Width
        ' The title is centred in the printable width and then nudged 20 units left.
        currentx = (printablewidth / 2) - currentx / 2 - 20
        e.Graphics.DrawString(dispText, XFontTitle3, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        yPoint += RowMaxheight
        dispText = "To : " & cmbAccount.Text
        e.Graphics.DrawString(dispText, XFontBoldText, System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        ' The address line is drawn only when an account is selected and AccCheck succeeds for
        ' that id; it sits 13 units below the "To" line, and nothing is added when the address is
        ' empty.
        If cmbAccount.SelectedIndex >= 0 Then
            If AccCheck(Val(cmbAccount.SelectedValue.ToString), "E", True) Then
                dispText = AccValues.Address
                If Not Isempty(dispText) Then
                    yPoint += 13
                    e.Graphics.DrawString(dispText, XFontBoldText, System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
                End If
            End If
        End If
        yPoint += RowMaxheight
        dispText = "Invoice No : " & vchrnotxt.Text
        e.Graphics.DrawString(dispText, XFontBoldText, System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        dispText = "Date : " & Format(DtptransDate.Value, DateFormat)
        currentx = e.Graphics.MeasureString(dispText, XFontBoldText, printablewidth, StringFormat.GenericTypographic).Width
        ' The date is right-aligned so that it ends 65 units short of printablewidth, on the same
        ' line as the invoice number.
        currentx = printablewidth - currentx - 65
        e.Graphics.DrawString(dispText, XFontBoldText, System.Drawing.Brushes.Black, startx + currentx, yPoint, System.Drawing.StringFormat.GenericTypographic)

        yPoint += RowMaxheight
        currentx = e.Graphics.MeasureString("Page: " & addonpageno.ToString.Trim, XfontFooter, printablewidth - 15, StringFormat.GenericTypographic).Width
        currentx = printablewidth - currentx - 60
        ' The page label is drawn 40 units above the current y, which places it above the table's
        ' top rule in the small footer font.
        e.Graphics.DrawString("Page: " & addonpageno.ToString.Trim, XfontFooter, System.Drawing.Brushes.Black, startx + currentx, yPoint - 40, System.Drawing.StringFormat.GenericTypographic)
        ' alignmentwidth shifts the right-hand columns, so the Quantity, Rate and Amount titles
        ' start at startx + 507, startx + 597 and startx + 657.
        alignmentwidth = 95
        colPos = 0
        ' prodalign records the table's top rule, and the vertical column dividers are later drawn
        ' from it down to colPos.
        prodalign = yPoint
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, yPoint, printablewidth, yPoint)
        yPoint += 7
        e.Graphics.DrawString("SL#", XFontBoldText, System.Drawing.Brushes.Black, startx + 5, yPoint, System.Drawing.StringFormat.GenericTypographic)
        e.Graphics.DrawString("Description", XFontBoldText, System.Drawing.Brushes.Black, startx + 40, yPoint, System.Drawing.StringFormat.GenericTypographic)
        e.Graphics.DrawString("Quantity", XFontBoldText, System.Drawing.Brushes.Black, startx + printablewidth + alignmentwidth - 360, yPoint, System.Drawing.StringFormat.GenericTypographic)
        e.Graphics.DrawString("Rate", XFontBoldText, System.Drawing.Brushes.Black, startx + printablewidth + alignmentwidth - 270, yPoint, System.Drawing.StringFormat.GenericTypographic)
        e.Graphics.DrawString("Amount", XFontBoldText, System.Drawing.Brushes.Black, startx + printablewidth + alignmentwidth - 210, yPoint, System.Drawing.StringFormat.GenericTypographic)
        yPoint += RowMaxheight
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, yPoint, printablewidth, yPoint)
        ' rowscount is the last row index, so an empty dttemp skips the loop and prints an empty
        ' table followed by the totals.
        Dim rowscount As Integer = dttemp.Rows.Count - 1
        yPoint += 8
        'new row loop
        For RowCounter = CurrRow To rowscount
            ' A page ends when the next row would come within 60 units of the page bottom; on the
            ' 553-high paper, this happens once yPoint exceeds 465.
            If yPoint + rowHeight > e.PageBounds.Height - 60 Then   'detect page end
                e.Graphics.DrawString("Continued...", XFontText, System.Drawing.Brushes.Black, startx + printablewidth - 100, yPoint, System.Drawing.StringFormat.GenericTypographic)
                ' Saving RowCounter makes the next PrintPage call resume at this unprinted row,
                ' with the full header redrawn above it.
                CurrRow = RowCounter   'row counter to save current row
                colPos = yPoint     'save current y for drawing vertical lines
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, yPoint, printablewidth, yPoint)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, prodalign, startx, colPos)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + 30, prodalign, startx + 30, colPos)
                ' These dividers, at offsets -390, -300 and -250, close the table on a continued
                ' page; the final page uses -235 for the last one and adds a right edge at -60.
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 390, prodalign, startx + printablewidth + alignmentwidth - 390, colPos)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 300, prodalign, startx + printablewidth + alignmentwidth - 300, colPos)
                e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 250, prodalign, startx + printablewidth + alignmentwidth - 250, colPos)
                ' Returning here skips the totals, so they only ever appear on the last page.
                e.HasMorePages = True
                PageNo += 1
                Return
            End If

            RowAlignment += 1
            row = dttemp.Rows(RowCounter)
            'Append each line.
            'srno
            e.Graphics.DrawString(row("Sl_No").ToString, XFontText, System.Drawing.Brushes.Black, startx + 5, yPoint, System.Drawing.StringFormat.GenericTypographic)
            e.Graphics.DrawString(row("prod_name"), XFontText, System.Drawing.Brushes.Black, startx + 40, yPoint, System.Drawing.StringFormat.GenericTypographic)
            'prodqty
            dispText = Format(row("Quantity"), "###,##0.00") + " " + row("Unit").Trim
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            currentx = printablewidth - currentx - 310 + alignmentwidth
            e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            'product rate
            dispText = Format(row("Rate"), RateFormat)
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            ' The rate ends at startx + 627 (772 - 240 + 95 = 627).
            currentx = printablewidth - currentx - 240 + alignmentwidth
            e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            'amount
            dispText = Format(row("Amount"), AmountFormat)
            currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
            ' The amount ends at startx + 707, and the totals below are aligned to the same right
            ' edge.
            currentx = printablewidth - currentx - 160 + alignmentwidth
            e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
            ' Each row advances a fixed 23 units, however long its text is.
            yPoint += RowMaxheight
            ColAlignment += 1
        Next
        ' This closes the table on the final page with the bottom rule and every column divider.
        colPos = yPoint     'save current y for drawing vertical lines
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, yPoint, printablewidth, yPoint)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, prodalign, startx, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + 30, prodalign, startx + 30, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 390, prodalign, startx + printablewidth + alignmentwidth - 390, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 300, prodalign, startx + printablewidth + alignmentwidth - 300, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth + alignmentwidth - 235, prodalign, startx + printablewidth + alignmentwidth - 235, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth - 60, prodalign, startx + printablewidth - 60, colPos)

        ' prodalign is reset to the table bottom, so the totals box dividers start where the table
        ' ends.
        prodalign = yPoint
        'total
        yPoint += 10
        ' The totals are read back from the form's text boxes through Val, so a non-numeric entry
        ' prints as 0.
        dispText = "Total  : " & Format(Val(totaltxt.Text), AmountFormat)
        currentx = e.Graphics.MeasureString(dispText, XFontBoldText, printablewidth, StringFormat.GenericTypographic).Width
        currentx = printablewidth - currentx - 160 + alignmentwidth
        e.Graphics.DrawString(dispText, XFontBoldText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        yPoint += 15
        ' The breakdown and G.Total are printed only if the tax, discount or additions amount is
        ' positive; otherwise only the Total line appears. Each printed line adds 15 units.
        If Val(taxTotaltxt.Text) > 0 Or Val(discountxt.Text) > 0 Or Val(additionstxt.Text) > 0 Then
            If Val(discountxt.Text) > 0 Then
                dispText = "Discount  : " & Format(Val(discountxt.Text), AmountFormat)
                currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
                currentx = printablewidth - currentx - 160 + alignmentwidth
                e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
                yPoint += 15
            End If
            If Val(additionstxt.Text) > 0 Then
                dispText = "Additions : " & Format(Val(additionstxt.Text), AmountFormat)
                currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
                currentx = printablewidth - currentx - 160 + alignmentwidth
                e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
                yPoint += 15
            End If
            If Val(taxTotaltxt.Text) > 0 Then
                ' The match on "VAT" is exact; any other G_TaxSystem value gets the GST label.
                If G_TaxSystem.Equals("VAT") Then
                    dispText = "VAT Amount :   " & Format(Val(taxTotaltxt.Text), AmountFormat)
                Else
                    dispText = "GST Amount :   " & Format(Val(taxTotaltxt.Text), AmountFormat)
                End If
                currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
                currentx = printablewidth - currentx - 160 + alignmentwidth
                e.Graphics.DrawString(dispText, XFontText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
                yPoint += 15
            End If
            dispText = "G.Total  : " & Format(Val(netamttxt.Text), AmountFormat)
            currentx = e.Graphics.MeasureString(dispText, XFontBoldText, printablewidth, StringFormat.GenericTypographic).Width
            currentx = printablewidth - currentx - 160 + alignmentwidth
            e.Graphics.DrawString(dispText, XFontBoldText, XBrush, currentx + startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        End If
        yPoint += 7
        ' The totals box runs 10 units below the last total, with sides at startx + 567 and startx
        ' + 712 plus the left table edge.
        colPos = yPoint + 10
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth - 205, prodalign, startx + printablewidth - 205, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx + printablewidth - 60, prodalign, startx + printablewidth - 60, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, prodalign, startx, colPos)
        e.Graphics.DrawLine(System.Drawing.Pens.Black, startx, colPos, startx + printablewidth - 60, colPos)
        ' The net amount in words is wrapped in parentheses, right-aligned to end 220 units short
        ' of printablewidth, and drawn 10 units above the current y, inside the totals box.
        dispText = "(" & NoInWords(Val(netamttxt.Text), "", "") & ")"
        currentx = e.Graphics.MeasureString(dispText, XFontText, printablewidth, StringFormat.GenericTypographic).Width
        currentx = printablewidth - currentx - 220
        e.Graphics.DrawString(dispText, XFontText, System.Drawing.Brushes.Black, startx + currentx, yPoint - 10, System.Drawing.StringFormat.GenericTypographic)
        yPoint += RowMaxheight
        ' The print time is appended to the date format, giving the date followed by " - h:mm" and
        ' an AM/PM marker, in 7-point italic Courier.
        e.Graphics.DrawString("Prepared by :" & ActiveUserBill.user_Name & " " & Format(Now, DateFormat & " - h:mm:tt"), New System.Drawing.Font("Courier", 7, System.Drawing.FontStyle.Italic), System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        yPoint += RowMaxheight
        e.Graphics.DrawString(Notestxt.Text, XFontBoldText, System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        yPoint += RowMaxheight
        e.Graphics.DrawString("This is computer generated invoice and bears no signature.", XFontBoldText, System.Drawing.Brushes.Black, startx, yPoint, System.Drawing.StringFormat.GenericTypographic)
        ' Clearing HasMorePages ends the print job, and resetting PageNo to 1 makes the next print
        ' start numbering afresh.
        e.HasMorePages = False
        PageNo = 1

    End Sub
    ''' <summary>
    ''' PrintDocument raises this before each page. The paper is 827 by 553 unless Papersizeindex is
    ''' 1, which selects 827 by 1169; that height decides where the page-end test in
    ''' document_PrintPage breaks rows.
    ''' </summary>
    Private Sub doctoprint_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings
        Dim mypapersize As PaperSize
        mypapersize = New PaperSize("Custom", 827, 553)
        If Papersizeindex = 1 Then
            mypapersize = New PaperSize("Custom", 827, 1169)
        End If
        e.PageSettings.PaperSize = mypapersize
        ' The left and right margins are the 40 and 15 subtracted from 827 when printablewidth is
        ' computed in document_PrintPage.
        e.PageSettings.Margins.Left = 40
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40
    End Sub
#End Region

    Private Sub btnEdit_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.EnabledChanged
        ' Printing follows the Edit button, so it is available exactly when editing is.
        btnPrint.Enabled = btnEdit.Enabled
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The preview checkbox state is passed to printdoc.
        printdoc(chkPreview.Checked)
    End Sub


    Private Sub codetxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codetxt.TextChanged

    End Sub


    ''' <summary>
    ''' An empty or non-positive quantity or rate is forced to 0 with a warning, which makes the
    ''' line's Amount 0; the &lt;= comparisons depend on late-bound conversion of the cell values.
    ''' </summary>
    Private Sub dgEntry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntry.CellEndEdit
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
        ' Amount = Quantity × Rate, e.g. 3 × 12.50 = 37.50.
        dgEntry.CurrentRow.Cells("Amount").Value = dgEntry.CurrentRow.Cells("Quantity").Value * dgEntry.CurrentRow.Cells("Rate").Value
        If Not G_TaxSystem.ToUpper.Equals("OFF") Then
            ' Tax is a percentage of Amount, e.g. 37.50 at a tax_rate of 5 gives 1.875. It is
            ' zeroed only when G_TaxSystem is "OFF" in any letter case.
            dgEntry.CurrentRow.Cells("tax_amt").Value = (dgEntry.CurrentRow.Cells("Amount").Value * dgEntry.CurrentRow.Cells("tax_rate").Value) / 100
        Else
            dgEntry.CurrentRow.Cells("tax_amt").Value = 0
        End If
        ' CalcTotal runs last, so the form totals include this line's new Amount and tax.
        CalcTotal()
    End Sub

End Class
