<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToDos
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
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToDos))
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDocType = New System.Windows.Forms.ComboBox()
        Me.cmbItem = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Phonetxt = New System.Windows.Forms.TextBox()
        Me.chkFinished = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker()
        Me.Messagetxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.partytxt = New System.Windows.Forms.TextBox()
        Me.notestxt = New System.Windows.Forms.TextBox()
        Me.Paneljcno = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbluserlog = New System.Windows.Forms.Label()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picWA = New System.Windows.Forms.PictureBox()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.Panelnavig = New System.Windows.Forms.Panel()
        Me.lblExp = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnmoveLast = New System.Windows.Forms.Button()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnmoveFirst = New System.Windows.Forms.Button()
        Me.chkhidefin = New System.Windows.Forms.CheckBox()
        Me.btnmoveNext = New System.Windows.Forms.Button()
        Me.btnmovePrev = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panelmain.SuspendLayout()
        Me.Paneljcno.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelbuttons.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        Me.dgList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgList.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.SeaGreen
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgList.GridColor = System.Drawing.Color.SpringGreen
        Me.dgList.Location = New System.Drawing.Point(5, 250)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.RowTemplate.Height = 35
        Me.dgList.Size = New System.Drawing.Size(940, 339)
        Me.dgList.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panelmain)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panelbuttons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(940, 245)
        Me.Panel1.TabIndex = 16
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.SeaGreen
        Me.Panelmain.Controls.Add(Me.btnCustSearch)
        Me.Panelmain.Controls.Add(Me.Label10)
        Me.Panelmain.Controls.Add(Me.dtpExpiry)
        Me.Panelmain.Controls.Add(Me.Label8)
        Me.Panelmain.Controls.Add(Me.cmbDocType)
        Me.Panelmain.Controls.Add(Me.cmbItem)
        Me.Panelmain.Controls.Add(Me.Label7)
        Me.Panelmain.Controls.Add(Me.Label9)
        Me.Panelmain.Controls.Add(Me.Phonetxt)
        Me.Panelmain.Controls.Add(Me.chkFinished)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.dtpDueDate)
        Me.Panelmain.Controls.Add(Me.Messagetxt)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.Label3)
        Me.Panelmain.Controls.Add(Me.partytxt)
        Me.Panelmain.Controls.Add(Me.notestxt)
        Me.Panelmain.Controls.Add(Me.Paneljcno)
        Me.Panelmain.Controls.Add(Me.Label1)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Enabled = False
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Padding = New System.Windows.Forms.Padding(5)
        Me.Panelmain.Size = New System.Drawing.Size(676, 245)
        Me.Panelmain.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(309, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 15)
        Me.Label10.TabIndex = 232
        Me.Label10.Text = "Expiry"
        '
        'dtpExpiry
        '
        Me.dtpExpiry.CustomFormat = "dd/MMM/yyyy"
        Me.dtpExpiry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpiry.Location = New System.Drawing.Point(365, 213)
        Me.dtpExpiry.Name = "dtpExpiry"
        Me.dtpExpiry.ShowCheckBox = True
        Me.dtpExpiry.Size = New System.Drawing.Size(128, 21)
        Me.dtpExpiry.TabIndex = 231
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(46, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 15)
        Me.Label8.TabIndex = 230
        Me.Label8.Text = "Type"
        '
        'cmbDocType
        '
        Me.cmbDocType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDocType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDocType.DropDownHeight = 316
        Me.cmbDocType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDocType.FormattingEnabled = True
        Me.cmbDocType.IntegralHeight = False
        Me.cmbDocType.ItemHeight = 15
        Me.cmbDocType.Items.AddRange(New Object() {"Service", "Document", "Collection", "Payment"})
        Me.cmbDocType.Location = New System.Drawing.Point(171, 212)
        Me.cmbDocType.MaxLength = 50
        Me.cmbDocType.Name = "cmbDocType"
        Me.cmbDocType.Size = New System.Drawing.Size(128, 23)
        Me.cmbDocType.TabIndex = 229
        '
        'cmbItem
        '
        Me.cmbItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItem.DropDownHeight = 316
        Me.cmbItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItem.FormattingEnabled = True
        Me.cmbItem.IntegralHeight = False
        Me.cmbItem.ItemHeight = 15
        Me.cmbItem.Location = New System.Drawing.Point(171, 93)
        Me.cmbItem.MaxLength = 50
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(406, 23)
        Me.cmbItem.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(44, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 15)
        Me.Label7.TabIndex = 228
        Me.Label7.Text = "Service Item"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(43, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "Phone No"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Phonetxt
        '
        Me.Phonetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phonetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Phonetxt.Location = New System.Drawing.Point(171, 47)
        Me.Phonetxt.MaxLength = 100
        Me.Phonetxt.Name = "Phonetxt"
        Me.Phonetxt.Size = New System.Drawing.Size(128, 21)
        Me.Phonetxt.TabIndex = 0
        '
        'chkFinished
        '
        Me.chkFinished.AutoSize = True
        Me.chkFinished.Location = New System.Drawing.Point(587, 214)
        Me.chkFinished.Name = "chkFinished"
        Me.chkFinished.Size = New System.Drawing.Size(81, 19)
        Me.chkFinished.TabIndex = 221
        Me.chkFinished.Text = "Finished"
        Me.chkFinished.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 220
        Me.Label2.Text = "Due Date"
        '
        'dtpDueDate
        '
        Me.dtpDueDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDueDate.Location = New System.Drawing.Point(171, 186)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.ShowCheckBox = True
        Me.dtpDueDate.Size = New System.Drawing.Size(128, 21)
        Me.dtpDueDate.TabIndex = 5
        '
        'Messagetxt
        '
        Me.Messagetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Messagetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Messagetxt.Location = New System.Drawing.Point(171, 118)
        Me.Messagetxt.MaxLength = 250
        Me.Messagetxt.Multiline = True
        Me.Messagetxt.Name = "Messagetxt"
        Me.Messagetxt.Size = New System.Drawing.Size(406, 43)
        Me.Messagetxt.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(45, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 15)
        Me.Label5.TabIndex = 218
        Me.Label5.Text = "Notes / Ref No"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(44, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "Name &&  Address"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'partytxt
        '
        Me.partytxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.partytxt.ForeColor = System.Drawing.Color.Maroon
        Me.partytxt.Location = New System.Drawing.Point(171, 70)
        Me.partytxt.MaxLength = 50
        Me.partytxt.Name = "partytxt"
        Me.partytxt.Size = New System.Drawing.Size(406, 21)
        Me.partytxt.TabIndex = 1
        '
        'notestxt
        '
        Me.notestxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notestxt.ForeColor = System.Drawing.Color.Maroon
        Me.notestxt.Location = New System.Drawing.Point(171, 163)
        Me.notestxt.MaxLength = 100
        Me.notestxt.Name = "notestxt"
        Me.notestxt.Size = New System.Drawing.Size(407, 21)
        Me.notestxt.TabIndex = 4
        '
        'Paneljcno
        '
        Me.Paneljcno.Controls.Add(Me.Label6)
        Me.Paneljcno.Controls.Add(Me.lbluserlog)
        Me.Paneljcno.Controls.Add(Me.vchrnotxt)
        Me.Paneljcno.Controls.Add(Me.Label4)
        Me.Paneljcno.Controls.Add(Me.DtptransDate)
        Me.Paneljcno.Controls.Add(Me.txtEntryNo)
        Me.Paneljcno.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paneljcno.Location = New System.Drawing.Point(5, 5)
        Me.Paneljcno.Name = "Paneljcno"
        Me.Paneljcno.Size = New System.Drawing.Size(666, 36)
        Me.Paneljcno.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(262, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 17)
        Me.Label6.TabIndex = 223
        Me.Label6.Text = "Entry Date"
        '
        'lbluserlog
        '
        Me.lbluserlog.AutoSize = True
        Me.lbluserlog.BackColor = System.Drawing.Color.Transparent
        Me.lbluserlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluserlog.Location = New System.Drawing.Point(469, 13)
        Me.lbluserlog.Name = "lbluserlog"
        Me.lbluserlog.Size = New System.Drawing.Size(32, 13)
        Me.lbluserlog.TabIndex = 222
        Me.lbluserlog.Text = "User:"
        Me.lbluserlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vchrnotxt
        '
        Me.vchrnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.vchrnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vchrnotxt.Location = New System.Drawing.Point(165, 6)
        Me.vchrnotxt.MaxLength = 30
        Me.vchrnotxt.Name = "vchrnotxt"
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.Size = New System.Drawing.Size(77, 24)
        Me.vchrnotxt.TabIndex = 8
        Me.vchrnotxt.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(39, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "SL No"
        '
        'DtptransDate
        '
        Me.DtptransDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtptransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtptransDate.Location = New System.Drawing.Point(343, 6)
        Me.DtptransDate.Name = "DtptransDate"
        Me.DtptransDate.Size = New System.Drawing.Size(116, 21)
        Me.DtptransDate.TabIndex = 9
        Me.DtptransDate.TabStop = False
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(89, 6)
        Me.txtEntryNo.Name = "txtEntryNo"
        Me.txtEntryNo.Size = New System.Drawing.Size(50, 21)
        Me.txtEntryNo.TabIndex = 50
        Me.txtEntryNo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Message"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.picWA)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(676, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(33, 245)
        Me.Panel2.TabIndex = 2
        '
        'picWA
        '
        Me.picWA.BackgroundImage = My.Resources.wa1
        Me.picWA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWA.Location = New System.Drawing.Point(0, 149)
        Me.picWA.Name = "picWA"
        Me.picWA.Size = New System.Drawing.Size(31, 30)
        Me.picWA.TabIndex = 229
        Me.picWA.TabStop = False
        '
        'Panelbuttons
        '
        Me.Panelbuttons.BackColor = System.Drawing.Color.SeaGreen
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(709, 0)
        Me.Panelbuttons.Margin = New System.Windows.Forms.Padding(0)
        Me.Panelbuttons.Name = "Panelbuttons"
        Me.Panelbuttons.Padding = New System.Windows.Forms.Padding(8, 5, 8, 5)
        Me.Panelbuttons.Size = New System.Drawing.Size(231, 245)
        Me.Panelbuttons.TabIndex = 0
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.lblExp)
        Me.Panelnavig.Controls.Add(Me.btnExcel)
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.searchtxt)
        Me.Panelnavig.Controls.Add(Me.Label11)
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.chkhidefin)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelnavig.Location = New System.Drawing.Point(8, 145)
        Me.Panelnavig.Name = "Panelnavig"
        Me.Panelnavig.Size = New System.Drawing.Size(215, 95)
        Me.Panelnavig.TabIndex = 34
        '
        'lblExp
        '
        Me.lblExp.AutoSize = True
        Me.lblExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.Location = New System.Drawing.Point(135, 66)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(75, 17)
        Me.lblExp.TabIndex = 224
        Me.lblExp.Text = "Expiry List"
        '
        'btnExcel
        '
        Me.btnExcel.BackgroundImage = CType(resources.GetObject("btnExcel.BackgroundImage"), System.Drawing.Image)
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Location = New System.Drawing.Point(178, 6)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(32, 28)
        Me.btnExcel.TabIndex = 222
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnmoveLast
        '
        Me.btnmoveLast.BackgroundImage = CType(resources.GetObject("btnmoveLast.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.Location = New System.Drawing.Point(134, 5)
        Me.btnmoveLast.Name = "btnmoveLast"
        Me.btnmoveLast.Size = New System.Drawing.Size(32, 28)
        Me.btnmoveLast.TabIndex = 54
        Me.btnmoveLast.UseVisualStyleBackColor = True
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(70, 37)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(131, 21)
        Me.searchtxt.TabIndex = 220
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 17)
        Me.Label11.TabIndex = 221
        Me.Label11.Text = "Search "
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.BackgroundImage = CType(resources.GetObject("btnmoveFirst.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.Location = New System.Drawing.Point(2, 5)
        Me.btnmoveFirst.Name = "btnmoveFirst"
        Me.btnmoveFirst.Size = New System.Drawing.Size(32, 28)
        Me.btnmoveFirst.TabIndex = 51
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        '
        'chkhidefin
        '
        Me.chkhidefin.AutoSize = True
        Me.chkhidefin.Checked = True
        Me.chkhidefin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkhidefin.Location = New System.Drawing.Point(9, 66)
        Me.chkhidefin.Name = "chkhidefin"
        Me.chkhidefin.Size = New System.Drawing.Size(115, 19)
        Me.chkhidefin.TabIndex = 223
        Me.chkhidefin.Text = "Hide Finished"
        Me.chkhidefin.UseVisualStyleBackColor = True
        '
        'btnmoveNext
        '
        Me.btnmoveNext.BackgroundImage = CType(resources.GetObject("btnmoveNext.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.Location = New System.Drawing.Point(90, 5)
        Me.btnmoveNext.Name = "btnmoveNext"
        Me.btnmoveNext.Size = New System.Drawing.Size(32, 28)
        Me.btnmoveNext.TabIndex = 53
        Me.btnmoveNext.UseVisualStyleBackColor = True
        '
        'btnmovePrev
        '
        Me.btnmovePrev.BackgroundImage = CType(resources.GetObject("btnmovePrev.BackgroundImage"), System.Drawing.Image)
        Me.btnmovePrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmovePrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmovePrev.Location = New System.Drawing.Point(46, 5)
        Me.btnmovePrev.Name = "btnmovePrev"
        Me.btnmovePrev.Size = New System.Drawing.Size(32, 28)
        Me.btnmovePrev.TabIndex = 52
        Me.btnmovePrev.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.YellowGreen
        Me.btnDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDel.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDel.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.ForeColor = System.Drawing.SystemColors.Window
        Me.btnDel.Location = New System.Drawing.Point(8, 117)
        Me.btnDel.Margin = New System.Windows.Forms.Padding(5)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(215, 28)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.Color.YellowGreen
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAbort.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.ForeColor = System.Drawing.SystemColors.Window
        Me.btnAbort.Location = New System.Drawing.Point(8, 89)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(5)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(215, 28)
        Me.btnAbort.TabIndex = 1
        Me.btnAbort.Text = "A&bort"
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.YellowGreen
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.Window
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(8, 61)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(215, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.YellowGreen
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnEdit.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.Window
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(8, 33)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(5)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(215, 28)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.Color.YellowGreen
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnnew.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnnew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ForeColor = System.Drawing.SystemColors.Window
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(8, 5)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(5)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(215, 28)
        Me.btnnew.TabIndex = 3
        Me.btnnew.Text = "&New"
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = My.Resources.search
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(302, 46)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnCustSearch.TabIndex = 248
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'frmToDos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(950, 594)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmToDos"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "To Dos Reminder"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.Paneljcno.ResumeLayout(False)
        Me.Paneljcno.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelbuttons.ResumeLayout(False)
        Me.Panelnavig.ResumeLayout(False)
        Me.Panelnavig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgList As System.Windows.Forms.DataGridView
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents DtptransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents vchrnotxt As System.Windows.Forms.TextBox
    Friend WithEvents Panelbuttons As System.Windows.Forms.Panel
    Friend WithEvents Panelmain As System.Windows.Forms.Panel
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents txtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents btnmoveFirst As System.Windows.Forms.Button
    Friend WithEvents btnmoveLast As System.Windows.Forms.Button
    Friend WithEvents btnmoveNext As System.Windows.Forms.Button
    Friend WithEvents btnmovePrev As System.Windows.Forms.Button
    Friend WithEvents Panelnavig As System.Windows.Forms.Panel
    Friend WithEvents Paneljcno As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents notestxt As System.Windows.Forms.TextBox
    Friend WithEvents Messagetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents partytxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbluserlog As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkFinished As System.Windows.Forms.CheckBox
    Friend WithEvents chkhidefin As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Phonetxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents picWA As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDocType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpExpiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents btnCustSearch As System.Windows.Forms.Button
End Class
