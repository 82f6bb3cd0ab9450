' Prints a sales invoice on narrow thermal paper and handles a few customer and price events on
' the sales form. Before each page, PrnDocSmall_QueryPageSettings sizes the paper by calling
' GetSmallBillHeight. That call also sets PLineH, which PrnDocSmall_PrintPage then uses as its row
' height. PrintPage draws the company header, the items in dttemp from CurrRow onward, and the
' totals. It adds each row into the shared TotalAmt and resets CurrRow, TotalAmt and PageNo when
' done. The remaining handlers pick the customer account through lookup dialogs and set the
' default payment mode for new vouchers.
Partial Public Class frmsales
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the whole bill on one page, moving TextY down as each block is drawn, so block heights
    ''' here must stay in step with the estimate in GetSmallBillHeight.
    ''' </summary>
    Private Sub PrnDocSmall_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DocSmallPrint.PrintPage
        Dim TextToPrint As String
        Dim RectF As RectangleF

        Dim mystmtp2 As String = "Arial"
        Dim mysize2 As Single = 9
        '==DECLARE FONTS GOES HERE
        Dim font14B As New Font(mystmtp2, mysize2 + 3, FontStyle.Bold)
        Dim font12B As New Font(mystmtp2, mysize2 + 2, FontStyle.Bold)
        Dim font11B As New Font(mystmtp2, mysize2 + 1, FontStyle.Bold)
        Dim font10 As New Font(mystmtp2, mysize2, FontStyle.Regular)
        Dim font8 As New Font(mystmtp2, mysize2 - 2, FontStyle.Regular)
        Dim font10B As New Font(mystmtp2, mysize2, FontStyle.Bold)
        Dim font8B As New Font(mystmtp2, mysize2 - 2, FontStyle.Regular)
        Dim brush1 As Brush = Brushes.Black
        '==================================
        Dim TextY As Integer = 0 'Y axis from top
        Dim dr As DataRow
        '====================================
        'Small Format Print
        Dim slimit As Short = Val(GetRegistryKey("ThermalSize", "350")) - 5 'Sufficient margin 
        ' The usable width is the registry ThermalSize less 5, so the default of 350 gives 345.
        TextY = 25
        Dim leftmargin As Single = 5
        Dim sdspos As Short = leftmargin
        If isCoNamePrint Then
            sdspos = e.Graphics.MeasureString(ActiveCompany.Name, font12B, slimit, StringFormat.GenericTypographic).Width
            ' Centres text by taking half its width from half the line. With slimit 345 and a
            ' 145-wide name, sdspos = 172.5 - 72.5 = 100. The Short assignment rounds the result,
            ' and the clamp keeps over-wide text from starting left of the margin.
            sdspos = (slimit / 2) - (sdspos / 2)
            If sdspos < 0 Then sdspos = 0
            e.Graphics.DrawString(ActiveCompany.Name, font12B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
            TextY += 20
            sdspos = e.Graphics.MeasureString(ActiveCompany.Add1 + " " + ActiveCompany.Add2, font10, slimit, StringFormat.GenericTypographic).Width
            sdspos = (slimit / 2) - (sdspos / 2)
            If sdspos < 0 Then sdspos = 0
            e.Graphics.DrawString(ActiveCompany.Add1 + " " + ActiveCompany.Add2, font10, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
            TextY += 15
            ' The registration line and its 20-unit gap are added only when a registration number
            ' is set.
            If Not Isempty(ActiveCompany.RegNO) Then
                sdspos = e.Graphics.MeasureString(ActiveCompany.RegNO, font10, slimit, StringFormat.GenericTypographic).Width
                sdspos = (slimit / 2) - (sdspos / 2)
                If sdspos < 0 Then sdspos = 0
                e.Graphics.DrawString(ActiveCompany.RegNO, font10, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
                TextY += 20
            End If
        End If
        ' The title is centred in the same way as the company lines.
        sdspos = e.Graphics.MeasureString("SALES INVOICE", font12B, slimit, StringFormat.GenericTypographic).Width
        sdspos = (slimit / 2) - (sdspos / 2)
        e.Graphics.DrawString("SALES INVOICE", font12B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)

        TextY += 20
        e.Graphics.DrawString("To:" & cmbAccount.Text, font10, Brushes.Black, leftmargin, TextY, StringFormat.GenericTypographic)
        TextY += 20
        e.Graphics.DrawString("Inv.No: " & vchrnotxt.Text & " User:" & ActiveUser.userID, font10, Brushes.Black, leftmargin, TextY, StringFormat.GenericTypographic)

        sdspos = e.Graphics.MeasureString(Format(DtptransDate.Value, DateFormat), font10B, slimit, StringFormat.GenericTypographic).Width
        ' Right-aligns the date 10 units in from slimit. A 60-wide date with slimit 345 starts at
        ' 345 - 60 - 10 = 275.
        sdspos = (slimit - sdspos) - 10
        e.Graphics.DrawString(Format(DtptransDate.Value, DateFormat), font10, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)

        Dim sCol1 As Short = 18
        Dim sCol3 As Short = 60
        ' The description column gets what the serial and amount columns and a 20-unit gap leave.
        ' With slimit 345 that is 345 - 18 - 60 - 20 = 247.
        Dim sCol2 As Short = (slimit - sCol1) - sCol3 - 20
        '==================================
        TextY += 20
        e.Graphics.DrawLine(Pens.Black, leftmargin, TextY, slimit, TextY)
        TextY += 5
        e.Graphics.DrawString("S#      Description", font8B, Brushes.Black, leftmargin, TextY, StringFormat.GenericTypographic)
        sdspos = e.Graphics.MeasureString("Amount", font8B, slimit, StringFormat.GenericTypographic).Width
        sdspos = (slimit - sdspos) - 10
        e.Graphics.DrawString("Amount", font8B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
        TextY += 15
        e.Graphics.DrawLine(Pens.Black, leftmargin, TextY, slimit, TextY)
        '==================================
        Dim RowHeight As Short = PLineH
        Dim linectr As Short = 0
        Dim totallines As Short = 0
        TextY += 5
        Dim gxstr As String

        ' Every remaining row from CurrRow is printed on this one page; the paper height was
        ' already sized for all of dttemp.
        For r As Integer = CurrRow To dttemp.Rows.Count - 1

            linectr += 1
            dr = dttemp.Rows(r)
            TextToPrint = dr.Item("Sl_No").ToString
            RectF = New RectangleF(leftmargin, TextY, sCol1, RowHeight)
            e.Graphics.DrawString(TextToPrint, font8B, brush1, RectF, StringFormat.GenericTypographic)

            '---------------------------------------------------------------------
            gxstr = Format(dr.Item("Quantity"), "#0.000").Trim
            ' Whole quantities lose their decimals, so "2.000" prints as "2" while "2.500" stays
            ' as it is.
            If gxstr.EndsWith(".000") Then gxstr = gxstr.Remove(gxstr.Length - 4, 4)
            Dim strprice As String = Format(dr.Item("Rate"), Amountformat).Trim
            TextToPrint = dr.Item("prod_name").ToString.Trim + "   " + gxstr + " " & dr.Item("Unit") & " @" & strprice
            If G_TaxSystem = "VAT" Then
                TextToPrint += " VAT@" + dr.Item("tax_rate").ToString.Trim + "%"
            ElseIf G_TaxSystem = "GST" Then
                TextToPrint += " GST:" + dr.Item("tax_rate").ToString.Trim + "%"
            End If
            ' Wraps the description by trying ever shorter prefixes of what is left until one fits
            ' in sCol2. That prefix is drawn and cut off, and the loop goes on from the next
            ' shorter length. For example, with 60 characters where the first 45 fit, line one
            ' gets 45 characters. The remaining 15 then fit whole at the next n, and the loop
            ' exits.
            For n As Integer = TextToPrint.Length To 1 Step -1
                gxstr = Mid(TextToPrint, 1, n)
                If e.Graphics.MeasureString(gxstr, font8B, slimit, StringFormat.GenericTypographic).Width < sCol2 Then
                    RectF = New RectangleF(leftmargin + sCol1 + 5, TextY, sCol2, RowHeight)
                    e.Graphics.DrawString(gxstr, font8B, brush1, RectF, StringFormat.GenericTypographic)
                    TextToPrint = Mid(TextToPrint, n + 1)
                    ' TextY advances only when text remains, so the last description line shares
                    ' its line with the amount drawn below.
                    If Len(TextToPrint) > 0 Then
                        totallines += 1
                        linectr += 1
                        TextY += 11
                    End If
                End If
                If Isempty(TextToPrint) Then Exit For
            Next


            TextToPrint = Format(dr.Item("Amount"), Amountformat).Trim
            ' The printed Total comes from this running sum of row amounts, not from a form field.
            TotalAmt += dr.Item("Amount")
            sdspos = e.Graphics.MeasureString(TextToPrint, font8B, slimit, StringFormat.GenericTypographic).Width
            sdspos = (slimit - sdspos) - 10
            RectF = New RectangleF(leftmargin + sdspos, TextY, sCol3, RowHeight)
            e.Graphics.DrawString(TextToPrint, font8B, brush1, RectF, StringFormat.GenericTypographic)
            ' Each item ends with a RowHeight step, which is PLineH as measured in
            ' GetSmallBillHeight.
            TextY += RowHeight
        Next
        '----------------------
        e.Graphics.DrawLine(Pens.Black, leftmargin, TextY, slimit, TextY)
        TextY += 5
        totallines += 1
        Dim dblAdditions As Decimal     'Added Charges
        Dim dblDiscount As Decimal      'Less Discount
        Dim TotalTax As Decimal         'Total Tax

        ' Val reads the leading number of each box and gives 0 for an empty box, which hides the
        ' discount and additions lines.
        dblDiscount = Val(discountxt.Text)
        TotalTax = Val(taxTotaltxt.Text)
        ' Under GST the total tax is shown as two equal halves, so a tax of 18 prints 9 and 9.
        Dim SGst = TotalTax / 2
        Dim CGst = TotalTax / 2
        dblAdditions = Val(additionstxt.Text)

        ' Summary labels start at slimit - sCol3 - 100, which is 185 with slimit 345, and their
        ' values are right-aligned like the item amounts.
        e.Graphics.DrawString("Total     :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
        sdspos = e.Graphics.MeasureString(Format(TotalAmt, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
        sdspos = (slimit - sdspos) - 10
        e.Graphics.DrawString(Format(TotalAmt, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
        TextY += RowHeight

        If dblDiscount <> 0 Then
            e.Graphics.DrawString("Discount  :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
            sdspos = e.Graphics.MeasureString(Format(dblDiscount, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
            sdspos = (slimit - sdspos) - 10
            e.Graphics.DrawString(Format(dblDiscount, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
            TextY += RowHeight
        End If

        ' Tax lines appear only when a tax system is active and the tax box holds a positive
        ' amount.
        If G_TaxSystem <> "OFF" AndAlso TotalTax > 0 Then
            If G_TaxSystem = "VAT" Then
                e.Graphics.DrawString("VAT     :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
                sdspos = e.Graphics.MeasureString(Format(TotalTax, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
                sdspos = (slimit - sdspos) - 10
                e.Graphics.DrawString(Format(TotalTax, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
                TextY += RowHeight
            ElseIf G_TaxSystem = "GST" Then
                e.Graphics.DrawString("SGST     :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
                sdspos = e.Graphics.MeasureString(Format(CGst, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
                sdspos = (slimit - sdspos) - 10
                e.Graphics.DrawString(Format(SGst, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
                TextY += RowHeight
                e.Graphics.DrawString("CGST     :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
                sdspos = e.Graphics.MeasureString(Format(SGst, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
                sdspos = (slimit - sdspos) - 10
                e.Graphics.DrawString(Format(SGst, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
                TextY += RowHeight
            End If
        End If

        If dblAdditions <> 0 Then
            e.Graphics.DrawString("Additions :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
            sdspos = e.Graphics.MeasureString(Format(dblAdditions, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
            sdspos = (slimit - sdspos) - 10
            e.Graphics.DrawString(Format(dblAdditions, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
            TextY += RowHeight
        End If

        ' Net is recomputed from the printed parts. A total of 1000 with discount 50, additions 20
        ' and tax 90 gives 1060.
        Dim Net As Decimal = TotalAmt - dblDiscount + dblAdditions + TotalTax
        e.Graphics.DrawString("Net Amount :", font10B, Brushes.Black, slimit - sCol3 - 100, TextY, StringFormat.GenericTypographic)
        sdspos = e.Graphics.MeasureString(Format(Net, Amountformat), font10B, slimit, StringFormat.GenericTypographic).Width
        sdspos = (slimit - sdspos) - 10
        e.Graphics.DrawString(Format(Net, Amountformat), font10B, Brushes.Black, leftmargin + sdspos, TextY, StringFormat.GenericTypographic)
        TextY += RowHeight
        ' The amount in words is built from netamttxt's text, read with Val.
        Dim s As String = "(" + NoInWords(Val(netamttxt.Text), "", "") + ")"
        e.Graphics.DrawString(s, font8B, Brushes.Black, leftmargin, TextY, StringFormat.GenericTypographic)
        TextY += RowHeight

        e.Graphics.DrawLine(Pens.Black, leftmargin, TextY, slimit, TextY)
        TextY += 5
        Using fontStamp As New Font("Courier", 7, FontStyle.Italic)
            e.Graphics.DrawString(Format(Now, DateFormat + " - h:mm:tt"), fontStamp, Brushes.Black, leftmargin, TextY, StringFormat.GenericTypographic)
        End Using

        ' Setting this to False ends the print job after this single page.
        e.HasMorePages = False
        '=========================================
        'Printing done Exit ops
        CurrRow = 0
        ' These shared fields are cleared, along with CurrRow above, so the next print starts at
        ' the first row with a zero total. Because TotalAmt is added to on every row, a reprint
        ' without this reset would add onto the old sum.
        TotalAmt = 0
        PageNo = 1
        '=========================================
        font14B.Dispose()
        font12B.Dispose()
        font11B.Dispose()
        font10.Dispose()
        font8.Dispose()
        font10B.Dispose()
        font8B.Dispose()
    End Sub
    ''' <summary>
    ''' Paper height is 170 for the header, plus the measured item height, plus 250 for the totals
    ''' and footer. PaperSize units are hundredths of an inch, so the default width of 350 is 3.5
    ''' inches.
    ''' </summary>
    Private Sub PrnDocSmall_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles DocSmallPrint.QueryPageSettings
        'Small Bill is a dynamically varying height depending upon Items Bought By Customer
        SmallHeight = 170 + GetSmallBillHeight(dttemp) + 250
        Dim mysize As New System.Drawing.Printing.PaperSize("Custom", Val(GetRegistryKey("ThermalSize", "350")), SmallHeight)
        e.PageSettings.PaperSize = mysize
        e.PageSettings.Margins.Left = 10
        e.PageSettings.Margins.Top = 10
        e.PageSettings.Margins.Right = 10
        e.PageSettings.Margins.Bottom = 10
    End Sub
    ''' <summary>
    ''' Returns the total height of all item rows. As a side effect it sets PLineH, which PrintPage
    ''' reads as its row height, so this must run before PrintPage.
    ''' </summary>
    Private Function GetSmallBillHeight(ByVal ptable As DataTable) As Single

        ' Approximates the description column width. With the default ThermalSize of 350 it is 350
        ' - 20 - 18 - 60 - 20 = 232.
        Dim sLimit As Short = CShort(Val(GetRegistryKey("ThermalSize", "350")) - 20) - 18 - 60 - 20 'determine no of chars in a line
        '=====================================================================================
        Dim font12 As New Font("Arial", 9)

        Dim sG1stum As Single = 0
        Dim LineWidth As Single
        ' A 1x1 bitmap supplies a Graphics object to measure text outside the print event.
        Dim bmp As New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Try
            Dim sFontBounds As SizeF = g.MeasureString("TEST", font12)
            ' The row height is the measured Arial 9 line height plus 3 units of spacing.
            PLineH = sFontBounds.Height + 3

            Dim stailstr As String
            Dim sHeadstr As String
            Dim stailstr2 As String
            '==============================================================================
            '   S# Description
            '=====================================================================================
            For Each dr As DataRow In ptable.Rows
                stailstr = Format(dr.Item("Quantity"), "#0.000").Trim
                If stailstr.EndsWith(".000") Then stailstr = stailstr.Remove(stailstr.Length - 4, 4)
                ' The unit price here is Amount divided by Quantity, and the text is used only to
                ' measure width.
                sHeadstr = Format(dr.Item("Amount") / dr.Item("Quantity"), Amountformat).Trim
                stailstr2 = dr.Item("Sl_No").ToString + " " + dr.Item("prod_name").ToString.Trim + "   " + stailstr + " " & dr.Item("Unit") & " @" & sHeadstr
                If G_TaxSystem = "VAT" Then
                    stailstr2 += " VAT@" + dr.Item("tax_rate").ToString.Trim + "%"
                ElseIf G_TaxSystem = "GST" Then
                    stailstr2 += " GST@" + dr.Item("tax_rate").ToString.Trim + "%"
                End If

                sFontBounds = g.MeasureString(stailstr2, font12)
                ' The first line takes PLineH, the RowHeight used in PrintPage, and wrapped lines take
                ' 11 to match the TextY += 11 step there. Changing one without the other makes the
                ' paper too short or too long.
                sG1stum += PLineH
                LineWidth = sFontBounds.Width
                ' Each full sLimit of measured width adds one more 11-unit line. A 500-wide line with
                ' sLimit 232 adds two extra lines, 22 on top of the first line for the item.
                Do While LineWidth > sLimit
                    LineWidth -= sLimit
                    sG1stum += 11
                Loop
            Next
            ' The sum returned is only the items part; the fixed header and footer space is added
            ' by the caller.
            GetSmallBillHeight = sG1stum

        Finally
            ' Measuring objects are released even if a row is missing a column and throws.
            g.Dispose()
            bmp.Dispose()
            font12.Dispose()
        End Try
    End Function

    Private Sub pricetxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pricetxt.TextChanged
        ' Every edit of the price recalculates the item total.
        calcitemtot()
    End Sub

    Private Sub btnCustSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustSearch.Click
        ' After the lookup, HelpSelectStr holds the chosen account id, and an empty value means
        ' nothing was picked.
        HelpCustomer("", Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            cmbAccount.SelectedValue = CInt(HelpSelectStr)
            If codetxt.Enabled Then codetxt.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cleared first so a value left from an earlier dialog is not applied when the user picks
        ' nothing.
        HelpSelectStr2 = ""
        frmBillAccs.ShowDialog()
        ' Accounts are reloaded before selecting so an account added in the dialog is already in
        ' the combo's list.
        LoadAccounts()
        If Not Isempty(HelpSelectStr2) Then
            cmbAccount.SelectedValue = CInt(HelpSelectStr2)
        End If
    End Sub

    Private Sub cmbAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAccount.SelectedIndexChanged
        If ActionFlag = "NEW" Then
            ' The default applies only while entering a new voucher, so editing leaves the saved
            ' payment mode untouched.
            If cmbAccount.SelectedIndex >= 0 Then cmbPayMode.SelectedIndex = 2 'default bank transfer
        End If
    End Sub
End Class
