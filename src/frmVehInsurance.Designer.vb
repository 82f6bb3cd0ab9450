<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVehInsurance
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Remarkstxt = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.notestxt = New System.Windows.Forms.TextBox()
        Me.Pointtxt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Commntxt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpExpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DtpissueDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Totaltxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Gsttxt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TPtxt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ODtxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NCBcmb = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.policytypecmb = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.policynotxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Insurercmb = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelentry.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicle.Location = New System.Drawing.Point(14, 9)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(61, 17)
        Me.lblVehicle.TabIndex = 0
        Me.lblVehicle.Text = "Vehicle"
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntry.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgEntry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Location = New System.Drawing.Point(0, 159)
        Me.dgEntry.Margin = New System.Windows.Forms.Padding(2)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(888, 249)
        Me.dgEntry.TabIndex = 2
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.Label15)
        Me.panelentry.Controls.Add(Me.Remarkstxt)
        Me.panelentry.Controls.Add(Me.Label14)
        Me.panelentry.Controls.Add(Me.notestxt)
        Me.panelentry.Controls.Add(Me.Pointtxt)
        Me.panelentry.Controls.Add(Me.Label12)
        Me.panelentry.Controls.Add(Me.Commntxt)
        Me.panelentry.Controls.Add(Me.Label13)
        Me.panelentry.Controls.Add(Me.dtpExpDate)
        Me.panelentry.Controls.Add(Me.Label11)
        Me.panelentry.Controls.Add(Me.dtpStartDate)
        Me.panelentry.Controls.Add(Me.Label10)
        Me.panelentry.Controls.Add(Me.DtpissueDate)
        Me.panelentry.Controls.Add(Me.Label9)
        Me.panelentry.Controls.Add(Me.Totaltxt)
        Me.panelentry.Controls.Add(Me.Label8)
        Me.panelentry.Controls.Add(Me.Gsttxt)
        Me.panelentry.Controls.Add(Me.Label7)
        Me.panelentry.Controls.Add(Me.TPtxt)
        Me.panelentry.Controls.Add(Me.Label6)
        Me.panelentry.Controls.Add(Me.ODtxt)
        Me.panelentry.Controls.Add(Me.Label5)
        Me.panelentry.Controls.Add(Me.NCBcmb)
        Me.panelentry.Controls.Add(Me.Label4)
        Me.panelentry.Controls.Add(Me.policytypecmb)
        Me.panelentry.Controls.Add(Me.Label3)
        Me.panelentry.Controls.Add(Me.policynotxt)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.Insurercmb)
        Me.panelentry.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelentry.Enabled = False
        Me.panelentry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelentry.Location = New System.Drawing.Point(0, 42)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(888, 117)
        Me.panelentry.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 89)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 15)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Agent"
        '
        'Remarkstxt
        '
        Me.Remarkstxt.Location = New System.Drawing.Point(100, 89)
        Me.Remarkstxt.MaxLength = 20
        Me.Remarkstxt.Name = "Remarkstxt"
        Me.Remarkstxt.Size = New System.Drawing.Size(222, 21)
        Me.Remarkstxt.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(467, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 15)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Notes"
        '
        'notestxt
        '
        Me.notestxt.Location = New System.Drawing.Point(517, 87)
        Me.notestxt.MaxLength = 100
        Me.notestxt.Name = "notestxt"
        Me.notestxt.Size = New System.Drawing.Size(355, 21)
        Me.notestxt.TabIndex = 14
        '
        'Pointtxt
        '
        Me.Pointtxt.Location = New System.Drawing.Point(799, 64)
        Me.Pointtxt.MaxLength = 10
        Me.Pointtxt.Name = "Pointtxt"
        Me.Pointtxt.Size = New System.Drawing.Size(73, 21)
        Me.Pointtxt.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(707, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 15)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Point"
        '
        'Commntxt
        '
        Me.Commntxt.Location = New System.Drawing.Point(799, 40)
        Me.Commntxt.MaxLength = 10
        Me.Commntxt.Name = "Commntxt"
        Me.Commntxt.Size = New System.Drawing.Size(73, 21)
        Me.Commntxt.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(707, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 15)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Commission"
        '
        'dtpExpDate
        '
        Me.dtpExpDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpExpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpExpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpDate.Location = New System.Drawing.Point(558, 61)
        Me.dtpExpDate.Name = "dtpExpDate"
        Me.dtpExpDate.Size = New System.Drawing.Size(130, 21)
        Me.dtpExpDate.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(466, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Expiry Date"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.Location = New System.Drawing.Point(558, 35)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(130, 21)
        Me.dtpStartDate.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(467, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Start Date"
        '
        'DtpissueDate
        '
        Me.DtpissueDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtpissueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpissueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpissueDate.Location = New System.Drawing.Point(558, 11)
        Me.DtpissueDate.Name = "DtpissueDate"
        Me.DtpissueDate.Size = New System.Drawing.Size(130, 21)
        Me.DtpissueDate.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(466, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 15)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Issue Date"
        '
        'Totaltxt
        '
        Me.Totaltxt.Location = New System.Drawing.Point(382, 87)
        Me.Totaltxt.MaxLength = 10
        Me.Totaltxt.Name = "Totaltxt"
        Me.Totaltxt.ReadOnly = True
        Me.Totaltxt.Size = New System.Drawing.Size(73, 21)
        Me.Totaltxt.TabIndex = 7
        Me.Totaltxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(328, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Total"
        '
        'Gsttxt
        '
        Me.Gsttxt.Location = New System.Drawing.Point(382, 62)
        Me.Gsttxt.MaxLength = 10
        Me.Gsttxt.Name = "Gsttxt"
        Me.Gsttxt.Size = New System.Drawing.Size(73, 21)
        Me.Gsttxt.TabIndex = 6
        Me.Gsttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(328, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "GST"
        '
        'TPtxt
        '
        Me.TPtxt.Location = New System.Drawing.Point(382, 37)
        Me.TPtxt.MaxLength = 10
        Me.TPtxt.Name = "TPtxt"
        Me.TPtxt.Size = New System.Drawing.Size(73, 21)
        Me.TPtxt.TabIndex = 5
        Me.TPtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(328, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "TP"
        '
        'ODtxt
        '
        Me.ODtxt.Location = New System.Drawing.Point(382, 12)
        Me.ODtxt.MaxLength = 10
        Me.ODtxt.Name = "ODtxt"
        Me.ODtxt.Size = New System.Drawing.Size(73, 21)
        Me.ODtxt.TabIndex = 4
        Me.ODtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(328, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "OD"
        '
        'NCBcmb
        '
        Me.NCBcmb.FormattingEnabled = True
        Me.NCBcmb.Items.AddRange(New Object() {"0", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        Me.NCBcmb.Location = New System.Drawing.Point(799, 11)
        Me.NCBcmb.MaxLength = 10
        Me.NCBcmb.Name = "NCBcmb"
        Me.NCBcmb.Size = New System.Drawing.Size(73, 23)
        Me.NCBcmb.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(709, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "NCB %"
        '
        'policytypecmb
        '
        Me.policytypecmb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.policytypecmb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.policytypecmb.FormattingEnabled = True
        Me.policytypecmb.Items.AddRange(New Object() {"MOTOR LIABILITY", "MOTOR FULL COVER", "MOTOR BUMPER TO BUMPER", "MOTOR OWN DAMAGE", "HEALTH POLICY", "TRAVEL POLICY", "PERSONAL ACCIDENT", "SHOP INSURANCE", "FIRE INSURANCE", "HOME INSURANCE", "OTHER POLICY", "PUC CERTIFICATE"})
        Me.policytypecmb.Location = New System.Drawing.Point(100, 61)
        Me.policytypecmb.MaxLength = 30
        Me.policytypecmb.Name = "policytypecmb"
        Me.policytypecmb.Size = New System.Drawing.Size(219, 23)
        Me.policytypecmb.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Policy Type"
        '
        'policynotxt
        '
        Me.policynotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.policynotxt.Location = New System.Drawing.Point(100, 37)
        Me.policynotxt.MaxLength = 25
        Me.policynotxt.Name = "policynotxt"
        Me.policynotxt.Size = New System.Drawing.Size(219, 21)
        Me.policynotxt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Policy No"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Insurer"
        '
        'Insurercmb
        '
        Me.Insurercmb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Insurercmb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Insurercmb.FormattingEnabled = True
        Me.Insurercmb.Location = New System.Drawing.Point(100, 11)
        Me.Insurercmb.MaxLength = 40
        Me.Insurercmb.Name = "Insurercmb"
        Me.Insurercmb.Size = New System.Drawing.Size(219, 23)
        Me.Insurercmb.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnnew)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnAbort)
        Me.Panel2.Controls.Add(Me.lblVehicle)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 42)
        Me.Panel2.TabIndex = 4
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(615, 4)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(2)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(83, 31)
        Me.btnnew.TabIndex = 9
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(702, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(83, 31)
        Me.btnSave.TabIndex = 10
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
        Me.btnAbort.Location = New System.Drawing.Point(789, 4)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(83, 31)
        Me.btnAbort.TabIndex = 11
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'frmVehInsurance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 408)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.panelentry)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "frmVehInsurance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Policies"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelentry.ResumeLayout(False)
        Me.panelentry.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
    Friend WithEvents panelentry As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Insurercmb As System.Windows.Forms.ComboBox
    Friend WithEvents policynotxt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents policytypecmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ODtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NCBcmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Totaltxt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Gsttxt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TPtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpExpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DtpissueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pointtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Commntxt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents notestxt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Remarkstxt As System.Windows.Forms.TextBox
End Class
