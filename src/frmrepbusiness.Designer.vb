<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmrepbusiness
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
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dtpto = New System.Windows.Forms.DateTimePicker()
        Me.Dtpfrom = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnattn = New System.Windows.Forms.Button()
        Me.chkfilter = New System.Windows.Forms.CheckBox()
        Me.cmbusers = New System.Windows.Forms.ComboBox()
        Me.chkOpBal = New System.Windows.Forms.CheckBox()
        Me.chkSummary = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(250, 40)
        Me.Button4.TabIndex = 225
        Me.Button4.Text = "Customer Register"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(0, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(250, 40)
        Me.Button3.TabIndex = 224
        Me.Button3.Text = "Billing Summary"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(30, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 15)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "To"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 15)
        Me.Label7.TabIndex = 222
        Me.Label7.Text = "From"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(0, 80)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(250, 41)
        Me.Button1.TabIndex = 215
        Me.Button1.Text = "Billing Report"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dtpto
        '
        Me.dtpto.CustomFormat = "dd/MMM/yyyy"
        Me.dtpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpto.Location = New System.Drawing.Point(103, 44)
        Me.dtpto.Name = "dtpto"
        Me.dtpto.Size = New System.Drawing.Size(141, 21)
        Me.dtpto.TabIndex = 11
        '
        'Dtpfrom
        '
        Me.Dtpfrom.CustomFormat = "dd/MMM/yyyy"
        Me.Dtpfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtpfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtpfrom.Location = New System.Drawing.Point(103, 17)
        Me.Dtpfrom.Name = "Dtpfrom"
        Me.Dtpfrom.Size = New System.Drawing.Size(141, 21)
        Me.Dtpfrom.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.btnattn)
        Me.Panel1.Controls.Add(Me.chkfilter)
        Me.Panel1.Controls.Add(Me.cmbusers)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Location = New System.Drawing.Point(26, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 255)
        Me.Panel1.TabIndex = 228
        '
        'btnattn
        '
        Me.btnattn.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnattn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnattn.Location = New System.Drawing.Point(0, 121)
        Me.btnattn.Name = "btnattn"
        Me.btnattn.Size = New System.Drawing.Size(250, 41)
        Me.btnattn.TabIndex = 229
        Me.btnattn.Text = "Attendance Report"
        Me.btnattn.UseVisualStyleBackColor = True
        '
        'chkfilter
        '
        Me.chkfilter.AutoSize = True
        Me.chkfilter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfilter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkfilter.Location = New System.Drawing.Point(0, 215)
        Me.chkfilter.Name = "chkfilter"
        Me.chkfilter.Size = New System.Drawing.Size(250, 17)
        Me.chkfilter.TabIndex = 228
        Me.chkfilter.Text = "Filter Report by User"
        Me.chkfilter.UseVisualStyleBackColor = True
        '
        'cmbusers
        '
        Me.cmbusers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbusers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbusers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmbusers.DropDownHeight = 316
        Me.cmbusers.Enabled = False
        Me.cmbusers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbusers.FormattingEnabled = True
        Me.cmbusers.IntegralHeight = False
        Me.cmbusers.ItemHeight = 15
        Me.cmbusers.Location = New System.Drawing.Point(0, 232)
        Me.cmbusers.MaxLength = 50
        Me.cmbusers.Name = "cmbusers"
        Me.cmbusers.Size = New System.Drawing.Size(250, 23)
        Me.cmbusers.TabIndex = 227
        '
        'chkOpBal
        '
        Me.chkOpBal.AutoSize = True
        Me.chkOpBal.Checked = True
        Me.chkOpBal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpBal.Location = New System.Drawing.Point(33, 55)
        Me.chkOpBal.Name = "chkOpBal"
        Me.chkOpBal.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.chkOpBal.Size = New System.Drawing.Size(138, 37)
        Me.chkOpBal.TabIndex = 228
        Me.chkOpBal.Text = "Show Opening Balance"
        Me.chkOpBal.UseVisualStyleBackColor = True
        Me.chkOpBal.Visible = False
        '
        'chkSummary
        '
        Me.chkSummary.AutoSize = True
        Me.chkSummary.Location = New System.Drawing.Point(125, 75)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(91, 17)
        Me.chkSummary.TabIndex = 229
        Me.chkSummary.Text = "Summary only"
        Me.chkSummary.UseVisualStyleBackColor = True
        Me.chkSummary.Visible = False
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(0, 162)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 40)
        Me.Button2.TabIndex = 230
        Me.Button2.Text = "AEPS Report"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmrepbusiness
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 399)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkSummary)
        Me.Controls.Add(Me.chkOpBal)
        Me.Controls.Add(Me.dtpto)
        Me.Controls.Add(Me.Dtpfrom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmrepbusiness"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtpfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkOpBal As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummary As System.Windows.Forms.CheckBox
    Friend WithEvents cmbusers As System.Windows.Forms.ComboBox
    Friend WithEvents chkfilter As System.Windows.Forms.CheckBox
    Friend WithEvents btnattn As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
