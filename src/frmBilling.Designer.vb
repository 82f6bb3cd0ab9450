Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBilling))
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.PanelCr = New System.Windows.Forms.Panel()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbluserlog = New System.Windows.Forms.Label()
        Me.Remarkstxt = New System.Windows.Forms.TextBox()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkcredit = New System.Windows.Forms.CheckBox()
        Me.qtytxt = New System.Windows.Forms.TextBox()
        Me.grpBankRec = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chargeBanktxt = New System.Windows.Forms.TextBox()
        Me.CostBanktxt = New System.Windows.Forms.TextBox()
        Me.lblscbank = New System.Windows.Forms.Label()
        Me.cmbRecBankAc = New System.Windows.Forms.ComboBox()
        Me.lblcostbank = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grprecmode = New System.Windows.Forms.GroupBox()
        Me.radioboth = New System.Windows.Forms.RadioButton()
        Me.radiobank = New System.Windows.Forms.RadioButton()
        Me.radioCash = New System.Windows.Forms.RadioButton()
        Me.refNo2txt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbltot = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.partytxt = New System.Windows.Forms.TextBox()
        Me.cmbItem = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Paneljcno = New System.Windows.Forms.Panel()
        Me.slipNotxt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnslip = New System.Windows.Forms.Button()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Phonetxt = New System.Windows.Forms.TextBox()
        Me.grppayfrom = New System.Windows.Forms.GroupBox()
        Me.chktrLater = New System.Windows.Forms.CheckBox()
        Me.cmbPayBankAc = New System.Windows.Forms.ComboBox()
        Me.lbltransferfrom = New System.Windows.Forms.Label()
        Me.grpCashRec = New System.Windows.Forms.GroupBox()
        Me.chargeCashtxt = New System.Windows.Forms.TextBox()
        Me.costCashtxt = New System.Windows.Forms.TextBox()
        Me.lblsccash = New System.Windows.Forms.Label()
        Me.lblcostcash = New System.Windows.Forms.Label()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.grpTender = New System.Windows.Forms.GroupBox()
        Me.btnOKC = New System.Windows.Forms.Button()
        Me.txtBalanceC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTenderC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotalC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panelnavig = New System.Windows.Forms.Panel()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.btnmoveLast = New System.Windows.Forms.Button()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnmoveFirst = New System.Windows.Forms.Button()
        Me.btnmoveNext = New System.Windows.Forms.Button()
        Me.btnmovePrev = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panelmain.SuspendLayout()
        Me.PanelCr.SuspendLayout()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBankRec.SuspendLayout()
        Me.grprecmode.SuspendLayout()
        Me.Paneljcno.SuspendLayout()
        Me.grppayfrom.SuspendLayout()
        Me.grpCashRec.SuspendLayout()
        Me.Panelbuttons.SuspendLayout()
        Me.grpTender.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        Me.dgList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgList.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SeaGreen
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgList.GridColor = System.Drawing.Color.SpringGreen
        Me.dgList.Location = New System.Drawing.Point(8, 264)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.RowTemplate.Height = 28
        Me.dgList.Size = New System.Drawing.Size(263, 317)
        Me.dgList.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panelmain)
        Me.Panel1.Controls.Add(Me.Panelbuttons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 586)
        Me.Panel1.TabIndex = 16
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.SeaGreen
        Me.Panelmain.Controls.Add(Me.PanelCr)
        Me.Panelmain.Controls.Add(Me.GroupBox1)
        Me.Panelmain.Controls.Add(Me.dgEntry)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.lbluserlog)
        Me.Panelmain.Controls.Add(Me.Remarkstxt)
        Me.Panelmain.Controls.Add(Me.txtEntryNo)
        Me.Panelmain.Controls.Add(Me.Label6)
        Me.Panelmain.Controls.Add(Me.chkcredit)
        Me.Panelmain.Controls.Add(Me.qtytxt)
        Me.Panelmain.Controls.Add(Me.grpBankRec)
        Me.Panelmain.Controls.Add(Me.Label18)
        Me.Panelmain.Controls.Add(Me.grprecmode)
        Me.Panelmain.Controls.Add(Me.refNo2txt)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.Label9)
        Me.Panelmain.Controls.Add(Me.lbltot)
        Me.Panelmain.Controls.Add(Me.Label3)
        Me.Panelmain.Controls.Add(Me.partytxt)
        Me.Panelmain.Controls.Add(Me.cmbItem)
        Me.Panelmain.Controls.Add(Me.btnAdd)
        Me.Panelmain.Controls.Add(Me.Paneljcno)
        Me.Panelmain.Controls.Add(Me.Label1)
        Me.Panelmain.Controls.Add(Me.Phonetxt)
        Me.Panelmain.Controls.Add(Me.grppayfrom)
        Me.Panelmain.Controls.Add(Me.grpCashRec)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Enabled = False
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Padding = New System.Windows.Forms.Padding(5)
        Me.Panelmain.Size = New System.Drawing.Size(725, 586)
        Me.Panelmain.TabIndex = 0
        '
        'PanelCr
        '
        Me.PanelCr.Controls.Add(Me.cmbCustomer)
        Me.PanelCr.Controls.Add(Me.Button1)
        Me.PanelCr.Controls.Add(Me.btnCustSearch)
        Me.PanelCr.Controls.Add(Me.btnrefresh)
        Me.PanelCr.Location = New System.Drawing.Point(225, 92)
        Me.PanelCr.Name = "PanelCr"
        Me.PanelCr.Size = New System.Drawing.Size(373, 28)
        Me.PanelCr.TabIndex = 247
        Me.PanelCr.Visible = False
        '
        'cmbCustomer
        '
        Me.cmbCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCustomer.DropDownHeight = 316
        Me.cmbCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.IntegralHeight = False
        Me.cmbCustomer.ItemHeight = 15
        Me.cmbCustomer.Location = New System.Drawing.Point(4, 1)
        Me.cmbCustomer.MaxLength = 50
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(280, 23)
        Me.cmbCustomer.TabIndex = 0
        Me.cmbCustomer.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = My.Resources.Resources.add1
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(342, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 23)
        Me.Button1.TabIndex = 241
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = My.Resources.Resources.search
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(286, 0)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(25, 23)
        Me.btnCustSearch.TabIndex = 242
        Me.btnCustSearch.TabStop = False
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnrefresh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnrefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrefresh.Location = New System.Drawing.Point(314, 0)
        Me.btnrefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(25, 23)
        Me.btnrefresh.TabIndex = 243
        Me.btnrefresh.TabStop = False
        Me.btnrefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnrefresh.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 122)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(717, 11)
        Me.GroupBox1.TabIndex = 246
        Me.GroupBox1.TabStop = False
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Location = New System.Drawing.Point(5, 409)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.Size = New System.Drawing.Size(715, 172)
        Me.dgEntry.TabIndex = 245
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(370, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 244
        Me.Label2.Text = "Remarks"
        '
        'lbluserlog
        '
        Me.lbluserlog.AutoSize = True
        Me.lbluserlog.BackColor = System.Drawing.Color.Transparent
        Me.lbluserlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluserlog.Location = New System.Drawing.Point(640, 104)
        Me.lbluserlog.Name = "lbluserlog"
        Me.lbluserlog.Size = New System.Drawing.Size(32, 13)
        Me.lbluserlog.TabIndex = 222
        Me.lbluserlog.Text = "User:"
        Me.lbluserlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Remarkstxt
        '
        Me.Remarkstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remarkstxt.ForeColor = System.Drawing.Color.Maroon
        Me.Remarkstxt.Location = New System.Drawing.Point(372, 151)
        Me.Remarkstxt.MaxLength = 100
        Me.Remarkstxt.Multiline = True
        Me.Remarkstxt.Name = "Remarkstxt"
        Me.Remarkstxt.Size = New System.Drawing.Size(343, 23)
        Me.Remarkstxt.TabIndex = 3
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(664, 123)
        Me.txtEntryNo.Name = "txtEntryNo"
        Me.txtEntryNo.Size = New System.Drawing.Size(50, 21)
        Me.txtEntryNo.TabIndex = 50
        Me.txtEntryNo.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(634, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 17)
        Me.Label6.TabIndex = 221
        Me.Label6.Text = "Qty"
        Me.Label6.Visible = False
        '
        'chkcredit
        '
        Me.chkcredit.AutoSize = True
        Me.chkcredit.Location = New System.Drawing.Point(133, 96)
        Me.chkcredit.Name = "chkcredit"
        Me.chkcredit.Size = New System.Drawing.Size(89, 19)
        Me.chkcredit.TabIndex = 4
        Me.chkcredit.Text = "Credit Bill"
        Me.chkcredit.UseVisualStyleBackColor = True
        '
        'qtytxt
        '
        Me.qtytxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.qtytxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtytxt.Location = New System.Drawing.Point(643, 120)
        Me.qtytxt.MaxLength = 10
        Me.qtytxt.Name = "qtytxt"
        Me.qtytxt.Size = New System.Drawing.Size(22, 24)
        Me.qtytxt.TabIndex = 6
        Me.qtytxt.TabStop = False
        Me.qtytxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qtytxt.Visible = False
        '
        'grpBankRec
        '
        Me.grpBankRec.BackColor = System.Drawing.Color.Transparent
        Me.grpBankRec.Controls.Add(Me.Label13)
        Me.grpBankRec.Controls.Add(Me.chargeBanktxt)
        Me.grpBankRec.Controls.Add(Me.CostBanktxt)
        Me.grpBankRec.Controls.Add(Me.lblscbank)
        Me.grpBankRec.Controls.Add(Me.cmbRecBankAc)
        Me.grpBankRec.Controls.Add(Me.lblcostbank)
        Me.grpBankRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBankRec.Location = New System.Drawing.Point(368, 263)
        Me.grpBankRec.Name = "grpBankRec"
        Me.grpBankRec.Size = New System.Drawing.Size(345, 108)
        Me.grpBankRec.TabIndex = 8
        Me.grpBankRec.TabStop = False
        Me.grpBankRec.Text = "Amount Received in Bank"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(16, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 15)
        Me.Label13.TabIndex = 231
        Me.Label13.Text = "Received to A/c"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chargeBanktxt
        '
        Me.chargeBanktxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.chargeBanktxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chargeBanktxt.Location = New System.Drawing.Point(240, 17)
        Me.chargeBanktxt.MaxLength = 10
        Me.chargeBanktxt.Name = "chargeBanktxt"
        Me.chargeBanktxt.Size = New System.Drawing.Size(66, 24)
        Me.chargeBanktxt.TabIndex = 0
        Me.chargeBanktxt.TabStop = False
        Me.chargeBanktxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CostBanktxt
        '
        Me.CostBanktxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CostBanktxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostBanktxt.Location = New System.Drawing.Point(240, 47)
        Me.CostBanktxt.MaxLength = 10
        Me.CostBanktxt.Name = "CostBanktxt"
        Me.CostBanktxt.Size = New System.Drawing.Size(66, 24)
        Me.CostBanktxt.TabIndex = 1
        Me.CostBanktxt.TabStop = False
        Me.CostBanktxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblscbank
        '
        Me.lblscbank.AutoSize = True
        Me.lblscbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblscbank.Location = New System.Drawing.Point(130, 22)
        Me.lblscbank.Name = "lblscbank"
        Me.lblscbank.Size = New System.Drawing.Size(104, 15)
        Me.lblscbank.TabIndex = 230
        Me.lblscbank.Text = "Service Charge"
        '
        'cmbRecBankAc
        '
        Me.cmbRecBankAc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbRecBankAc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbRecBankAc.DropDownHeight = 316
        Me.cmbRecBankAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRecBankAc.FormattingEnabled = True
        Me.cmbRecBankAc.IntegralHeight = False
        Me.cmbRecBankAc.ItemHeight = 15
        Me.cmbRecBankAc.Location = New System.Drawing.Point(19, 78)
        Me.cmbRecBankAc.MaxLength = 50
        Me.cmbRecBankAc.Name = "cmbRecBankAc"
        Me.cmbRecBankAc.Size = New System.Drawing.Size(317, 23)
        Me.cmbRecBankAc.TabIndex = 2
        Me.cmbRecBankAc.TabStop = False
        '
        'lblcostbank
        '
        Me.lblcostbank.AutoSize = True
        Me.lblcostbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcostbank.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblcostbank.Location = New System.Drawing.Point(129, 49)
        Me.lblcostbank.Name = "lblcostbank"
        Me.lblcostbank.Size = New System.Drawing.Size(102, 15)
        Me.lblcostbank.TabIndex = 230
        Me.lblcostbank.Text = "Cost of Service"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(624, 117)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 17)
        Me.Label18.TabIndex = 206
        Me.Label18.Text = "References"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Visible = False
        '
        'grprecmode
        '
        Me.grprecmode.BackColor = System.Drawing.Color.Transparent
        Me.grprecmode.Controls.Add(Me.radioboth)
        Me.grprecmode.Controls.Add(Me.radiobank)
        Me.grprecmode.Controls.Add(Me.radioCash)
        Me.grprecmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grprecmode.Location = New System.Drawing.Point(13, 178)
        Me.grprecmode.Name = "grprecmode"
        Me.grprecmode.Size = New System.Drawing.Size(345, 81)
        Me.grprecmode.TabIndex = 5
        Me.grprecmode.TabStop = False
        Me.grprecmode.Text = "Mode of Receipt"
        '
        'radioboth
        '
        Me.radioboth.AutoSize = True
        Me.radioboth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioboth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radioboth.Location = New System.Drawing.Point(233, 36)
        Me.radioboth.Name = "radioboth"
        Me.radioboth.Size = New System.Drawing.Size(51, 17)
        Me.radioboth.TabIndex = 237
        Me.radioboth.Text = "Both"
        Me.radioboth.UseVisualStyleBackColor = True
        Me.radioboth.Visible = False
        '
        'radiobank
        '
        Me.radiobank.AutoSize = True
        Me.radiobank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radiobank.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radiobank.Location = New System.Drawing.Point(126, 36)
        Me.radiobank.Name = "radiobank"
        Me.radiobank.Size = New System.Drawing.Size(104, 17)
        Me.radiobank.TabIndex = 237
        Me.radiobank.Text = "Bank / Wallet"
        Me.radiobank.UseVisualStyleBackColor = True
        '
        'radioCash
        '
        Me.radioCash.AutoSize = True
        Me.radioCash.Checked = True
        Me.radioCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCash.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radioCash.Location = New System.Drawing.Point(39, 36)
        Me.radioCash.Name = "radioCash"
        Me.radioCash.Size = New System.Drawing.Size(79, 17)
        Me.radioCash.TabIndex = 237
        Me.radioCash.TabStop = True
        Me.radioCash.Text = "Cash / Cr"
        Me.radioCash.UseVisualStyleBackColor = True
        '
        'refNo2txt
        '
        Me.refNo2txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refNo2txt.ForeColor = System.Drawing.Color.Maroon
        Me.refNo2txt.Location = New System.Drawing.Point(135, 69)
        Me.refNo2txt.MaxLength = 100
        Me.refNo2txt.Name = "refNo2txt"
        Me.refNo2txt.Size = New System.Drawing.Size(457, 23)
        Me.refNo2txt.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 218
        Me.Label5.Text = "Ref No / ID"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(24, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 15)
        Me.Label9.TabIndex = 224
        Me.Label9.Text = "Mobile No"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltot
        '
        Me.lbltot.AutoSize = True
        Me.lbltot.BackColor = System.Drawing.Color.Transparent
        Me.lbltot.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltot.ForeColor = System.Drawing.Color.Yellow
        Me.lbltot.Location = New System.Drawing.Point(8, 381)
        Me.lbltot.Name = "lbltot"
        Me.lbltot.Size = New System.Drawing.Size(46, 18)
        Me.lbltot.TabIndex = 223
        Me.lbltot.Text = "Total"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(258, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'partytxt
        '
        Me.partytxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.partytxt.ForeColor = System.Drawing.Color.Maroon
        Me.partytxt.Location = New System.Drawing.Point(309, 47)
        Me.partytxt.MaxLength = 100
        Me.partytxt.Name = "partytxt"
        Me.partytxt.Size = New System.Drawing.Size(283, 21)
        Me.partytxt.TabIndex = 1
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
        Me.cmbItem.Location = New System.Drawing.Point(12, 152)
        Me.cmbItem.MaxLength = 50
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(346, 23)
        Me.cmbItem.TabIndex = 4
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAdd.Image = My.Resources.Resources.pluspnk
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(640, 374)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 32)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Paneljcno
        '
        Me.Paneljcno.Controls.Add(Me.slipNotxt)
        Me.Paneljcno.Controls.Add(Me.Label7)
        Me.Paneljcno.Controls.Add(Me.btnslip)
        Me.Paneljcno.Controls.Add(Me.vchrnotxt)
        Me.Paneljcno.Controls.Add(Me.Label4)
        Me.Paneljcno.Controls.Add(Me.DtptransDate)
        Me.Paneljcno.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paneljcno.Location = New System.Drawing.Point(5, 5)
        Me.Paneljcno.Name = "Paneljcno"
        Me.Paneljcno.Size = New System.Drawing.Size(715, 36)
        Me.Paneljcno.TabIndex = 2
        '
        'slipNotxt
        '
        Me.slipNotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.slipNotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slipNotxt.Location = New System.Drawing.Point(500, 6)
        Me.slipNotxt.MaxLength = 30
        Me.slipNotxt.Name = "slipNotxt"
        Me.slipNotxt.Size = New System.Drawing.Size(55, 24)
        Me.slipNotxt.TabIndex = 223
        Me.slipNotxt.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(443, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 17)
        Me.Label7.TabIndex = 224
        Me.Label7.Text = "Slip No"
        '
        'btnslip
        '
        Me.btnslip.BackgroundImage = My.Resources.Resources.search
        Me.btnslip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnslip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnslip.Location = New System.Drawing.Point(559, 6)
        Me.btnslip.Name = "btnslip"
        Me.btnslip.Size = New System.Drawing.Size(25, 24)
        Me.btnslip.TabIndex = 242
        Me.btnslip.TabStop = False
        Me.btnslip.UseVisualStyleBackColor = True
        '
        'vchrnotxt
        '
        Me.vchrnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.vchrnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vchrnotxt.Location = New System.Drawing.Point(129, 6)
        Me.vchrnotxt.MaxLength = 30
        Me.vchrnotxt.Name = "vchrnotxt"
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.Size = New System.Drawing.Size(94, 24)
        Me.vchrnotxt.TabIndex = 8
        Me.vchrnotxt.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Billl No"
        '
        'DtptransDate
        '
        Me.DtptransDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtptransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtptransDate.Location = New System.Drawing.Point(227, 7)
        Me.DtptransDate.Name = "DtptransDate"
        Me.DtptransDate.Size = New System.Drawing.Size(116, 21)
        Me.DtptransDate.TabIndex = 9
        Me.DtptransDate.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 15)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Service Item"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Phonetxt
        '
        Me.Phonetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phonetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Phonetxt.Location = New System.Drawing.Point(135, 46)
        Me.Phonetxt.MaxLength = 100
        Me.Phonetxt.Name = "Phonetxt"
        Me.Phonetxt.Size = New System.Drawing.Size(120, 21)
        Me.Phonetxt.TabIndex = 0
        '
        'grppayfrom
        '
        Me.grppayfrom.BackColor = System.Drawing.Color.Transparent
        Me.grppayfrom.Controls.Add(Me.chktrLater)
        Me.grppayfrom.Controls.Add(Me.cmbPayBankAc)
        Me.grppayfrom.Controls.Add(Me.lbltransferfrom)
        Me.grppayfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grppayfrom.Location = New System.Drawing.Point(372, 178)
        Me.grppayfrom.Name = "grppayfrom"
        Me.grppayfrom.Size = New System.Drawing.Size(345, 81)
        Me.grppayfrom.TabIndex = 7
        Me.grppayfrom.TabStop = False
        Me.grppayfrom.Text = "Cost / Fee Payment from Account"
        '
        'chktrLater
        '
        Me.chktrLater.AutoSize = True
        Me.chktrLater.BackColor = System.Drawing.Color.Transparent
        Me.chktrLater.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chktrLater.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chktrLater.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chktrLater.Location = New System.Drawing.Point(216, 19)
        Me.chktrLater.Name = "chktrLater"
        Me.chktrLater.Size = New System.Drawing.Size(116, 19)
        Me.chktrLater.TabIndex = 0
        Me.chktrLater.Text = "Transfer Later"
        Me.chktrLater.UseVisualStyleBackColor = False
        '
        'cmbPayBankAc
        '
        Me.cmbPayBankAc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPayBankAc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPayBankAc.DropDownHeight = 316
        Me.cmbPayBankAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayBankAc.FormattingEnabled = True
        Me.cmbPayBankAc.IntegralHeight = False
        Me.cmbPayBankAc.ItemHeight = 15
        Me.cmbPayBankAc.Location = New System.Drawing.Point(14, 47)
        Me.cmbPayBankAc.MaxLength = 50
        Me.cmbPayBankAc.Name = "cmbPayBankAc"
        Me.cmbPayBankAc.Size = New System.Drawing.Size(317, 23)
        Me.cmbPayBankAc.TabIndex = 1
        '
        'lbltransferfrom
        '
        Me.lbltransferfrom.AutoSize = True
        Me.lbltransferfrom.BackColor = System.Drawing.Color.Transparent
        Me.lbltransferfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltransferfrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbltransferfrom.Location = New System.Drawing.Point(11, 30)
        Me.lbltransferfrom.Name = "lbltransferfrom"
        Me.lbltransferfrom.Size = New System.Drawing.Size(96, 15)
        Me.lbltransferfrom.TabIndex = 225
        Me.lbltransferfrom.Text = "Paid From A/c"
        Me.lbltransferfrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpCashRec
        '
        Me.grpCashRec.BackColor = System.Drawing.Color.Transparent
        Me.grpCashRec.Controls.Add(Me.chargeCashtxt)
        Me.grpCashRec.Controls.Add(Me.costCashtxt)
        Me.grpCashRec.Controls.Add(Me.lblsccash)
        Me.grpCashRec.Controls.Add(Me.lblcostcash)
        Me.grpCashRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCashRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpCashRec.Location = New System.Drawing.Point(12, 263)
        Me.grpCashRec.Name = "grpCashRec"
        Me.grpCashRec.Size = New System.Drawing.Size(345, 108)
        Me.grpCashRec.TabIndex = 6
        Me.grpCashRec.TabStop = False
        Me.grpCashRec.Text = "Amount Received in Cash or If Credit"
        '
        'chargeCashtxt
        '
        Me.chargeCashtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.chargeCashtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chargeCashtxt.Location = New System.Drawing.Point(240, 19)
        Me.chargeCashtxt.MaxLength = 10
        Me.chargeCashtxt.Name = "chargeCashtxt"
        Me.chargeCashtxt.Size = New System.Drawing.Size(66, 24)
        Me.chargeCashtxt.TabIndex = 0
        Me.chargeCashtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'costCashtxt
        '
        Me.costCashtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.costCashtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.costCashtxt.Location = New System.Drawing.Point(240, 47)
        Me.costCashtxt.MaxLength = 10
        Me.costCashtxt.Name = "costCashtxt"
        Me.costCashtxt.Size = New System.Drawing.Size(66, 24)
        Me.costCashtxt.TabIndex = 1
        Me.costCashtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblsccash
        '
        Me.lblsccash.AutoSize = True
        Me.lblsccash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsccash.Location = New System.Drawing.Point(127, 24)
        Me.lblsccash.Name = "lblsccash"
        Me.lblsccash.Size = New System.Drawing.Size(104, 15)
        Me.lblsccash.TabIndex = 228
        Me.lblsccash.Text = "Service Charge"
        '
        'lblcostcash
        '
        Me.lblcostcash.AutoSize = True
        Me.lblcostcash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcostcash.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblcostcash.Location = New System.Drawing.Point(130, 51)
        Me.lblcostcash.Name = "lblcostcash"
        Me.lblcostcash.Size = New System.Drawing.Size(102, 15)
        Me.lblcostcash.TabIndex = 228
        Me.lblcostcash.Text = "Cost of Service"
        '
        'Panelbuttons
        '
        Me.Panelbuttons.BackColor = System.Drawing.Color.SeaGreen
        Me.Panelbuttons.Controls.Add(Me.grpTender)
        Me.Panelbuttons.Controls.Add(Me.dgList)
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.btnPrint)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(725, 0)
        Me.Panelbuttons.Margin = New System.Windows.Forms.Padding(0)
        Me.Panelbuttons.Name = "Panelbuttons"
        Me.Panelbuttons.Padding = New System.Windows.Forms.Padding(8, 5, 8, 5)
        Me.Panelbuttons.Size = New System.Drawing.Size(279, 586)
        Me.Panelbuttons.TabIndex = 0
        '
        'grpTender
        '
        Me.grpTender.Controls.Add(Me.btnOKC)
        Me.grpTender.Controls.Add(Me.txtBalanceC)
        Me.grpTender.Controls.Add(Me.Label8)
        Me.grpTender.Controls.Add(Me.txtTenderC)
        Me.grpTender.Controls.Add(Me.Label10)
        Me.grpTender.Controls.Add(Me.txtTotalC)
        Me.grpTender.Controls.Add(Me.Label12)
        Me.grpTender.Location = New System.Drawing.Point(6, 63)
        Me.grpTender.Name = "grpTender"
        Me.grpTender.Size = New System.Drawing.Size(266, 157)
        Me.grpTender.TabIndex = 245
        Me.grpTender.TabStop = False
        Me.grpTender.Text = "Tender Cash"
        '
        'btnOKC
        '
        Me.btnOKC.BackColor = System.Drawing.Color.YellowGreen
        Me.btnOKC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOKC.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnOKC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOKC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOKC.ForeColor = System.Drawing.SystemColors.Window
        Me.btnOKC.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOKC.Location = New System.Drawing.Point(167, 113)
        Me.btnOKC.Margin = New System.Windows.Forms.Padding(5)
        Me.btnOKC.Name = "btnOKC"
        Me.btnOKC.Size = New System.Drawing.Size(78, 28)
        Me.btnOKC.TabIndex = 6
        Me.btnOKC.Text = "Close"
        Me.btnOKC.UseVisualStyleBackColor = False
        '
        'txtBalanceC
        '
        Me.txtBalanceC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalanceC.Location = New System.Drawing.Point(102, 79)
        Me.txtBalanceC.Name = "txtBalanceC"
        Me.txtBalanceC.ReadOnly = True
        Me.txtBalanceC.Size = New System.Drawing.Size(143, 26)
        Me.txtBalanceC.TabIndex = 5
        Me.txtBalanceC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 18)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Balance "
        '
        'txtTenderC
        '
        Me.txtTenderC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenderC.Location = New System.Drawing.Point(102, 49)
        Me.txtTenderC.Name = "txtTenderC"
        Me.txtTenderC.Size = New System.Drawing.Size(143, 26)
        Me.txtTenderC.TabIndex = 3
        Me.txtTenderC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 18)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Tender "
        '
        'txtTotalC
        '
        Me.txtTotalC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalC.Location = New System.Drawing.Point(102, 19)
        Me.txtTotalC.Name = "txtTotalC"
        Me.txtTotalC.ReadOnly = True
        Me.txtTotalC.Size = New System.Drawing.Size(143, 26)
        Me.txtTotalC.TabIndex = 1
        Me.txtTotalC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Total "
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.chkPreview)
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.searchtxt)
        Me.Panelnavig.Controls.Add(Me.Label11)
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelnavig.Location = New System.Drawing.Point(8, 173)
        Me.Panelnavig.Name = "Panelnavig"
        Me.Panelnavig.Size = New System.Drawing.Size(263, 91)
        Me.Panelnavig.TabIndex = 34
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Checked = True
        Me.chkPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPreview.Location = New System.Drawing.Point(3, 2)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(76, 19)
        Me.chkPreview.TabIndex = 222
        Me.chkPreview.Text = "Preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'btnmoveLast
        '
        Me.btnmoveLast.BackgroundImage = CType(resources.GetObject("btnmoveLast.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.Location = New System.Drawing.Point(226, 32)
        Me.btnmoveLast.Name = "btnmoveLast"
        Me.btnmoveLast.Size = New System.Drawing.Size(32, 28)
        Me.btnmoveLast.TabIndex = 54
        Me.btnmoveLast.UseVisualStyleBackColor = True
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(96, 66)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(93, 21)
        Me.searchtxt.TabIndex = 220
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 221
        Me.Label11.Text = "Search bills"
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.BackgroundImage = CType(resources.GetObject("btnmoveFirst.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.Location = New System.Drawing.Point(1, 32)
        Me.btnmoveFirst.Name = "btnmoveFirst"
        Me.btnmoveFirst.Size = New System.Drawing.Size(32, 28)
        Me.btnmoveFirst.TabIndex = 51
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        '
        'btnmoveNext
        '
        Me.btnmoveNext.BackgroundImage = CType(resources.GetObject("btnmoveNext.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.Location = New System.Drawing.Point(151, 32)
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
        Me.btnmovePrev.Location = New System.Drawing.Point(76, 32)
        Me.btnmovePrev.Name = "btnmovePrev"
        Me.btnmovePrev.Size = New System.Drawing.Size(32, 28)
        Me.btnmovePrev.TabIndex = 52
        Me.btnmovePrev.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.YellowGreen
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPrint.FlatAppearance.BorderColor = System.Drawing.Color.Cyan
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.Window
        Me.btnPrint.Location = New System.Drawing.Point(8, 145)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(263, 28)
        Me.btnPrint.TabIndex = 207
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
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
        Me.btnDel.Size = New System.Drawing.Size(263, 28)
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
        Me.btnAbort.Size = New System.Drawing.Size(263, 28)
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
        Me.btnSave.Size = New System.Drawing.Size(263, 28)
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
        Me.btnEdit.Size = New System.Drawing.Size(263, 28)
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
        Me.btnnew.Size = New System.Drawing.Size(263, 28)
        Me.btnnew.TabIndex = 3
        Me.btnnew.Text = "&New"
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'frmBilling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(1014, 596)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBilling"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.PanelCr.ResumeLayout(False)
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBankRec.ResumeLayout(False)
        Me.grpBankRec.PerformLayout()
        Me.grprecmode.ResumeLayout(False)
        Me.grprecmode.PerformLayout()
        Me.Paneljcno.ResumeLayout(False)
        Me.Paneljcno.PerformLayout()
        Me.grppayfrom.ResumeLayout(False)
        Me.grppayfrom.PerformLayout()
        Me.grpCashRec.ResumeLayout(False)
        Me.grpCashRec.PerformLayout()
        Me.Panelbuttons.ResumeLayout(False)
        Me.grpTender.ResumeLayout(False)
        Me.grpTender.PerformLayout()
        Me.Panelnavig.ResumeLayout(False)
        Me.Panelnavig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
