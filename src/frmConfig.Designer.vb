<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.versiontxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.backtxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.buttontxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fonttxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.connecttxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.acctxt = New System.Windows.Forms.TextBox()
        Me.tool4txt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tool2txt = New System.Windows.Forms.TextBox()
        Me.tool3txt = New System.Windows.Forms.TextBox()
        Me.tool1txt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tool5txt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tool6txt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtInfoLeft = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtInfoTop = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.infobtcolourtxt = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(134, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'versiontxt
        '
        Me.versiontxt.Location = New System.Drawing.Point(134, 23)
        Me.versiontxt.Name = "versiontxt"
        Me.versiontxt.Size = New System.Drawing.Size(100, 20)
        Me.versiontxt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Version"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Back Colour"
        '
        'backtxt
        '
        Me.backtxt.Location = New System.Drawing.Point(134, 86)
        Me.backtxt.Name = "backtxt"
        Me.backtxt.Size = New System.Drawing.Size(100, 20)
        Me.backtxt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Button Colour"
        '
        'buttontxt
        '
        Me.buttontxt.Location = New System.Drawing.Point(134, 140)
        Me.buttontxt.Name = "buttontxt"
        Me.buttontxt.Size = New System.Drawing.Size(100, 20)
        Me.buttontxt.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Font Colour"
        '
        'fonttxt
        '
        Me.fonttxt.Location = New System.Drawing.Point(134, 112)
        Me.fonttxt.Name = "fonttxt"
        Me.fonttxt.Size = New System.Drawing.Size(100, 20)
        Me.fonttxt.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(627, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Disabled"
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(681, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 9
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(704, 59)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Sample 1", "sample 2"})
        Me.ComboBox1.Location = New System.Drawing.Point(664, 86)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(137, 286)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Apply colours"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(135, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Html Colur Code"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(545, 223)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(241, 97)
        Me.ListView1.TabIndex = 15
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(545, 114)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(240, 103)
        Me.DataGridView1.TabIndex = 16
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(594, 58)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(79, 19)
        Me.RadioButton1.TabIndex = 17
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Connect Back Colour"
        '
        'connecttxt
        '
        Me.connecttxt.Location = New System.Drawing.Point(134, 175)
        Me.connecttxt.Name = "connecttxt"
        Me.connecttxt.Size = New System.Drawing.Size(100, 20)
        Me.connecttxt.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Bill / Acc Back Colour"
        '
        'acctxt
        '
        Me.acctxt.Location = New System.Drawing.Point(134, 201)
        Me.acctxt.Name = "acctxt"
        Me.acctxt.Size = New System.Drawing.Size(100, 20)
        Me.acctxt.TabIndex = 20
        '
        'tool4txt
        '
        Me.tool4txt.Location = New System.Drawing.Point(396, 186)
        Me.tool4txt.Name = "tool4txt"
        Me.tool4txt.Size = New System.Drawing.Size(100, 20)
        Me.tool4txt.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(397, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Html Colur Code"
        '
        'tool2txt
        '
        Me.tool2txt.Location = New System.Drawing.Point(396, 130)
        Me.tool2txt.Name = "tool2txt"
        Me.tool2txt.Size = New System.Drawing.Size(100, 20)
        Me.tool2txt.TabIndex = 24
        '
        'tool3txt
        '
        Me.tool3txt.Location = New System.Drawing.Point(396, 158)
        Me.tool3txt.Name = "tool3txt"
        Me.tool3txt.Size = New System.Drawing.Size(100, 20)
        Me.tool3txt.TabIndex = 23
        '
        'tool1txt
        '
        Me.tool1txt.Location = New System.Drawing.Point(396, 104)
        Me.tool1txt.Name = "tool1txt"
        Me.tool1txt.Size = New System.Drawing.Size(100, 20)
        Me.tool1txt.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(263, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Toolbutton1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(263, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Toolbutton4"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(263, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Toolbutton3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(263, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Toolbutton2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(263, 216)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 13)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Toolbutton5 - billing home"
        '
        'tool5txt
        '
        Me.tool5txt.Location = New System.Drawing.Point(396, 212)
        Me.tool5txt.Name = "tool5txt"
        Me.tool5txt.Size = New System.Drawing.Size(100, 20)
        Me.tool5txt.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(263, 242)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Toolbutton6 - billing entry"
        '
        'tool6txt
        '
        Me.tool6txt.Location = New System.Drawing.Point(396, 238)
        Me.tool6txt.Name = "tool6txt"
        Me.tool6txt.Size = New System.Drawing.Size(100, 20)
        Me.tool6txt.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(263, 308)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Info Button Left"
        '
        'txtInfoLeft
        '
        Me.txtInfoLeft.Location = New System.Drawing.Point(396, 305)
        Me.txtInfoLeft.Name = "txtInfoLeft"
        Me.txtInfoLeft.Size = New System.Drawing.Size(100, 20)
        Me.txtInfoLeft.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(263, 334)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 13)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Info Button Top"
        '
        'txtInfoTop
        '
        Me.txtInfoTop.Location = New System.Drawing.Point(396, 331)
        Me.txtInfoTop.Name = "txtInfoTop"
        Me.txtInfoTop.Size = New System.Drawing.Size(100, 20)
        Me.txtInfoTop.TabIndex = 37
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(263, 286)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "Info Button Colour"
        '
        'infobtcolourtxt
        '
        Me.infobtcolourtxt.Location = New System.Drawing.Point(396, 279)
        Me.infobtcolourtxt.Name = "infobtcolourtxt"
        Me.infobtcolourtxt.Size = New System.Drawing.Size(100, 20)
        Me.infobtcolourtxt.TabIndex = 39
        '
        'frmConf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(931, 363)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.infobtcolourtxt)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtInfoTop)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtInfoLeft)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tool6txt)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.tool5txt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.tool4txt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tool2txt)
        Me.Controls.Add(Me.tool3txt)
        Me.Controls.Add(Me.tool1txt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.acctxt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.connecttxt)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fonttxt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.buttontxt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.backtxt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.versiontxt)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "frmConf"
        Me.Text = "Settings"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents versiontxt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents backtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents buttontxt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fonttxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents connecttxt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents acctxt As System.Windows.Forms.TextBox
    Friend WithEvents tool4txt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tool2txt As System.Windows.Forms.TextBox
    Friend WithEvents tool3txt As System.Windows.Forms.TextBox
    Friend WithEvents tool1txt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tool5txt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tool6txt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtInfoLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtInfoTop As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents infobtcolourtxt As System.Windows.Forms.TextBox
End Class
