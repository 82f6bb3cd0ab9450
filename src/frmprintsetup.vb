''' <summary>
''' Printer setup of this PC, kept in the registry (SetRegistryKey) where the voucher and invoice
''' prints read it: RecPayPrinter and PrintHRecPay for receipts and payments, SaleInvPrinter,
''' PrintHSalesInv, SalePaperSize (0 half page, 1 full page, 2 thermal roll) and ThermalSize
''' (roll width) for sales invoices.
''' </summary>
Public Class frmprintsetup

    Private Sub frmprintsetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbRecPayPrinter.Items.Add(p)
            cmbSalePrinter.Items.Add(p)
        Next
        cmbRecPayPrinter.Text = GetRegistryKey("RecPayPrinter", "")
        chkHRecPay.Checked = GetRegistryKey("PrintHRecPay", "YES").ToUpper.Equals("YES")
        cmbSalePrinter.Text = GetRegistryKey("SaleInvPrinter", "")
        chkHSalesInv.Checked = GetRegistryKey("PrintHSalesInv", "YES").ToUpper.Equals("YES")
        cmbPaperSize.SelectedIndex = Val(GetRegistryKey("SalePaperSize", "0"))
        txtThermalSize.Text = GetRegistryKey("ThermalSize", "350")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Val(txtThermalSize.Text) < 100 Then
            MsgBox("A valid roll width is Required", MsgBoxStyle.Exclamation)
            txtThermalSize.Focus()
            Exit Sub
        End If
        SetRegistryKey("RecPayPrinter", cmbRecPayPrinter.Text)
        SetRegistryKey("PrintHRecPay", If(chkHRecPay.Checked, "YES", "NO"))
        SetRegistryKey("SaleInvPrinter", cmbSalePrinter.Text)
        SetRegistryKey("PrintHSalesInv", If(chkHSalesInv.Checked, "YES", "NO"))
        SetRegistryKey("SalePaperSize", cmbPaperSize.SelectedIndex.ToString)
        SetRegistryKey("ThermalSize", Val(txtThermalSize.Text).ToString)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
