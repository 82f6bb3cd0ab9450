<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLoginCoOL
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

    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoginCoOL))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.OK = New System.Windows.Forms.Button()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.chksaveuser = New System.Windows.Forms.CheckBox()
        Me.lblip = New System.Windows.Forms.Label()
        Me.lblappID = New System.Windows.Forms.Label()
        Me.btndemo = New System.Windows.Forms.Button()
        Me.Buttonreg = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Registerlbl = New System.Windows.Forms.Label()
        Me.Demolbl = New System.Windows.Forms.Label()
        Me.websitelbl = New System.Windows.Forms.Label()
        Me.updatelbl = New System.Windows.Forms.Label()
        Me.bloglbl = New System.Windows.Forms.Label()
        Me.Supportlbl = New System.Windows.Forms.Label()
        Me.loginLbl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UsernameLabel.Location = New System.Drawing.Point(379, 264)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(50, 13)
        Me.UsernameLabel.TabIndex = 1
        Me.UsernameLabel.Text = "&User ID"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UsernameLabel.Visible = False
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PasswordLabel.Location = New System.Drawing.Point(379, 251)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(61, 13)
        Me.PasswordLabel.TabIndex = 3
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PasswordLabel.Visible = False
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.BackColor = System.Drawing.Color.Gainsboro
        Me.UsernameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.UsernameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameTextBox.Location = New System.Drawing.Point(133, 192)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(142, 13)
        Me.UsernameTextBox.TabIndex = 2
        Me.UsernameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.BackColor = System.Drawing.Color.Gainsboro
        Me.PasswordTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PasswordTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PasswordTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextBox.Location = New System.Drawing.Point(133, 227)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8734)
        Me.PasswordTextBox.Size = New System.Drawing.Size(156, 13)
        Me.PasswordTextBox.TabIndex = 4
        Me.PasswordTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.IndianRed
        Me.OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK.FlatAppearance.BorderSize = 0
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Location = New System.Drawing.Point(312, 304)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(117, 19)
        Me.OK.TabIndex = 5
        Me.OK.Text = "Login"
        Me.OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OK.UseVisualStyleBackColor = False
        Me.OK.Visible = False
        '
        'lblVer
        '
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.Font = New System.Drawing.Font("Verdana", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.Gray
        Me.lblVer.Location = New System.Drawing.Point(417, 361)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(124, 10)
        Me.lblVer.TabIndex = 9
        Me.lblVer.Text = "Ver 1.01"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chksaveuser
        '
        Me.chksaveuser.AutoSize = True
        Me.chksaveuser.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chksaveuser.Location = New System.Drawing.Point(218, 250)
        Me.chksaveuser.Name = "chksaveuser"
        Me.chksaveuser.Size = New System.Drawing.Size(15, 14)
        Me.chksaveuser.TabIndex = 10
        Me.chksaveuser.UseVisualStyleBackColor = False
        '
        'lblip
        '
        Me.lblip.AutoSize = True
        Me.lblip.BackColor = System.Drawing.Color.Transparent
        Me.lblip.ForeColor = System.Drawing.Color.Azure
        Me.lblip.Location = New System.Drawing.Point(50, 11)
        Me.lblip.Name = "lblip"
        Me.lblip.Size = New System.Drawing.Size(48, 13)
        Me.lblip.TabIndex = 11
        Me.lblip.Text = "Your IP :"
        '
        'lblappID
        '
        Me.lblappID.AutoSize = True
        Me.lblappID.BackColor = System.Drawing.Color.Transparent
        Me.lblappID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblappID.ForeColor = System.Drawing.Color.Azure
        Me.lblappID.Location = New System.Drawing.Point(417, 9)
        Me.lblappID.Name = "lblappID"
        Me.lblappID.Size = New System.Drawing.Size(46, 13)
        Me.lblappID.TabIndex = 12
        Me.lblappID.Text = "App ID :"
        '
        'btndemo
        '
        Me.btndemo.BackColor = System.Drawing.Color.SkyBlue
        Me.btndemo.BackgroundImage = CType(resources.GetObject("btndemo.BackgroundImage"), System.Drawing.Image)
        Me.btndemo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndemo.Location = New System.Drawing.Point(320, 250)
        Me.btndemo.Name = "btndemo"
        Me.btndemo.Size = New System.Drawing.Size(100, 31)
        Me.btndemo.TabIndex = 15
        Me.btndemo.UseVisualStyleBackColor = False
        Me.btndemo.Visible = False
        '
        'Buttonreg
        '
        Me.Buttonreg.BackColor = System.Drawing.Color.Transparent
        Me.Buttonreg.BackgroundImage = CType(resources.GetObject("Buttonreg.BackgroundImage"), System.Drawing.Image)
        Me.Buttonreg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttonreg.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Buttonreg.Location = New System.Drawing.Point(363, 255)
        Me.Buttonreg.Name = "Buttonreg"
        Me.Buttonreg.Size = New System.Drawing.Size(100, 31)
        Me.Buttonreg.TabIndex = 16
        Me.Buttonreg.UseVisualStyleBackColor = False
        Me.Buttonreg.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(320, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 31)
        Me.Button1.TabIndex = 17
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SkyBlue
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Location = New System.Drawing.Point(334, 227)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 31)
        Me.Button2.TabIndex = 18
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(574, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 21)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Registerlbl
        '
        Me.Registerlbl.AutoSize = True
        Me.Registerlbl.BackColor = System.Drawing.Color.Transparent
        Me.Registerlbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Registerlbl.ForeColor = System.Drawing.Color.White
        Me.Registerlbl.Location = New System.Drawing.Point(62, 54)
        Me.Registerlbl.Name = "Registerlbl"
        Me.Registerlbl.Size = New System.Drawing.Size(46, 13)
        Me.Registerlbl.TabIndex = 20
        Me.Registerlbl.Text = "Register"
        '
        'Demolbl
        '
        Me.Demolbl.AutoSize = True
        Me.Demolbl.BackColor = System.Drawing.Color.Transparent
        Me.Demolbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Demolbl.ForeColor = System.Drawing.Color.White
        Me.Demolbl.Location = New System.Drawing.Point(147, 54)
        Me.Demolbl.Name = "Demolbl"
        Me.Demolbl.Size = New System.Drawing.Size(59, 13)
        Me.Demolbl.TabIndex = 21
        Me.Demolbl.Text = "Free Demo"
        '
        'websitelbl
        '
        Me.websitelbl.AutoSize = True
        Me.websitelbl.BackColor = System.Drawing.Color.Transparent
        Me.websitelbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.websitelbl.ForeColor = System.Drawing.Color.White
        Me.websitelbl.Location = New System.Drawing.Point(241, 54)
        Me.websitelbl.Name = "websitelbl"
        Me.websitelbl.Size = New System.Drawing.Size(46, 13)
        Me.websitelbl.TabIndex = 22
        Me.websitelbl.Text = "Website"
        '
        'updatelbl
        '
        Me.updatelbl.AutoSize = True
        Me.updatelbl.BackColor = System.Drawing.Color.Transparent
        Me.updatelbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.updatelbl.ForeColor = System.Drawing.Color.White
        Me.updatelbl.Location = New System.Drawing.Point(331, 54)
        Me.updatelbl.Name = "updatelbl"
        Me.updatelbl.Size = New System.Drawing.Size(42, 13)
        Me.updatelbl.TabIndex = 23
        Me.updatelbl.Text = "Update"
        '
        'bloglbl
        '
        Me.bloglbl.AutoSize = True
        Me.bloglbl.BackColor = System.Drawing.Color.Transparent
        Me.bloglbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bloglbl.ForeColor = System.Drawing.Color.White
        Me.bloglbl.Location = New System.Drawing.Point(414, 54)
        Me.bloglbl.Name = "bloglbl"
        Me.bloglbl.Size = New System.Drawing.Size(49, 13)
        Me.bloglbl.TabIndex = 24
        Me.bloglbl.Text = "   Blog    "
        '
        'Supportlbl
        '
        Me.Supportlbl.AutoSize = True
        Me.Supportlbl.BackColor = System.Drawing.Color.Transparent
        Me.Supportlbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Supportlbl.ForeColor = System.Drawing.Color.White
        Me.Supportlbl.Location = New System.Drawing.Point(501, 54)
        Me.Supportlbl.Name = "Supportlbl"
        Me.Supportlbl.Size = New System.Drawing.Size(44, 13)
        Me.Supportlbl.TabIndex = 25
        Me.Supportlbl.Text = "Support"
        '
        'loginLbl
        '
        Me.loginLbl.BackColor = System.Drawing.Color.Transparent
        Me.loginLbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.loginLbl.Location = New System.Drawing.Point(135, 275)
        Me.loginLbl.Name = "loginLbl"
        Me.loginLbl.Size = New System.Drawing.Size(147, 15)
        Me.loginLbl.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(119, 304)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Register"
        '
        'FrmLoginCoOL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(608, 406)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.loginLbl)
        Me.Controls.Add(Me.Supportlbl)
        Me.Controls.Add(Me.bloglbl)
        Me.Controls.Add(Me.updatelbl)
        Me.Controls.Add(Me.websitelbl)
        Me.Controls.Add(Me.Demolbl)
        Me.Controls.Add(Me.Registerlbl)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Buttonreg)
        Me.Controls.Add(Me.btndemo)
        Me.Controls.Add(Me.lblappID)
        Me.Controls.Add(Me.lblip)
        Me.Controls.Add(Me.chksaveuser)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.PasswordTextBox)
        Me.Controls.Add(Me.UsernameTextBox)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLoginCoOL"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Login"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents chksaveuser As System.Windows.Forms.CheckBox
    Friend WithEvents lblip As System.Windows.Forms.Label
    Friend WithEvents lblappID As System.Windows.Forms.Label
    Friend WithEvents btndemo As System.Windows.Forms.Button
    Friend WithEvents Buttonreg As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Registerlbl As System.Windows.Forms.Label
    Friend WithEvents Demolbl As System.Windows.Forms.Label
    Friend WithEvents websitelbl As System.Windows.Forms.Label
    Friend WithEvents updatelbl As System.Windows.Forms.Label
    Friend WithEvents bloglbl As System.Windows.Forms.Label
    Friend WithEvents Supportlbl As System.Windows.Forms.Label
    Friend WithEvents loginLbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
