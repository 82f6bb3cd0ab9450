<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmprintsetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbRecPayPrinter = New System.Windows.Forms.ComboBox()
        Me.chkHRecPay = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSalePrinter = New System.Windows.Forms.ComboBox()
        Me.chkHSalesInv = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbPaperSize = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtThermalSize = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 20)
        Me.Label1.Text = "Receipt / Payment Printer"
        '
        'cmbRecPayPrinter
        '
        Me.cmbRecPayPrinter.Location = New System.Drawing.Point(190, 12)
        Me.cmbRecPayPrinter.Name = "cmbRecPayPrinter"
        Me.cmbRecPayPrinter.Size = New System.Drawing.Size(250, 21)
        Me.cmbRecPayPrinter.TabIndex = 0
        '
        'chkHRecPay
        '
        Me.chkHRecPay.Location = New System.Drawing.Point(190, 40)
        Me.chkHRecPay.Name = "chkHRecPay"
        Me.chkHRecPay.Size = New System.Drawing.Size(250, 20)
        Me.chkHRecPay.TabIndex = 1
        Me.chkHRecPay.Text = "Print company heading"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 20)
        Me.Label2.Text = "Sales Invoice Printer"
        '
        'cmbSalePrinter
        '
        Me.cmbSalePrinter.Location = New System.Drawing.Point(190, 72)
        Me.cmbSalePrinter.Name = "cmbSalePrinter"
        Me.cmbSalePrinter.Size = New System.Drawing.Size(250, 21)
        Me.cmbSalePrinter.TabIndex = 2
        '
        'chkHSalesInv
        '
        Me.chkHSalesInv.Location = New System.Drawing.Point(190, 100)
        Me.chkHSalesInv.Name = "chkHSalesInv"
        Me.chkHSalesInv.Size = New System.Drawing.Size(250, 20)
        Me.chkHSalesInv.TabIndex = 3
        Me.chkHSalesInv.Text = "Print company heading"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 20)
        Me.Label3.Text = "Invoice Paper"
        '
        'cmbPaperSize
        '
        Me.cmbPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaperSize.Items.AddRange(New Object() {"Half page", "Full page", "Thermal roll"})
        Me.cmbPaperSize.Location = New System.Drawing.Point(190, 127)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(150, 21)
        Me.cmbPaperSize.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 20)
        Me.Label4.Text = "Thermal roll width"
        '
        'txtThermalSize
        '
        Me.txtThermalSize.Location = New System.Drawing.Point(190, 157)
        Me.txtThermalSize.Name = "txtThermalSize"
        Me.txtThermalSize.Size = New System.Drawing.Size(80, 20)
        Me.txtThermalSize.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(270, 195)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(360, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmprintsetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 240)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbRecPayPrinter)
        Me.Controls.Add(Me.chkHRecPay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbSalePrinter)
        Me.Controls.Add(Me.chkHSalesInv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbPaperSize)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtThermalSize)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmprintsetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbRecPayPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents chkHRecPay As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSalePrinter As System.Windows.Forms.ComboBox
    Friend WithEvents chkHSalesInv As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtThermalSize As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
