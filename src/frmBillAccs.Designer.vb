<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillAccs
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nametxt = New System.Windows.Forms.TextBox()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panemain = New System.Windows.Forms.Panel()
        Me.Panelentry = New System.Windows.Forms.Panel()
        Me.btnAddGrp = New System.Windows.Forms.Button()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RegNotxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.phone2txt = New System.Windows.Forms.TextBox()
        Me.cmbbaltype = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblphone = New System.Windows.Forms.Label()
        Me.opBaltxt = New System.Windows.Forms.TextBox()
        Me.phonetxt = New System.Windows.Forms.TextBox()
        Me.lbladd = New System.Windows.Forms.Label()
        Me.addresstxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbacctype = New System.Windows.Forms.ComboBox()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmblisttype = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panemain.SuspendLayout()
        Me.Panelentry.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        Me.dgEntry.BackgroundColor = System.Drawing.Color.SeaGreen
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SeaGreen
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEntry.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.GridColor = System.Drawing.Color.PaleGreen
        Me.dgEntry.Location = New System.Drawing.Point(0, 203)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(902, 294)
        Me.dgEntry.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Acc Name"
        '
        'nametxt
        '
        Me.nametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.nametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nametxt.Location = New System.Drawing.Point(112, 34)
        Me.nametxt.MaxLength = 50
        Me.nametxt.Name = "nametxt"
        Me.nametxt.Size = New System.Drawing.Size(359, 23)
        Me.nametxt.TabIndex = 1
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.Color.YellowGreen
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAbort.Location = New System.Drawing.Point(670, 96)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(170, 31)
        Me.btnAbort.TabIndex = 8
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.YellowGreen
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.ImageList = Me.ImageList1
        Me.btnSave.Location = New System.Drawing.Point(670, 62)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(170, 31)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(113, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Accounts Configuration"
        '
        'Panemain
        '
        Me.Panemain.BackColor = System.Drawing.Color.SeaGreen
        Me.Panemain.Controls.Add(Me.Panelentry)
        Me.Panemain.Controls.Add(Me.btnnew)
        Me.Panemain.Controls.Add(Me.Label5)
        Me.Panemain.Controls.Add(Me.cmblisttype)
        Me.Panemain.Controls.Add(Me.Label11)
        Me.Panemain.Controls.Add(Me.searchtxt)
        Me.Panemain.Controls.Add(Me.Label3)
        Me.Panemain.Controls.Add(Me.btnSave)
        Me.Panemain.Controls.Add(Me.btnAbort)
        Me.Panemain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panemain.Location = New System.Drawing.Point(0, 0)
        Me.Panemain.Name = "Panemain"
        Me.Panemain.Size = New System.Drawing.Size(902, 203)
        Me.Panemain.TabIndex = 10
        '
        'Panelentry
        '
        Me.Panelentry.Controls.Add(Me.btnAddGrp)
        Me.Panelentry.Controls.Add(Me.chkInactive)
        Me.Panelentry.Controls.Add(Me.Label7)
        Me.Panelentry.Controls.Add(Me.RegNotxt)
        Me.Panelentry.Controls.Add(Me.Label4)
        Me.Panelentry.Controls.Add(Me.phone2txt)
        Me.Panelentry.Controls.Add(Me.cmbbaltype)
        Me.Panelentry.Controls.Add(Me.Label6)
        Me.Panelentry.Controls.Add(Me.lblphone)
        Me.Panelentry.Controls.Add(Me.opBaltxt)
        Me.Panelentry.Controls.Add(Me.phonetxt)
        Me.Panelentry.Controls.Add(Me.lbladd)
        Me.Panelentry.Controls.Add(Me.addresstxt)
        Me.Panelentry.Controls.Add(Me.Label1)
        Me.Panelentry.Controls.Add(Me.cmbacctype)
        Me.Panelentry.Controls.Add(Me.Label2)
        Me.Panelentry.Controls.Add(Me.nametxt)
        Me.Panelentry.Location = New System.Drawing.Point(5, 20)
        Me.Panelentry.Name = "Panelentry"
        Me.Panelentry.Size = New System.Drawing.Size(481, 173)
        Me.Panelentry.TabIndex = 85
        '
        'btnAddGrp
        '
        Me.btnAddGrp.BackColor = System.Drawing.Color.Transparent
        Me.btnAddGrp.BackgroundImage = My.Resources.Resources.plus
        Me.btnAddGrp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddGrp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddGrp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAddGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddGrp.Location = New System.Drawing.Point(430, 121)
        Me.btnAddGrp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAddGrp.Name = "btnAddGrp"
        Me.btnAddGrp.Size = New System.Drawing.Size(27, 23)
        Me.btnAddGrp.TabIndex = 38
        Me.btnAddGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddGrp.UseVisualStyleBackColor = False
        Me.btnAddGrp.Visible = False
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.Location = New System.Drawing.Point(334, 147)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(146, 21)
        Me.chkInactive.TabIndex = 37
        Me.chkInactive.Text = "Inactive Account"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 17)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Reg No"
        '
        'RegNotxt
        '
        Me.RegNotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegNotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegNotxt.Location = New System.Drawing.Point(112, 117)
        Me.RegNotxt.MaxLength = 30
        Me.RegNotxt.Name = "RegNotxt"
        Me.RegNotxt.Size = New System.Drawing.Size(156, 23)
        Me.RegNotxt.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(273, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 17)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Phone"
        '
        'phone2txt
        '
        Me.phone2txt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.phone2txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.phone2txt.Location = New System.Drawing.Point(335, 91)
        Me.phone2txt.MaxLength = 12
        Me.phone2txt.Name = "phone2txt"
        Me.phone2txt.Size = New System.Drawing.Size(136, 23)
        Me.phone2txt.TabIndex = 4
        '
        'cmbbaltype
        '
        Me.cmbbaltype.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbbaltype.FormattingEnabled = True
        Me.cmbbaltype.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.cmbbaltype.Location = New System.Drawing.Point(204, 147)
        Me.cmbbaltype.Name = "cmbbaltype"
        Me.cmbbaltype.Size = New System.Drawing.Size(63, 24)
        Me.cmbbaltype.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Op. Balance"
        '
        'lblphone
        '
        Me.lblphone.AutoSize = True
        Me.lblphone.BackColor = System.Drawing.Color.Transparent
        Me.lblphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblphone.Location = New System.Drawing.Point(11, 93)
        Me.lblphone.Name = "lblphone"
        Me.lblphone.Size = New System.Drawing.Size(80, 17)
        Me.lblphone.TabIndex = 15
        Me.lblphone.Text = "Mobile No"
        '
        'opBaltxt
        '
        Me.opBaltxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.opBaltxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opBaltxt.Location = New System.Drawing.Point(111, 147)
        Me.opBaltxt.MaxLength = 30
        Me.opBaltxt.Name = "opBaltxt"
        Me.opBaltxt.Size = New System.Drawing.Size(89, 23)
        Me.opBaltxt.TabIndex = 5
        '
        'phonetxt
        '
        Me.phonetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.phonetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.phonetxt.Location = New System.Drawing.Point(112, 91)
        Me.phonetxt.MaxLength = 12
        Me.phonetxt.Name = "phonetxt"
        Me.phonetxt.Size = New System.Drawing.Size(156, 23)
        Me.phonetxt.TabIndex = 3
        '
        'lbladd
        '
        Me.lbladd.AutoSize = True
        Me.lbladd.BackColor = System.Drawing.Color.Transparent
        Me.lbladd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbladd.Location = New System.Drawing.Point(11, 65)
        Me.lbladd.Name = "lbladd"
        Me.lbladd.Size = New System.Drawing.Size(67, 17)
        Me.lbladd.TabIndex = 13
        Me.lbladd.Text = "Address"
        '
        'addresstxt
        '
        Me.addresstxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.addresstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.addresstxt.Location = New System.Drawing.Point(112, 62)
        Me.addresstxt.MaxLength = 100
        Me.addresstxt.Name = "addresstxt"
        Me.addresstxt.Size = New System.Drawing.Size(359, 23)
        Me.addresstxt.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Under "
        '
        'cmbacctype
        '
        Me.cmbacctype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbacctype.FormattingEnabled = True
        Me.cmbacctype.Location = New System.Drawing.Point(112, 5)
        Me.cmbacctype.Name = "cmbacctype"
        Me.cmbacctype.Size = New System.Drawing.Size(359, 23)
        Me.cmbacctype.TabIndex = 0
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.Color.YellowGreen
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(670, 27)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(170, 31)
        Me.btnnew.TabIndex = 84
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(677, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Set Opening Cash Balance"
        Me.Label5.Visible = False
        '
        'cmblisttype
        '
        Me.cmblisttype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmblisttype.FormattingEnabled = True
        Me.cmblisttype.Location = New System.Drawing.Point(670, 136)
        Me.cmblisttype.Name = "cmblisttype"
        Me.cmblisttype.Size = New System.Drawing.Size(170, 23)
        Me.cmblisttype.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(670, 164)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 22)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(733, 164)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(107, 24)
        Me.searchtxt.TabIndex = 11
        '
        'frmBillAccs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 497)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panemain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBillAccs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounts Configuration"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panemain.ResumeLayout(False)
        Me.Panemain.PerformLayout()
        Me.Panelentry.ResumeLayout(False)
        Me.Panelentry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nametxt As System.Windows.Forms.TextBox
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panemain As System.Windows.Forms.Panel
    Friend WithEvents cmbacctype As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblphone As System.Windows.Forms.Label
    Friend WithEvents phonetxt As System.Windows.Forms.TextBox
    Friend WithEvents lbladd As System.Windows.Forms.Label
    Friend WithEvents addresstxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents opBaltxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbbaltype As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents cmblisttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents phone2txt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RegNotxt As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents Panelentry As System.Windows.Forms.Panel
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents btnAddGrp As System.Windows.Forms.Button
End Class
