Imports System.Drawing.Printing

''' <summary>
''' Print previews through the printer the print setup saves. The printer is the CUPS queue "PDF"
''' that .ci/run adds (cups, printer-driver-cups-pdf).
''' </summary>
Public Class PrintTests
    Private ReadOnly Property F As Global.BriteVo.My.MyProject.MyForms
        Get
            Return Global.BriteVo.My.MyProject.Forms
        End Get
    End Property

    <Fact>
    Public Sub ReceiptPreviewDrawsItsPagesOnTheSavedPrinter()
        ' The test cannot pass without that queue, so it stops first with a message saying what
        ' must be running.
        Assert.True(PrinterSettings.InstalledPrinters.Cast(Of String).Contains("PDF"), "No CUPS printer ""PDF"": the print service (cupsd) with the queue of .ci/run is needed")
        AccountsWindow.SignIn()
        ' Stores the printer choice that the receipt print reads; the document's PrinterName is
        ' checked against it at the end.
        SetRegistryKey("RecPayPrinter", "PDF")
        RunSQLcmd("insert into Receipts (Entry_no,Voucher_no,Entry_Date,Acc_no,Amount,pay_type,pay_mode) values (1,'R0001',#12/02/2026#,12,1250,0,0)")
        F.frmHome.tsReceipts.PerformClick()
        Dim rec = F.frmHome.MdiChildren.OfType(Of frmReceipt).Last()
        rec.CheckNload(1, "")

        ' The document is a private field of the form, so it is read by reflection in order to
        ' count its PrintPage events.
        Dim doc = CType(GetType(frmReceipt).GetField("_doctoprint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(rec), PrintDocument)
        Dim pages As Integer = 0
        AddHandler doc.PrintPage, Sub(s, e) pages += 1
        ' btnPrint shows the preview modally and blocks here. The timer keeps ticking in that
        ' modal loop and closes the visible preview once a page has been drawn, or after 100 ticks
        ' of 50 ms (about 5 s), so the test cannot hang.
        Dim tm As New Timer With {.Interval = 50}, ticks As Integer = 0
        AddHandler tm.Tick, Sub()
                                Dim pv = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault(Function(x) x.Visible)
                                ticks += 1
                                If pv Is Nothing OrElse (pages = 0 AndAlso ticks < 100) Then Exit Sub
                                tm.Stop()
                                pv.Close()
                            End Sub
        tm.Start()
        rec.btnPrint.PerformClick()
        tm.Stop()
        Assert.Empty(MsgBoxes.Said.Where(Function(m) m.Contains("Printer")))
        Assert.Equal("PDF", doc.PrinterSettings.PrinterName)
        Assert.Equal(1, pages)
    End Sub
End Class
