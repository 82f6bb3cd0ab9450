<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVehMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nametxt = New System.Windows.Forms.TextBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnopenfolder = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.foldertxt = New System.Windows.Forms.TextBox()
        Me.btnfolder = New System.Windows.Forms.Button()
        Me.lbleg = New System.Windows.Forms.Label()
        Me.typecmb = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.addresstxt = New System.Windows.Forms.TextBox()
        Me.Modelcmb = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblreg = New System.Windows.Forms.Label()
        Me.RegNotxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mobiletxt = New System.Windows.Forms.TextBox()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panelentry.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Location = New System.Drawing.Point(5, 169)
        Me.dgEntry.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(985, 376)
        Me.dgEntry.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(248, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Name"
        '
        'Nametxt
        '
        Me.Nametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Nametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nametxt.Location = New System.Drawing.Point(297, 15)
        Me.Nametxt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Nametxt.MaxLength = 50
        Me.Nametxt.Name = "Nametxt"
        Me.Nametxt.Size = New System.Drawing.Size(321, 21)
        Me.Nametxt.TabIndex = 1
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInactive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInactive.Location = New System.Drawing.Point(544, 96)
        Me.chkInactive.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(75, 19)
        Me.chkInactive.TabIndex = 6
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        Me.chkInactive.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnopenfolder)
        Me.Panel1.Controls.Add(Me.btnImport)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.panelentry)
        Me.Panel1.Controls.Add(Me.btnnew)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnAbort)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(985, 163)
        Me.Panel1.TabIndex = 16
        '
        'btnopenfolder
        '
        Me.btnopenfolder.Location = New System.Drawing.Point(640, 132)
        Me.btnopenfolder.Name = "btnopenfolder"
        Me.btnopenfolder.Size = New System.Drawing.Size(146, 23)
        Me.btnopenfolder.TabIndex = 40
        Me.btnopenfolder.Text = "Open Folder"
        Me.btnopenfolder.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImport.Location = New System.Drawing.Point(887, 73)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnImport.Size = New System.Drawing.Size(85, 31)
        Me.btnImport.TabIndex = 88
        Me.btnImport.Text = "&Import"
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(908, 131)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 23)
        Me.Button1.TabIndex = 87
        Me.Button1.Text = "Excel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.btnCustSearch)
        Me.panelentry.Controls.Add(Me.foldertxt)
        Me.panelentry.Controls.Add(Me.btnfolder)
        Me.panelentry.Controls.Add(Me.lbleg)
        Me.panelentry.Controls.Add(Me.typecmb)
        Me.panelentry.Controls.Add(Me.Label13)
        Me.panelentry.Controls.Add(Me.Label7)
        Me.panelentry.Controls.Add(Me.addresstxt)
        Me.panelentry.Controls.Add(Me.Modelcmb)
        Me.panelentry.Controls.Add(Me.Label8)
        Me.panelentry.Controls.Add(Me.lblreg)
        Me.panelentry.Controls.Add(Me.RegNotxt)
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.mobiletxt)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.Nametxt)
        Me.panelentry.Controls.Add(Me.chkInactive)
        Me.panelentry.Location = New System.Drawing.Point(4, 9)
        Me.panelentry.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(793, 122)
        Me.panelentry.TabIndex = 86
        '
        'foldertxt
        '
        Me.foldertxt.Font = New System.Drawing.Font("Arial Narrow", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.foldertxt.Location = New System.Drawing.Point(636, 43)
        Me.foldertxt.Margin = New System.Windows.Forms.Padding(2)
        Me.foldertxt.MaxLength = 100
        Me.foldertxt.Multiline = True
        Me.foldertxt.Name = "foldertxt"
        Me.foldertxt.Size = New System.Drawing.Size(146, 76)
        Me.foldertxt.TabIndex = 39
        '
        'btnfolder
        '
        Me.btnfolder.Location = New System.Drawing.Point(636, 13)
        Me.btnfolder.Name = "btnfolder"
        Me.btnfolder.Size = New System.Drawing.Size(146, 23)
        Me.btnfolder.TabIndex = 38
        Me.btnfolder.Text = "Select Folder..."
        Me.btnfolder.UseVisualStyleBackColor = True
        '
        'lbleg
        '
        Me.lbleg.AutoSize = True
        Me.lbleg.Location = New System.Drawing.Point(248, 101)
        Me.lbleg.Name = "lbleg"
        Me.lbleg.Size = New System.Drawing.Size(299, 15)
        Me.lbleg.TabIndex = 37
        Me.lbleg.Text = "eg: KL-56-P-XXXX  Type NEW for new Vehicle"
        '
        'typecmb
        '
        Me.typecmb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.typecmb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.typecmb.DropDownHeight = 250
        Me.typecmb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.typecmb.FormattingEnabled = True
        Me.typecmb.IntegralHeight = False
        Me.typecmb.ItemHeight = 15
        Me.typecmb.Items.AddRange(New Object() {"MOTOR-TWO WHEELER", "MOTOR-PRIVATE CAR", "MOTOR-COMMERCIAL", "PROPERTY", "PERSONAL"})
        Me.typecmb.Location = New System.Drawing.Point(112, 67)
        Me.typecmb.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.typecmb.MaxLength = 30
        Me.typecmb.Name = "typecmb"
        Me.typecmb.Size = New System.Drawing.Size(213, 23)
        Me.typecmb.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 30)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Type of Vehicle / Insurance"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Address"
        '
        'addresstxt
        '
        Me.addresstxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.addresstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.addresstxt.Location = New System.Drawing.Point(112, 40)
        Me.addresstxt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.addresstxt.MaxLength = 50
        Me.addresstxt.Name = "addresstxt"
        Me.addresstxt.Size = New System.Drawing.Size(507, 21)
        Me.addresstxt.TabIndex = 2
        '
        'Modelcmb
        '
        Me.Modelcmb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Modelcmb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Modelcmb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modelcmb.FormattingEnabled = True
        Me.Modelcmb.IntegralHeight = False
        Me.Modelcmb.ItemHeight = 15
        Me.Modelcmb.Location = New System.Drawing.Point(384, 66)
        Me.Modelcmb.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Modelcmb.MaxLength = 40
        Me.Modelcmb.Name = "Modelcmb"
        Me.Modelcmb.Size = New System.Drawing.Size(235, 23)
        Me.Modelcmb.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(329, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Model"
        '
        'lblreg
        '
        Me.lblreg.AutoSize = True
        Me.lblreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblreg.Location = New System.Drawing.Point(4, 101)
        Me.lblreg.Name = "lblreg"
        Me.lblreg.Size = New System.Drawing.Size(81, 15)
        Me.lblreg.TabIndex = 18
        Me.lblreg.Text = "Veh Regn #"
        '
        'RegNotxt
        '
        Me.RegNotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegNotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegNotxt.Location = New System.Drawing.Point(111, 98)
        Me.RegNotxt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RegNotxt.MaxLength = 15
        Me.RegNotxt.Name = "RegNotxt"
        Me.RegNotxt.Size = New System.Drawing.Size(129, 21)
        Me.RegNotxt.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Contact #"
        '
        'mobiletxt
        '
        Me.mobiletxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.mobiletxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mobiletxt.Location = New System.Drawing.Point(112, 15)
        Me.mobiletxt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.mobiletxt.MaxLength = 15
        Me.mobiletxt.Name = "mobiletxt"
        Me.mobiletxt.Size = New System.Drawing.Size(129, 21)
        Me.mobiletxt.TabIndex = 0
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(801, 10)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(171, 31)
        Me.btnnew.TabIndex = 0
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(801, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(804, 133)
        Me.searchtxt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(99, 21)
        Me.searchtxt.TabIndex = 11
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(801, 41)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(171, 31)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAbort.Location = New System.Drawing.Point(801, 72)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(85, 31)
        Me.btnAbort.TabIndex = 8
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = My.Resources.Resources.search
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(86, 14)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnCustSearch.TabIndex = 248
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'frmVehMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 551)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmVehMaster"
        Me.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insurance Record"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelentry.ResumeLayout(False)
        Me.panelentry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As Button
    Friend WithEvents dgEntry As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Nametxt As TextBox
    Friend WithEvents chkInactive As CheckBox
    Friend WithEvents btnAbort As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents mobiletxt As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblreg As Label
    Friend WithEvents RegNotxt As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents searchtxt As TextBox
    Friend WithEvents Modelcmb As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents addresstxt As TextBox
    Friend WithEvents typecmb As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents btnnew As Button
    Friend WithEvents panelentry As Panel
    Friend WithEvents lbleg As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents btnfolder As Button
    Friend WithEvents foldertxt As TextBox
    Friend WithEvents btnopenfolder As Button
    Friend WithEvents btnCustSearch As Button
End Class
