<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmpopDet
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmpopDet))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.desctxt = New System.Windows.Forms.RichTextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.docstxt = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.chargestxt = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.vidhead3txt = New System.Windows.Forms.TextBox()
        Me.vidhead2txt = New System.Windows.Forms.TextBox()
        Me.vidhead1txt = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.vidurltxt3 = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.vidurltxt2 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.vidurltxt = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.remarkstxt = New System.Windows.Forms.RichTextBox()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblitalic = New System.Windows.Forms.Label()
        Me.lblp = New System.Windows.Forms.Label()
        Me.lblm = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblbullet = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1007, 494)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.desctxt)
        Me.TabPage7.ImageIndex = 3
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(999, 465)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Description"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'desctxt
        '
        Me.desctxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.desctxt.Font = New System.Drawing.Font("Segoe UI Emoji", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desctxt.Location = New System.Drawing.Point(3, 3)
        Me.desctxt.Name = "desctxt"
        Me.desctxt.Size = New System.Drawing.Size(993, 459)
        Me.desctxt.TabIndex = 1
        Me.desctxt.Text = ""
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.MistyRose
        Me.TabPage1.Controls.Add(Me.docstxt)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.ImageIndex = 2
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(999, 465)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Documents"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'docstxt
        '
        Me.docstxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docstxt.Font = New System.Drawing.Font("Segoe UI Emoji", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.docstxt.Location = New System.Drawing.Point(3, 3)
        Me.docstxt.Name = "docstxt"
        Me.docstxt.Size = New System.Drawing.Size(993, 442)
        Me.docstxt.TabIndex = 0
        Me.docstxt.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(3, 445)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Print"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.chargestxt)
        Me.TabPage8.ImageIndex = 1
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(999, 465)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Charges"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'chargestxt
        '
        Me.chargestxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chargestxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chargestxt.Location = New System.Drawing.Point(3, 3)
        Me.chargestxt.MaxLength = 255
        Me.chargestxt.Multiline = True
        Me.chargestxt.Name = "chargestxt"
        Me.chargestxt.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.chargestxt.Size = New System.Drawing.Size(993, 459)
        Me.chargestxt.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPage3.Controls.Add(Me.vidhead3txt)
        Me.TabPage3.Controls.Add(Me.vidhead2txt)
        Me.TabPage3.Controls.Add(Me.vidhead1txt)
        Me.TabPage3.Controls.Add(Me.PictureBox4)
        Me.TabPage3.Controls.Add(Me.vidurltxt3)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.vidurltxt2)
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.vidurltxt)
        Me.TabPage3.ImageIndex = 4
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(999, 465)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Video"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'vidhead3txt
        '
        Me.vidhead3txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vidhead3txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vidhead3txt.Location = New System.Drawing.Point(59, 244)
        Me.vidhead3txt.MaxLength = 255
        Me.vidhead3txt.Multiline = True
        Me.vidhead3txt.Name = "vidhead3txt"
        Me.vidhead3txt.Size = New System.Drawing.Size(736, 27)
        Me.vidhead3txt.TabIndex = 8
        '
        'vidhead2txt
        '
        Me.vidhead2txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vidhead2txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vidhead2txt.Location = New System.Drawing.Point(59, 140)
        Me.vidhead2txt.MaxLength = 255
        Me.vidhead2txt.Multiline = True
        Me.vidhead2txt.Name = "vidhead2txt"
        Me.vidhead2txt.Size = New System.Drawing.Size(736, 27)
        Me.vidhead2txt.TabIndex = 7
        '
        'vidhead1txt
        '
        Me.vidhead1txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vidhead1txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vidhead1txt.Location = New System.Drawing.Point(59, 40)
        Me.vidhead1txt.MaxLength = 255
        Me.vidhead1txt.Multiline = True
        Me.vidhead1txt.Name = "vidhead1txt"
        Me.vidhead1txt.Size = New System.Drawing.Size(736, 27)
        Me.vidhead1txt.TabIndex = 6
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(801, 244)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 27)
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'vidurltxt3
        '
        Me.vidurltxt3.Location = New System.Drawing.Point(57, 277)
        Me.vidurltxt3.Multiline = True
        Me.vidurltxt3.Name = "vidurltxt3"
        Me.vidurltxt3.Size = New System.Drawing.Size(784, 42)
        Me.vidurltxt3.TabIndex = 4
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(801, 140)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 27)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'vidurltxt2
        '
        Me.vidurltxt2.Location = New System.Drawing.Point(57, 173)
        Me.vidurltxt2.Multiline = True
        Me.vidurltxt2.Name = "vidurltxt2"
        Me.vidurltxt2.Size = New System.Drawing.Size(784, 42)
        Me.vidurltxt2.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(801, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 27)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'vidurltxt
        '
        Me.vidurltxt.Location = New System.Drawing.Point(57, 73)
        Me.vidurltxt.Multiline = True
        Me.vidurltxt.Name = "vidurltxt"
        Me.vidurltxt.Size = New System.Drawing.Size(784, 42)
        Me.vidurltxt.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.SeaShell
        Me.TabPage2.Controls.Add(Me.remarkstxt)
        Me.TabPage2.ImageIndex = 0
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(999, 465)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Remarks"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'remarkstxt
        '
        Me.remarkstxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.remarkstxt.Font = New System.Drawing.Font("Segoe UI Emoji", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remarkstxt.Location = New System.Drawing.Point(3, 3)
        Me.remarkstxt.MaxLength = 5000
        Me.remarkstxt.Name = "remarkstxt"
        Me.remarkstxt.Size = New System.Drawing.Size(993, 459)
        Me.remarkstxt.TabIndex = 1
        Me.remarkstxt.Text = ""
        '
        'lblSave
        '
        Me.lblSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSave.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSave.Location = New System.Drawing.Point(0, 494)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(1007, 24)
        Me.lblSave.TabIndex = 1
        Me.lblSave.Text = "Save"
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.MistyRose
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(679, 355)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Documents Required"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(7, 28)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(663, 319)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.SeaShell
        Me.TabPage5.Controls.Add(Me.TextBox2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(679, 355)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Charges and Remarks"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 24)
        Me.TextBox2.MaxLength = 255
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(663, 324)
        Me.TextBox2.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.PapayaWhip
        Me.TabPage6.Controls.Add(Me.PictureBox2)
        Me.TabPage6.Controls.Add(Me.TextBox3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(679, 355)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Video"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(205, 130)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(195, 119)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(36, 21)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(611, 42)
        Me.TextBox3.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(408, 497)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "B"
        '
        'lblitalic
        '
        Me.lblitalic.AutoSize = True
        Me.lblitalic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblitalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblitalic.Location = New System.Drawing.Point(441, 497)
        Me.lblitalic.Name = "lblitalic"
        Me.lblitalic.Size = New System.Drawing.Size(14, 19)
        Me.lblitalic.TabIndex = 3
        Me.lblitalic.Text = "I"
        '
        'lblp
        '
        Me.lblp.AutoSize = True
        Me.lblp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblp.Location = New System.Drawing.Point(515, 497)
        Me.lblp.Name = "lblp"
        Me.lblp.Size = New System.Drawing.Size(19, 19)
        Me.lblp.TabIndex = 4
        Me.lblp.Text = "+"
        '
        'lblm
        '
        Me.lblm.AutoSize = True
        Me.lblm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblm.Location = New System.Drawing.Point(542, 497)
        Me.lblm.Name = "lblm"
        Me.lblm.Size = New System.Drawing.Size(16, 19)
        Me.lblm.TabIndex = 5
        Me.lblm.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(472, 500)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Size"
        '
        'lblbullet
        '
        Me.lblbullet.AutoSize = True
        Me.lblbullet.Location = New System.Drawing.Point(574, 500)
        Me.lblbullet.Name = "lblbullet"
        Me.lblbullet.Size = New System.Drawing.Size(14, 13)
        Me.lblbullet.TabIndex = 7
        Me.lblbullet.Text = "➧"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "unchecked-paper.png")
        Me.ImageList1.Images.SetKeyName(1, "rupee.png")
        Me.ImageList1.Images.SetKeyName(2, "documents.png")
        Me.ImageList1.Images.SetKeyName(3, "google-docs.png")
        Me.ImageList1.Images.SetKeyName(4, "play-button.png")
        '
        'frmpopDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 518)
        Me.Controls.Add(Me.lblbullet)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblm)
        Me.Controls.Add(Me.lblp)
        Me.Controls.Add(Me.lblitalic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmpopDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detailed Info"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents docstxt As System.Windows.Forms.RichTextBox
    Friend WithEvents remarkstxt As System.Windows.Forms.RichTextBox
    Friend WithEvents vidurltxt As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents desctxt As System.Windows.Forms.RichTextBox
    Friend WithEvents chargestxt As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents vidurltxt2 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents vidurltxt3 As System.Windows.Forms.TextBox
    Friend WithEvents vidhead3txt As System.Windows.Forms.TextBox
    Friend WithEvents vidhead2txt As System.Windows.Forms.TextBox
    Friend WithEvents vidhead1txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblitalic As System.Windows.Forms.Label
    Friend WithEvents lblp As System.Windows.Forms.Label
    Friend WithEvents lblm As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblbullet As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
