<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcompInfo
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
        Me.compnametxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.add1txt = New System.Windows.Forms.TextBox()
        Me.add2txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.phonetxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.connstrtxt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.providertxt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.datapathtxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.taxregnotxt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.taxratetxt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.coinnametxt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.currencytxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.radioaddtax = New System.Windows.Forms.RadioButton()
        Me.radioincludetax = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.cmbtaxsystem = New System.Windows.Forms.ComboBox()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.compcodetxt = New System.Windows.Forms.TextBox()
        Me.chkdupproduct = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'compnametxt
        '
        Me.compnametxt.Location = New System.Drawing.Point(118, 42)
        Me.compnametxt.Margin = New System.Windows.Forms.Padding(4)
        Me.compnametxt.MaxLength = 50
        Me.compnametxt.Name = "compnametxt"
        Me.compnametxt.Size = New System.Drawing.Size(372, 23)
        Me.compnametxt.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(4, 46)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Comapny Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(4, 77)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Address"
        '
        'add1txt
        '
        Me.add1txt.Location = New System.Drawing.Point(118, 73)
        Me.add1txt.Margin = New System.Windows.Forms.Padding(4)
        Me.add1txt.MaxLength = 50
        Me.add1txt.Name = "add1txt"
        Me.add1txt.Size = New System.Drawing.Size(372, 23)
        Me.add1txt.TabIndex = 2
        '
        'add2txt
        '
        Me.add2txt.Location = New System.Drawing.Point(118, 104)
        Me.add2txt.Margin = New System.Windows.Forms.Padding(4)
        Me.add2txt.MaxLength = 50
        Me.add2txt.Name = "add2txt"
        Me.add2txt.Size = New System.Drawing.Size(372, 23)
        Me.add2txt.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(4, 139)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Phone, email"
        '
        'phonetxt
        '
        Me.phonetxt.Location = New System.Drawing.Point(118, 135)
        Me.phonetxt.Margin = New System.Windows.Forms.Padding(4)
        Me.phonetxt.MaxLength = 100
        Me.phonetxt.Name = "phonetxt"
        Me.phonetxt.Size = New System.Drawing.Size(372, 23)
        Me.phonetxt.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(507, 108)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Conn String *"
        '
        'connstrtxt
        '
        Me.connstrtxt.Location = New System.Drawing.Point(621, 104)
        Me.connstrtxt.Margin = New System.Windows.Forms.Padding(4)
        Me.connstrtxt.MaxLength = 255
        Me.connstrtxt.Multiline = True
        Me.connstrtxt.Name = "connstrtxt"
        Me.connstrtxt.Size = New System.Drawing.Size(355, 49)
        Me.connstrtxt.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(507, 76)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Provider *"
        '
        'providertxt
        '
        Me.providertxt.Location = New System.Drawing.Point(621, 72)
        Me.providertxt.Margin = New System.Windows.Forms.Padding(4)
        Me.providertxt.MaxLength = 255
        Me.providertxt.Name = "providertxt"
        Me.providertxt.Size = New System.Drawing.Size(355, 23)
        Me.providertxt.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(507, 44)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Data Path *"
        '
        'datapathtxt
        '
        Me.datapathtxt.Location = New System.Drawing.Point(621, 40)
        Me.datapathtxt.Margin = New System.Windows.Forms.Padding(4)
        Me.datapathtxt.MaxLength = 255
        Me.datapathtxt.Name = "datapathtxt"
        Me.datapathtxt.Size = New System.Drawing.Size(355, 23)
        Me.datapathtxt.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(4, 168)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Tax Reg No"
        '
        'taxregnotxt
        '
        Me.taxregnotxt.Location = New System.Drawing.Point(118, 166)
        Me.taxregnotxt.Margin = New System.Windows.Forms.Padding(4)
        Me.taxregnotxt.MaxLength = 20
        Me.taxregnotxt.Name = "taxregnotxt"
        Me.taxregnotxt.Size = New System.Drawing.Size(372, 23)
        Me.taxregnotxt.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(328, 262)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Tax Rate"
        '
        'taxratetxt
        '
        Me.taxratetxt.Location = New System.Drawing.Point(407, 259)
        Me.taxratetxt.Margin = New System.Windows.Forms.Padding(4)
        Me.taxratetxt.MaxLength = 5
        Me.taxratetxt.Name = "taxratetxt"
        Me.taxratetxt.Size = New System.Drawing.Size(83, 23)
        Me.taxratetxt.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(4, 263)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Tax System"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(327, 235)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Coin Name"
        '
        'coinnametxt
        '
        Me.coinnametxt.Location = New System.Drawing.Point(407, 232)
        Me.coinnametxt.Margin = New System.Windows.Forms.Padding(4)
        Me.coinnametxt.MaxLength = 15
        Me.coinnametxt.Name = "coinnametxt"
        Me.coinnametxt.Size = New System.Drawing.Size(83, 23)
        Me.coinnametxt.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(4, 233)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 17)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Currency"
        '
        'currencytxt
        '
        Me.currencytxt.Location = New System.Drawing.Point(118, 229)
        Me.currencytxt.Margin = New System.Windows.Forms.Padding(4)
        Me.currencytxt.MaxLength = 15
        Me.currencytxt.Name = "currencytxt"
        Me.currencytxt.Size = New System.Drawing.Size(124, 23)
        Me.currencytxt.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(4, 109)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Place"
        '
        'radioaddtax
        '
        Me.radioaddtax.AutoSize = True
        Me.radioaddtax.BackColor = System.Drawing.Color.Transparent
        Me.radioaddtax.Location = New System.Drawing.Point(267, 292)
        Me.radioaddtax.Margin = New System.Windows.Forms.Padding(4)
        Me.radioaddtax.Name = "radioaddtax"
        Me.radioaddtax.Size = New System.Drawing.Size(130, 21)
        Me.radioaddtax.TabIndex = 24
        Me.radioaddtax.Text = "Add Tax to Price"
        Me.radioaddtax.UseVisualStyleBackColor = False
        '
        'radioincludetax
        '
        Me.radioincludetax.AutoSize = True
        Me.radioincludetax.BackColor = System.Drawing.Color.Transparent
        Me.radioincludetax.Checked = True
        Me.radioincludetax.Location = New System.Drawing.Point(118, 290)
        Me.radioincludetax.Margin = New System.Windows.Forms.Padding(4)
        Me.radioincludetax.Name = "radioincludetax"
        Me.radioincludetax.Size = New System.Drawing.Size(141, 21)
        Me.radioincludetax.TabIndex = 24
        Me.radioincludetax.TabStop = True
        Me.radioincludetax.Text = "Price includes Tax"
        Me.radioincludetax.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 203)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 17)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "Country"
        '
        'cmbCountry
        '
        Me.cmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Items.AddRange(New Object() {"India", "UAE", "Qatar", "Saudi Arabia", "Kuwait", "Bahrain", "Oman", "Other"})
        Me.cmbCountry.Location = New System.Drawing.Point(118, 197)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(372, 24)
        Me.cmbCountry.TabIndex = 55
        '
        'cmbtaxsystem
        '
        Me.cmbtaxsystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtaxsystem.FormattingEnabled = True
        Me.cmbtaxsystem.Items.AddRange(New Object() {"OFF", "VAT", "GST"})
        Me.cmbtaxsystem.Location = New System.Drawing.Point(118, 259)
        Me.cmbtaxsystem.Name = "cmbtaxsystem"
        Me.cmbtaxsystem.Size = New System.Drawing.Size(124, 24)
        Me.cmbtaxsystem.TabIndex = 57
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(887, 307)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 23)
        Me.btnsave.TabIndex = 58
        Me.btnsave.Text = "&Save"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(507, 167)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(232, 17)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "*  leave empty to use default values"
        '
        'compcodetxt
        '
        Me.compcodetxt.Location = New System.Drawing.Point(407, 13)
        Me.compcodetxt.Margin = New System.Windows.Forms.Padding(4)
        Me.compcodetxt.MaxLength = 5
        Me.compcodetxt.Name = "compcodetxt"
        Me.compcodetxt.Size = New System.Drawing.Size(83, 23)
        Me.compcodetxt.TabIndex = 60
        '
        'chkdupproduct
        '
        Me.chkdupproduct.AutoSize = True
        Me.chkdupproduct.BackColor = System.Drawing.Color.Transparent
        Me.chkdupproduct.Location = New System.Drawing.Point(118, 336)
        Me.chkdupproduct.Name = "chkdupproduct"
        Me.chkdupproduct.Size = New System.Drawing.Size(239, 21)
        Me.chkdupproduct.TabIndex = 61
        Me.chkdupproduct.Text = "Allow Duplication in product name"
        Me.chkdupproduct.UseVisualStyleBackColor = False
        '
        'frmcompInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(988, 412)
        Me.Controls.Add(Me.chkdupproduct)
        Me.Controls.Add(Me.compcodetxt)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.cmbtaxsystem)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbCountry)
        Me.Controls.Add(Me.radioincludetax)
        Me.Controls.Add(Me.radioaddtax)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.taxratetxt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.coinnametxt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.currencytxt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.connstrtxt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.providertxt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.datapathtxt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.taxregnotxt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.phonetxt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.add2txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.add1txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.compnametxt)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmcompInfo"
        Me.Text = "Mhal Info"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents compnametxt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents add1txt As System.Windows.Forms.TextBox
    Friend WithEvents add2txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents phonetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents connstrtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents providertxt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents datapathtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents taxregnotxt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents taxratetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents coinnametxt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents currencytxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radioaddtax As System.Windows.Forms.RadioButton
    Friend WithEvents radioincludetax As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cmbtaxsystem As System.Windows.Forms.ComboBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents compcodetxt As System.Windows.Forms.TextBox
    Friend WithEvents chkdupproduct As System.Windows.Forms.CheckBox
End Class
