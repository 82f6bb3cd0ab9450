' Shows and edits one detail row of the webDet table, keyed by the public webID, in a form whose
' behaviour depends on whether ActiveUserOL is an admin. On Load the form sets read-only and
' visibility rules, then LoadDetails reads the row and records in isnewrec whether the row exists.
' lblSave later uses that flag to choose an INSERT or an UPDATE. Toolbar labels change the font of
' whichever rich text box last had focus. The links open video URLs in the system browser, and
' Label3 prints the docs text through the doctoprint PrintDocument.
Imports System.IO
Imports System.Drawing.Printing
Imports System.IO.FileInfo

Public Class frmpopDet
    ''' <summary>
    ''' The caller must set this before the form loads, because Load runs LoadDetails, which puts it
    ''' into the query; left at 0, the query asks for web_id=0.
    ''' </summary>
    Public webID As Long = 0
    ''' <summary>
    ''' This is True when LoadDetails found no row for webID, so the next save inserts one instead
    ''' of updating.
    ''' </summary>
    Private isnewrec As Boolean = False

    Private Sub frmpopDet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    ''' <summary>
    ''' The query reads only Rows(0), so any other rows with the same web_id are ignored. When no
    ''' row comes back, every control keeps its existing content and isnewrec stays True.
    ''' </summary>
    Private Sub LoadDetails()
        Dim drDet As DataTable
        Dim strSQLDetFINdid As String


        strSQLDetFINdid = "Select * From webDet where web_id=" & webID
        drDet = GetDatatableOL(strSQLDetFINdid, cnnConnect)
        isnewrec = True
        If drDet.Rows.Count > 0 Then
            isnewrec = False

            Dim docsReq = drDet.Rows(0).Item("docs_req")
            Dim remarks = drDet.Rows(0).Item("Remarks")
            Dim description = drDet.Rows(0).Item("description")


            ' Saving stores the Rtf property of the three rich boxes, so stored values usually
            ' start with the RTF header. Plain text that does not start with "{\rtf" is put in as
            ' Text instead, and a null or DBNull value clears the box.
            If docsReq IsNot Nothing AndAlso Not IsDBNull(docsReq) Then
                Dim content As String = docsReq.ToString().Trim()
                If content.StartsWith("{\rtf") Then
                    docstxt.Rtf = content
                Else
                    docstxt.Text = content
                End If
            Else
                docstxt.Clear()
            End If

            If remarks IsNot Nothing AndAlso Not IsDBNull(remarks) Then
                Dim content As String = remarks.ToString().Trim()
                If content.StartsWith("{\rtf") Then
                    remarkstxt.Rtf = content
                Else
                    remarkstxt.Text = content
                End If
            Else
                remarkstxt.Clear()
            End If

            If description IsNot Nothing AndAlso Not IsDBNull(description) Then
                Dim content As String = description.ToString().Trim()
                If content.StartsWith("{\rtf") Then
                    desctxt.Rtf = content
                Else
                    desctxt.Text = content
                End If
            Else
                desctxt.Clear()
            End If
            ' These single-line fields go through StrDBNotEmpty rather than the RTF check, because
            ' they are saved as plain Text.
            chargestxt.Text = StrDBNotEmpty(drDet.Rows(0).Item("charges"))
            vidurltxt.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_url"))
            vidurltxt2.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_url2"))
            vidurltxt3.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_url3"))
            vidhead1txt.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_head1"))
            vidhead2txt.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_head2"))
            vidhead3txt.Text = StrDBNotEmpty(drDet.Rows(0).Item("vid_head3"))

        End If

        drDet = Nothing
    End Sub

    Private Sub frmpopDet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub frmpopDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Non-admins cannot save, cannot edit the text fields, and never see the URL text boxes.
        ' They only see a link's heading and picture when a URL is present.
        lblSave.Visible = ActiveUserOL.IsAdmin
        docstxt.ReadOnly = Not ActiveUserOL.IsAdmin
        remarkstxt.ReadOnly = Not ActiveUserOL.IsAdmin
        chargestxt.ReadOnly = Not ActiveUserOL.IsAdmin
        desctxt.ReadOnly = Not ActiveUserOL.IsAdmin
        vidurltxt.Visible = ActiveUserOL.IsAdmin
        vidurltxt2.Visible = ActiveUserOL.IsAdmin
        vidurltxt3.Visible = ActiveUserOL.IsAdmin

        vidhead1txt.ReadOnly = Not ActiveUserOL.IsAdmin
        vidhead2txt.ReadOnly = Not ActiveUserOL.IsAdmin
        vidhead3txt.ReadOnly = Not ActiveUserOL.IsAdmin


        ' The row has to be loaded before the checks below, because they test the loaded URL and
        ' heading text.
        LoadDetails()
        If Not ActiveUserOL.IsAdmin Then
            ' Giving non-admins ContextMenuStrip1 replaces the standard right-click edit menu,
            ' which works together with the Ctrl-key blocking in the KeyDown handlers.
            docstxt.ContextMenuStrip = ContextMenuStrip1
            remarkstxt.ContextMenuStrip = ContextMenuStrip1
            chargestxt.ContextMenuStrip = ContextMenuStrip1
            desctxt.ContextMenuStrip = ContextMenuStrip1
            If Isemptyol(vidurltxt.Text) Then
                vidurltxt.Visible = False
                vidhead1txt.Visible = False
                PictureBox1.Visible = False
            End If
            If Isemptyol(vidurltxt2.Text) Then
                vidurltxt2.Visible = False
                vidhead2txt.Visible = False
                PictureBox3.Visible = False
            End If
            If Isemptyol(vidurltxt3.Text) Then
                vidurltxt3.Visible = False
                vidhead3txt.Visible = False
                PictureBox4.Visible = False
            End If
            ' The placeholder heading is only filled in for non-admins, who cannot save. This
            ' keeps it from being written back to the table.
            If Isemptyol(vidhead1txt.Text) Then vidhead1txt.Text = "Click to play->"
            If Isemptyol(vidhead2txt.Text) Then vidhead2txt.Text = "Click to play->"
            If Isemptyol(vidhead3txt.Text) Then vidhead3txt.Text = "Click to play->"

        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value fits inside the quoted literals of the SQL built
    ''' by lblSave; for example it's becomes it''s. Nothing yields an empty string.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub lblSave_Click(sender As Object, e As EventArgs) Handles lblSave.Click
        Dim strSQL As String


        ' The rich boxes are saved as Rtf, so their formatting survives and LoadDetails can
        ' recognise it by the "{\rtf" prefix. The URLs, charges and headings are saved as plain
        ' Text.
        If isnewrec Then
            strSQL = "insert into webDet (web_id,docs_req,remarks,vid_url,description,charges,vid_url2,vid_url3,vid_head1,vid_head2,vid_head3) "
            strSQL = strSQL & " values (" & webID.ToString & ",'" & SqlQuote(docstxt.Rtf) & "','" & SqlQuote(remarkstxt.Rtf) & "','" & SqlQuote(vidurltxt.Text) & "','" & SqlQuote(desctxt.Rtf) & "','" & SqlQuote(chargestxt.Text) & "','" & SqlQuote(vidurltxt2.Text) & "','" & SqlQuote(vidurltxt3.Text) & "','" & SqlQuote(vidhead1txt.Text) & "','" & SqlQuote(vidhead2txt.Text) & "','" & SqlQuote(vidhead3txt.Text) & "')"
        Else
            strSQL = "update  webDet set  docs_req='" & SqlQuote(docstxt.Rtf) & "' ,remarks='" & SqlQuote(remarkstxt.Rtf) & "',vid_url='" & SqlQuote(vidurltxt.Text) & "',description='" & SqlQuote(desctxt.Rtf) & "' ,charges='" & SqlQuote(chargestxt.Text) & "',vid_url2='" & SqlQuote(vidurltxt2.Text) & "',vid_url3='" & SqlQuote(vidurltxt3.Text) & "',vid_head1='" & SqlQuote(vidhead1txt.Text) & "',vid_head2='" & SqlQuote(vidhead2txt.Text) & "',vid_head3='" & SqlQuote(vidhead3txt.Text) & "'  where web_id=" & webID.ToString
        End If

        Try
            ' When RunSQLcmdOL returns False, the handler leaves without a message and without
            ' touching isnewrec, so the next click tries the same kind of statement again.
            If Not RunSQLcmdOL(cnnConnect, strSQL) Then Exit Sub
            MsgBox("Save Completed", vbInformation)
            ' After a successful insert, later saves run as updates, so repeated clicks do not
            ' insert the same web_id twice.
            isnewrec = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Save failed")

        End Try
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        If Isemptyol(vidurltxt.Text) Then Exit Sub
        OpenVideoLink(vidurltxt.Text)

    End Sub

    ''' <summary>
    ''' Only an absolute http or https URI is passed on, after trimming; for example, a bare host
    ''' name with no scheme fails TryCreate and nothing happens. AbsoluteUri is wrapped in quotes so
    ''' that xdg-open, which hands the URI to the desktop's default handler, gets it as a single
    ''' argument.
    ''' </summary>
    Private Sub OpenVideoLink(ByVal url As String)
        Dim link As Uri = Nothing
        If Not Uri.TryCreate(url.Trim(), UriKind.Absolute, link) Then Exit Sub
        If link.Scheme <> Uri.UriSchemeHttp AndAlso link.Scheme <> Uri.UriSchemeHttps Then Exit Sub
        System.Diagnostics.Process.Start("xdg-open", """" & link.AbsoluteUri & """")
    End Sub

    ''' <summary>
    ''' Has no Handles clause, since clicks on PictureBox3 are bound to PictureBox3_Click_1. This
    ''' method shows frmplayer and sends its WebBrowser1 to the first URL rather than the second.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)
        If Isemptyol(vidurltxt.Text) Then Exit Sub

        frmplayer.Show()
        frmplayer.WebBrowser1.Navigate(vidurltxt.Text)


    End Sub


    Private Sub desctxt_Click(sender As Object, e As EventArgs) Handles desctxt.Click

    End Sub

    Private Sub desctxt_KeyDown(sender As Object, e As KeyEventArgs) Handles desctxt.KeyDown

        ' The test matches only when Control is the sole modifier, so Ctrl+C is suppressed but
        ' Ctrl+Shift+C does not meet the condition. Clearing the selection stops a selected block
        ' from staying highlighted.
        If Not ActiveUserOL.IsAdmin Then
            ' Check if Ctrl key is pressed
            If e.Modifiers = Keys.Control Then
                ' Suppress standard Ctrl shortcut behavior for others
                e.Handled = True
                desctxt.SelectionLength = 0
            End If
        End If
    End Sub

    Private Sub chargestxt_KeyDown(sender As Object, e As KeyEventArgs) Handles chargestxt.KeyDown
        If Not ActiveUserOL.IsAdmin Then
            ' Check if Ctrl key is pressed
            If e.Modifiers = Keys.Control Then
                ' Suppress standard Ctrl shortcut behavior for others
                e.Handled = True
                chargestxt.SelectionLength = 0
            End If
        End If
    End Sub

    Private Sub docstxt_KeyDown(sender As Object, e As KeyEventArgs) Handles docstxt.KeyDown
        If Not ActiveUserOL.IsAdmin Then
            ' Check if Ctrl key is pressed
            If e.Modifiers = Keys.Control Then
                ' Suppress standard Ctrl shortcut behavior for others
                e.Handled = True
                docstxt.SelectionLength = 0
            End If
        End If
    End Sub

    Private Sub remarkstxt_KeyDown(sender As Object, e As KeyEventArgs) Handles remarkstxt.KeyDown
        If Not ActiveUserOL.IsAdmin Then
            ' Check if Ctrl key is pressed
            If e.Modifiers = Keys.Control Then
                ' Suppress standard Ctrl shortcut behavior for others
                e.Handled = True
                remarkstxt.SelectionLength = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passing True sends the output to a preview window rather than straight to the printer.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        printdoc(True)
    End Sub
    ''' <summary>
    ''' Combines the temp path with a new GUID, so every call returns a different .txt path.
    ''' </summary>
    Public Function GetTempfileName() As String
        Dim FileName = IO.Path.GetTempPath & Guid.NewGuid.ToString & ".txt"

        Return FileName
    End Function
    Public Function GetTempDir() As String
        ' Reads the Temp environment variable directly, which gives Nothing when that variable is
        ' not set.
        GetTempDir = System.Environment.GetEnvironmentVariable("Temp")
    End Function


    ''' <summary>
    ''' Has the signature of a WebBrowser DocumentCompleted handler: it opens the browser's print
    ''' dialog, then disposes the sender. Any error is shown along with its inner exception.
    ''' </summary>
    Private Sub PrintDocument(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        Try

            CType(sender, WebBrowser).ShowPrintDialog()
            CType(sender, WebBrowser).Dispose()

        Catch ex As Exception
            MsgBox(ex.Message & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""))
        End Try
    End Sub
    ''' <summary>
    ''' The single PrintDocument shared by every print or preview; its PrintPage and
    ''' QueryPageSettings handlers are attached through Handles.
    ''' </summary>
    Private WithEvents doctoprint As New PrintDocument
    Private Sub printdoc(Optional ByVal isPreview As Boolean = False)
        Dim reportname As String = ""
        Dim docnum As String = ""
        Dim DS As DataSet, reportfile As String
        Dim strSQL As String = ""
        Dim ff As String = ""
        Dim strCriteria As String = "", cnt As Integer = 0
        Dim starPage As Integer, endPage As Integer
        Dim printDlg As New PrintDialog()
        Dim blnValid As Boolean = False
        Try
            ' A preset printer is used only when reportname exactly matches an installed printer
            ' name. Otherwise the user picks a printer, and cancelling the dialog stops printing.
            If Not Isemptyol(reportname) Then

                For i As Integer = 0 To PrinterSettings.InstalledPrinters.Count - 1
                    If reportname = PrinterSettings.InstalledPrinters.Item(i) Then
                        printDlg.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters.Item(i)
                        blnValid = True
                        Exit For
                    End If
                Next
            End If

            If blnValid Then
                printDlg.PrinterSettings.PrinterName = reportname
            Else
                If printDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            End If

            ' An empty PrinterName means no printer could be resolved, so the method warns and
            ' stops before anything is rendered.
            If printDlg.PrinterSettings.PrinterName <> "" Then
                reportname = printDlg.PrinterSettings.PrinterName
            Else
                MessageBox.Show("No Printer selected", "Invalid Printer", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If isPreview Then
                Using previewDlg As New PrintPreviewDialog()

                    ' The preview renders doctoprint through the same PrintPage handler, so the
                    ' preview and the printed page match.
                    previewDlg.Document = doctoprint
                    previewDlg.Document.PrinterSettings.PrinterName = reportname
                    previewDlg.ClientSize = New Size(600, 600)

                    previewDlg.ShowDialog()
                End Using
            Else
                doctoprint.PrinterSettings.PrinterName = reportname
                doctoprint.Print()

            End If


        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renders a single page: the plain Text of docstxt, so the RTF formatting is not printed, in
    ''' fontNoCol, which is 9-point bold Arial. The text wraps inside a rectangle starting at
    ''' (40,40) and is cut off at the page edge, because HasMorePages is always False.
    ''' </summary>
    Private Sub document_PrintPage(sender As Object, e As PrintPageEventArgs) Handles doctoprint.PrintPage

        Dim fontName As String = "Arial"
        Dim fontsize As Single = 9
        ' The sizes derive from fontsize 9: fontMain is 14, fontSub 12, fontsubhead 10 and fontRow
        ' 7. Each font is disposed at the end of the handler.
        Dim fontMain As Font = New Font(fontName, fontsize + 5, FontStyle.Bold)
        Dim fontSub As Font = New Font(fontName, fontsize + 3, FontStyle.Bold)
        Dim fontsubhead As Font = New Font(fontName, fontsize + 1, FontStyle.Bold)
        Dim fontcol As Font = New Font(fontName, fontsize, FontStyle.Regular)
        Dim fontRow As Font = New Font(fontName, fontsize - 2, FontStyle.Regular)
        Dim fontNoCol As Font = New Font(fontName, fontsize, FontStyle.Bold)

        Dim blackBrush As Brush = Brushes.Black
        Dim columnOffsets As New Dictionary(Of String, Integer)
        Dim columnWidths As New Dictionary(Of String, Integer)
        Dim columnTitles As New Dictionary(Of String, String)

        Dim xMargin As Single = 750
        Dim yMargin As Integer = 28, lineheight As Single = 60
        Dim lineCurr As Single = 20
        Dim docline As String = ""

        docline = docstxt.Text
        e.Graphics.DrawString(docline, fontNoCol, Brushes.Black, New Rectangle(40, 40, e.Graphics.VisibleClipBounds.Width - 40, e.Graphics.VisibleClipBounds.Height - 40))

        yMargin = yMargin + lineCurr

        e.HasMorePages = False
        fontMain.Dispose()
        fontSub.Dispose()
        fontsubhead.Dispose()
        fontcol.Dispose()
        fontRow.Dispose()
        fontNoCol.Dispose()
    End Sub

    Private Sub doctoprint_QueryPageSettings(sender As Object, e As QueryPageSettingsEventArgs) Handles doctoprint.QueryPageSettings

        ' PaperSize uses hundredths of an inch, so 850 by 1150 is an 8.5 by 11.5 inch page. The
        ' margins use the same unit, so Left = 20 is 0.2 inch.
        Dim customPaperSize As New PaperSize("Custom", 850, 1150) 'for some reason is reversed.. thus changed 1100,850
        e.PageSettings.PaperSize = customPaperSize
        e.PageSettings.Margins.Left = 20
        e.PageSettings.Margins.Top = 40
        e.PageSettings.Margins.Right = 15
        e.PageSettings.Margins.Bottom = 40

    End Sub

    Private Sub PictureBox3_Click_1(sender As Object, e As EventArgs) Handles PictureBox3.Click
        If Isemptyol(vidurltxt2.Text) Then Exit Sub
        OpenVideoLink(vidurltxt2.Text)
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        If Isemptyol(vidurltxt3.Text) Then Exit Sub
        OpenVideoLink(vidurltxt3.Text)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim rtb As New RichTextBox

        ' Clicking a label does not move focus, so ActiveControl is still the rich box the user
        ' was typing in. Any other focused control makes the click do nothing.
        If ActiveControl.Name = "docstxt" Then
            rtb = docstxt
        ElseIf ActiveControl.Name = "remarkstxt" Then
            rtb = remarkstxt
        ElseIf ActiveControl.Name = "desctxt" Then
            rtb = desctxt
        Else
            Exit Sub
        End If


        Try

            ' SelectionFont is Nothing when the selection mixes fonts, so reading Bold throws, and
            ' the Catch shows the warning. The new font keeps only the family and size with a
            ' single style, so for example a bold-italic selection becomes Regular.
            If rtb.SelectionFont.Bold Then 'selection font individual property is read only
                rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size,
                 FontStyle.Regular)
            Else
                rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size,
                 FontStyle.Bold)
            End If
        Catch ex As Exception
            MsgBox("Selection can be text only/small portion / same language", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub lblitalic_Click(sender As Object, e As EventArgs) Handles lblitalic.Click
        Dim rtb As New RichTextBox

        If ActiveControl.Name = "docstxt" Then
            rtb = docstxt
        ElseIf ActiveControl.Name = "remarkstxt" Then
            rtb = remarkstxt
        ElseIf ActiveControl.Name = "desctxt" Then
            rtb = desctxt
        Else
            Exit Sub
        End If

        Try
            ' Works the same way as the bold toggle. Turning italic on replaces the whole style
            ' with Italic, so any bold is dropped.
            If rtb.SelectionFont.Italic Then 'selection font individual property is read only
                rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size,
                     FontStyle.Regular)
            Else
                rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size,
                     FontStyle.Italic)
            End If
        Catch ex As Exception
            MsgBox("Selection can be text only/small portion / same language", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub lblp_Click(sender As Object, e As EventArgs) Handles lblp.Click
        Dim rtb As New RichTextBox

        If ActiveControl.Name = "docstxt" Then
            rtb = docstxt
        ElseIf ActiveControl.Name = "remarkstxt" Then
            rtb = remarkstxt
        ElseIf ActiveControl.Name = "desctxt" Then
            rtb = desctxt
        Else
            Exit Sub
        End If
        Try
            ' The Font constructor without a style argument gives Regular, so enlarging, for
            ' example, bold 10-point text gives regular 11-point text.
            rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size + 1)
        Catch ex As Exception
            MsgBox("Selection can be text only/small portion / same language", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub lblm_Click(sender As Object, e As EventArgs) Handles lblm.Click
        Dim rtb As New RichTextBox

        If ActiveControl.Name = "docstxt" Then
            rtb = docstxt
        ElseIf ActiveControl.Name = "remarkstxt" Then
            rtb = remarkstxt
        ElseIf ActiveControl.Name = "desctxt" Then
            rtb = desctxt
        Else
            Exit Sub
        End If

        Try
            ' Shrinking a 1-point selection would ask for size 0, which the Font constructor
            ' rejects; that exception lands in the same Catch as a mixed selection.
            rtb.SelectionFont = New Font(rtb.SelectionFont.FontFamily, rtb.SelectionFont.Size - 1)
        Catch ex As Exception
            MsgBox("Selection can be text only/small portion / same language", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub lblbullet_Click(sender As Object, e As EventArgs) Handles lblbullet.Click
        ' Unlike the other toolbar handlers, this one has no Try, so it relies on a rich box being
        ' active.
        Dim rtb As RichTextBox = Nothing
        If ActiveControl.Name = "docstxt" Then
            rtb = docstxt
        ElseIf ActiveControl.Name = "remarkstxt" Then
            rtb = remarkstxt
        ElseIf ActiveControl.Name = "desctxt" Then
            rtb = desctxt
        Else
            Exit Sub
        End If

        ' Toggles bullets for the paragraphs that the selection touches in the chosen box.
        rtb.SelectionBullet = Not (rtb.SelectionBullet)
    End Sub
End Class
