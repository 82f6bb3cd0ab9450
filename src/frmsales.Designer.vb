Partial Class frmsales
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsales))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.ItemNametxt = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panelitemsearch = New System.Windows.Forms.Panel()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.itemtaxAmttxt = New System.Windows.Forms.TextBox()
        Me.lbltaxAmt = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Unittxt = New System.Windows.Forms.TextBox()
        Me.costtxt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.itemamttxt = New System.Windows.Forms.TextBox()
        Me.pricetxt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.qtytxt = New System.Windows.Forms.TextBox()
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.cmbAccount = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbPayMode = New System.Windows.Forms.ComboBox()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.invnotxt = New System.Windows.Forms.TextBox()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Panelnavig = New System.Windows.Forms.Panel()
        Me.btnmoveLast = New System.Windows.Forms.Button()
        Me.btnmoveFirst = New System.Windows.Forms.Button()
        Me.btnmoveNext = New System.Windows.Forms.Button()
        Me.btnmovePrev = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbldisc = New System.Windows.Forms.Label()
        Me.additionstxt = New System.Windows.Forms.TextBox()
        Me.discountxt = New System.Windows.Forms.TextBox()
        Me.lbltaxtot = New System.Windows.Forms.Label()
        Me.taxTotaltxt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.totaltxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.netamttxt = New System.Windows.Forms.TextBox()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Paneltot = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Notestxt = New System.Windows.Forms.TextBox()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panelitemsearch.SuspendLayout()
        Me.Panelmain.SuspendLayout()
        Me.Panelbuttons.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paneltot.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgList.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Right
        Me.dgList.Location = New System.Drawing.Point(659, 237)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.RowTemplate.Height = 35
        Me.dgList.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgList.Size = New System.Drawing.Size(254, 310)
        Me.dgList.TabIndex = 1
        '
        'ItemNametxt
        '
        Me.ItemNametxt.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ItemNametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemNametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemNametxt.Location = New System.Drawing.Point(176, 24)
        Me.ItemNametxt.MaxLength = 40
        Me.ItemNametxt.Name = "ItemNametxt"
        Me.ItemNametxt.ReadOnly = True
        Me.ItemNametxt.Size = New System.Drawing.Size(457, 21)
        Me.ItemNametxt.TabIndex = 1
        Me.ItemNametxt.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Notestxt)
        Me.Panel1.Controls.Add(Me.Panelitemsearch)
        Me.Panel1.Controls.Add(Me.Panelmain)
        Me.Panel1.Controls.Add(Me.Panelbuttons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(906, 230)
        Me.Panel1.TabIndex = 16
        '
        'Panelitemsearch
        '
        Me.Panelitemsearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panelitemsearch.Controls.Add(Me.btnAdd)
        Me.Panelitemsearch.Controls.Add(Me.itemtaxAmttxt)
        Me.Panelitemsearch.Controls.Add(Me.lbltaxAmt)
        Me.Panelitemsearch.Controls.Add(Me.Label17)
        Me.Panelitemsearch.Controls.Add(Me.btnSearch)
        Me.Panelitemsearch.Controls.Add(Me.ItemNametxt)
        Me.Panelitemsearch.Controls.Add(Me.codetxt)
        Me.Panelitemsearch.Controls.Add(Me.Label1)
        Me.Panelitemsearch.Controls.Add(Me.Unittxt)
        Me.Panelitemsearch.Controls.Add(Me.costtxt)
        Me.Panelitemsearch.Controls.Add(Me.Label12)
        Me.Panelitemsearch.Controls.Add(Me.Label10)
        Me.Panelitemsearch.Controls.Add(Me.Label6)
        Me.Panelitemsearch.Controls.Add(Me.itemamttxt)
        Me.Panelitemsearch.Controls.Add(Me.pricetxt)
        Me.Panelitemsearch.Controls.Add(Me.Label9)
        Me.Panelitemsearch.Controls.Add(Me.Label7)
        Me.Panelitemsearch.Controls.Add(Me.qtytxt)
        Me.Panelitemsearch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panelitemsearch.Location = New System.Drawing.Point(0, 119)
        Me.Panelitemsearch.Name = "Panelitemsearch"
        Me.Panelitemsearch.Size = New System.Drawing.Size(652, 111)
        Me.Panelitemsearch.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAdd.Image = My.Resources.Resources.pluspnk
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(558, 69)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 32)
        Me.btnAdd.TabIndex = 38
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'itemtaxAmttxt
        '
        Me.itemtaxAmttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.itemtaxAmttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemtaxAmttxt.Location = New System.Drawing.Point(246, 80)
        Me.itemtaxAmttxt.MaxLength = 10
        Me.itemtaxAmttxt.Name = "itemtaxAmttxt"
        Me.itemtaxAmttxt.ReadOnly = True
        Me.itemtaxAmttxt.Size = New System.Drawing.Size(81, 21)
        Me.itemtaxAmttxt.TabIndex = 36
        Me.itemtaxAmttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbltaxAmt
        '
        Me.lbltaxAmt.AutoSize = True
        Me.lbltaxAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxAmt.Location = New System.Drawing.Point(247, 59)
        Me.lbltaxAmt.Name = "lbltaxAmt"
        Me.lbltaxAmt.Size = New System.Drawing.Size(58, 15)
        Me.lbltaxAmt.TabIndex = 37
        Me.lbltaxAmt.Text = "Tax Amt"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(89, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 15)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Unit"
        '
        'btnSearch
        '
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(149, 23)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(25, 23)
        Me.btnSearch.TabIndex = 34
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'codetxt
        '
        Me.codetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codetxt.Location = New System.Drawing.Point(9, 24)
        Me.codetxt.MaxLength = 14
        Me.codetxt.Name = "codetxt"
        Me.codetxt.Size = New System.Drawing.Size(138, 21)
        Me.codetxt.TabIndex = 0
        Me.codetxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Search / Code"
        '
        'Unittxt
        '
        Me.Unittxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Unittxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unittxt.Location = New System.Drawing.Point(90, 80)
        Me.Unittxt.MaxLength = 10
        Me.Unittxt.Name = "Unittxt"
        Me.Unittxt.ReadOnly = True
        Me.Unittxt.Size = New System.Drawing.Size(57, 21)
        Me.Unittxt.TabIndex = 33
        Me.Unittxt.TabStop = False
        Me.Unittxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'costtxt
        '
        Me.costtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.costtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.costtxt.Location = New System.Drawing.Point(367, 47)
        Me.costtxt.MaxLength = 10
        Me.costtxt.Name = "costtxt"
        Me.costtxt.Size = New System.Drawing.Size(80, 21)
        Me.costtxt.TabIndex = 2
        Me.costtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.costtxt.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.Location = New System.Drawing.Point(586, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Export"
        Me.Label12.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(444, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Amount"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(339, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "PRate"
        Me.Label6.Visible = False
        '
        'itemamttxt
        '
        Me.itemamttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.itemamttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemamttxt.Location = New System.Drawing.Point(443, 80)
        Me.itemamttxt.MaxLength = 10
        Me.itemamttxt.Name = "itemamttxt"
        Me.itemamttxt.ReadOnly = True
        Me.itemamttxt.Size = New System.Drawing.Size(100, 21)
        Me.itemamttxt.TabIndex = 7
        '
        'pricetxt
        '
        Me.pricetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.pricetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pricetxt.Location = New System.Drawing.Point(159, 80)
        Me.pricetxt.MaxLength = 10
        Me.pricetxt.Name = "pricetxt"
        Me.pricetxt.Size = New System.Drawing.Size(81, 21)
        Me.pricetxt.TabIndex = 3
        Me.pricetxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Qty"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(156, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 15)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "S.Price"
        '
        'qtytxt
        '
        Me.qtytxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.qtytxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtytxt.Location = New System.Drawing.Point(6, 80)
        Me.qtytxt.MaxLength = 10
        Me.qtytxt.Name = "qtytxt"
        Me.qtytxt.Size = New System.Drawing.Size(80, 21)
        Me.qtytxt.TabIndex = 1
        Me.qtytxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelmain.Controls.Add(Me.Button1)
        Me.Panelmain.Controls.Add(Me.btnCustSearch)
        Me.Panelmain.Controls.Add(Me.txtEntryNo)
        Me.Panelmain.Controls.Add(Me.cmbAccount)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.cmbPayMode)
        Me.Panelmain.Controls.Add(Me.vchrnotxt)
        Me.Panelmain.Controls.Add(Me.Label8)
        Me.Panelmain.Controls.Add(Me.Label4)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.DtptransDate)
        Me.Panelmain.Controls.Add(Me.invnotxt)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Size = New System.Drawing.Size(652, 77)
        Me.Panelmain.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = My.Resources.Resources.plus
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(413, 38)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 25)
        Me.Button1.TabIndex = 242
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = CType(resources.GetObject("btnCustSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(386, 38)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(26, 25)
        Me.btnCustSearch.TabIndex = 51
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryNo.Location = New System.Drawing.Point(9, 29)
        Me.txtEntryNo.Name = "txtEntryNo"
        Me.txtEntryNo.Size = New System.Drawing.Size(57, 21)
        Me.txtEntryNo.TabIndex = 50
        Me.txtEntryNo.Visible = False
        '
        'cmbAccount
        '
        Me.cmbAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAccount.DropDownHeight = 316
        Me.cmbAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccount.FormattingEnabled = True
        Me.cmbAccount.IntegralHeight = False
        Me.cmbAccount.ItemHeight = 15
        Me.cmbAccount.Location = New System.Drawing.Point(85, 39)
        Me.cmbAccount.MaxLength = 50
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(300, 23)
        Me.cmbAccount.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Customer"
        '
        'cmbPayMode
        '
        Me.cmbPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayMode.FormattingEnabled = True
        Me.cmbPayMode.IntegralHeight = False
        Me.cmbPayMode.ItemHeight = 15
        Me.cmbPayMode.Items.AddRange(New Object() {"<Select>", "Cash", "Credit", "Card"})
        Me.cmbPayMode.Location = New System.Drawing.Point(529, 37)
        Me.cmbPayMode.Name = "cmbPayMode"
        Me.cmbPayMode.Size = New System.Drawing.Size(107, 23)
        Me.cmbPayMode.TabIndex = 12
        '
        'vchrnotxt
        '
        Me.vchrnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.vchrnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vchrnotxt.Location = New System.Drawing.Point(85, 7)
        Me.vchrnotxt.MaxLength = 30
        Me.vchrnotxt.Name = "vchrnotxt"
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.Size = New System.Drawing.Size(99, 21)
        Me.vchrnotxt.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(451, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 15)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Pay mode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Vchr No"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(452, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 15)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Ref No"
        '
        'DtptransDate
        '
        Me.DtptransDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtptransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtptransDate.Location = New System.Drawing.Point(259, 9)
        Me.DtptransDate.Name = "DtptransDate"
        Me.DtptransDate.Size = New System.Drawing.Size(152, 21)
        Me.DtptransDate.TabIndex = 9
        '
        'invnotxt
        '
        Me.invnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.invnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.invnotxt.Location = New System.Drawing.Point(529, 6)
        Me.invnotxt.MaxLength = 15
        Me.invnotxt.Name = "invnotxt"
        Me.invnotxt.Size = New System.Drawing.Size(107, 21)
        Me.invnotxt.TabIndex = 10
        '
        'Panelbuttons
        '
        Me.Panelbuttons.BackColor = System.Drawing.Color.Honeydew
        Me.Panelbuttons.Controls.Add(Me.chkPreview)
        Me.Panelbuttons.Controls.Add(Me.btnPrint)
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Controls.Add(Me.searchtxt)
        Me.Panelbuttons.Controls.Add(Me.Label11)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(652, 0)
        Me.Panelbuttons.Name = "Panelbuttons"
        Me.Panelbuttons.Size = New System.Drawing.Size(254, 230)
        Me.Panelbuttons.TabIndex = 0
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Checked = True
        Me.chkPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPreview.Location = New System.Drawing.Point(3, 170)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(76, 19)
        Me.chkPreview.TabIndex = 210
        Me.chkPreview.Text = "Preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(83, 162)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(161, 31)
        Me.btnPrint.TabIndex = 209
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Location = New System.Drawing.Point(8, 2)
        Me.Panelnavig.Name = "Panelnavig"
        Me.Panelnavig.Size = New System.Drawing.Size(55, 158)
        Me.Panelnavig.TabIndex = 34
        '
        'btnmoveLast
        '
        Me.btnmoveLast.BackgroundImage = CType(resources.GetObject("btnmoveLast.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.Image = My.Resources.Resources.movefirst
        Me.btnmoveLast.Location = New System.Drawing.Point(12, 5)
        Me.btnmoveLast.Name = "btnmoveLast"
        Me.btnmoveLast.Size = New System.Drawing.Size(32, 32)
        Me.btnmoveLast.TabIndex = 54
        Me.btnmoveLast.UseVisualStyleBackColor = True
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.Image = My.Resources.Resources.movelast
        Me.btnmoveFirst.Location = New System.Drawing.Point(12, 119)
        Me.btnmoveFirst.Name = "btnmoveFirst"
        Me.btnmoveFirst.Size = New System.Drawing.Size(32, 32)
        Me.btnmoveFirst.TabIndex = 51
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        '
        'btnmoveNext
        '
        Me.btnmoveNext.BackgroundImage = CType(resources.GetObject("btnmoveNext.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.Image = My.Resources.Resources.movenext
        Me.btnmoveNext.Location = New System.Drawing.Point(12, 81)
        Me.btnmoveNext.Name = "btnmoveNext"
        Me.btnmoveNext.Size = New System.Drawing.Size(32, 32)
        Me.btnmoveNext.TabIndex = 53
        Me.btnmoveNext.UseVisualStyleBackColor = True
        '
        'btnmovePrev
        '
        Me.btnmovePrev.BackgroundImage = CType(resources.GetObject("btnmovePrev.BackgroundImage"), System.Drawing.Image)
        Me.btnmovePrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmovePrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmovePrev.Image = My.Resources.Resources.moveprev
        Me.btnmovePrev.Location = New System.Drawing.Point(12, 43)
        Me.btnmovePrev.Name = "btnmovePrev"
        Me.btnmovePrev.Size = New System.Drawing.Size(32, 32)
        Me.btnmovePrev.TabIndex = 52
        Me.btnmovePrev.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.SystemColors.Control
        Me.btnDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(83, 131)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnDel.Size = New System.Drawing.Size(161, 31)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "Delete"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.Control
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.Location = New System.Drawing.Point(83, 100)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(161, 31)
        Me.btnAbort.TabIndex = 5
        Me.btnAbort.Text = "Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(83, 38)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(161, 31)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(83, 69)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnEdit.Size = New System.Drawing.Size(161, 31)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.Location = New System.Drawing.Point(83, 7)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(161, 31)
        Me.btnnew.TabIndex = 1
        Me.btnnew.Text = "New"
        Me.btnnew.UseVisualStyleBackColor = True
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(145, 206)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(99, 21)
        Me.searchtxt.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(80, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Search"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(351, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Additions"
        Me.Label16.Visible = False
        '
        'lbldisc
        '
        Me.lbldisc.AutoSize = True
        Me.lbldisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldisc.Location = New System.Drawing.Point(438, 4)
        Me.lbldisc.Name = "lbldisc"
        Me.lbldisc.Size = New System.Drawing.Size(63, 15)
        Me.lbldisc.TabIndex = 49
        Me.lbldisc.Text = "Discount"
        Me.lbldisc.Visible = False
        '
        'additionstxt
        '
        Me.additionstxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.additionstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.additionstxt.Location = New System.Drawing.Point(353, 24)
        Me.additionstxt.MaxLength = 10
        Me.additionstxt.Name = "additionstxt"
        Me.additionstxt.Size = New System.Drawing.Size(56, 21)
        Me.additionstxt.TabIndex = 14
        Me.additionstxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.additionstxt.Visible = False
        '
        'discountxt
        '
        Me.discountxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.discountxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.discountxt.Location = New System.Drawing.Point(441, 24)
        Me.discountxt.MaxLength = 10
        Me.discountxt.Name = "discountxt"
        Me.discountxt.Size = New System.Drawing.Size(58, 21)
        Me.discountxt.TabIndex = 15
        Me.discountxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.discountxt.Visible = False
        '
        'lbltaxtot
        '
        Me.lbltaxtot.AutoSize = True
        Me.lbltaxtot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxtot.Location = New System.Drawing.Point(271, 4)
        Me.lbltaxtot.Name = "lbltaxtot"
        Me.lbltaxtot.Size = New System.Drawing.Size(58, 15)
        Me.lbltaxtot.TabIndex = 47
        Me.lbltaxtot.Text = "Tax Amt"
        '
        'taxTotaltxt
        '
        Me.taxTotaltxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.taxTotaltxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taxTotaltxt.Location = New System.Drawing.Point(274, 24)
        Me.taxTotaltxt.MaxLength = 10
        Me.taxTotaltxt.Name = "taxTotaltxt"
        Me.taxTotaltxt.ReadOnly = True
        Me.taxTotaltxt.Size = New System.Drawing.Size(58, 21)
        Me.taxTotaltxt.TabIndex = 13
        Me.taxTotaltxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(174, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 15)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Total"
        '
        'totaltxt
        '
        Me.totaltxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.totaltxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totaltxt.Location = New System.Drawing.Point(175, 23)
        Me.totaltxt.MaxLength = 10
        Me.totaltxt.Name = "totaltxt"
        Me.totaltxt.ReadOnly = True
        Me.totaltxt.Size = New System.Drawing.Size(80, 21)
        Me.totaltxt.TabIndex = 44
        Me.totaltxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(540, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Net Amt"
        '
        'netamttxt
        '
        Me.netamttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.netamttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.netamttxt.Location = New System.Drawing.Point(544, 23)
        Me.netamttxt.MaxLength = 10
        Me.netamttxt.Name = "netamttxt"
        Me.netamttxt.ReadOnly = True
        Me.netamttxt.Size = New System.Drawing.Size(102, 21)
        Me.netamttxt.TabIndex = 42
        Me.netamttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Location = New System.Drawing.Point(7, 237)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(652, 258)
        Me.dgEntry.TabIndex = 18
        '
        'Paneltot
        '
        Me.Paneltot.Controls.Add(Me.netamttxt)
        Me.Paneltot.Controls.Add(Me.Label16)
        Me.Paneltot.Controls.Add(Me.Label3)
        Me.Paneltot.Controls.Add(Me.lbldisc)
        Me.Paneltot.Controls.Add(Me.totaltxt)
        Me.Paneltot.Controls.Add(Me.additionstxt)
        Me.Paneltot.Controls.Add(Me.Label13)
        Me.Paneltot.Controls.Add(Me.discountxt)
        Me.Paneltot.Controls.Add(Me.taxTotaltxt)
        Me.Paneltot.Controls.Add(Me.lbltaxtot)
        Me.Paneltot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Paneltot.Location = New System.Drawing.Point(7, 495)
        Me.Paneltot.Name = "Paneltot"
        Me.Paneltot.Size = New System.Drawing.Size(652, 52)
        Me.Paneltot.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 86)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 15)
        Me.Label14.TabIndex = 246
        Me.Label14.Text = "Notes"
        '
        'Notestxt
        '
        Me.Notestxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notestxt.ForeColor = System.Drawing.Color.Maroon
        Me.Notestxt.Location = New System.Drawing.Point(84, 81)
        Me.Notestxt.MaxLength = 100
        Me.Notestxt.Multiline = True
        Me.Notestxt.Name = "Notestxt"
        Me.Notestxt.Size = New System.Drawing.Size(552, 32)
        Me.Notestxt.TabIndex = 245
        Me.Notestxt.TabStop = False
        '
        'frmsales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 554)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Paneltot)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmsales"
        Me.Padding = New System.Windows.Forms.Padding(7)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Invoice"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panelitemsearch.ResumeLayout(False)
        Me.Panelitemsearch.PerformLayout()
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.Panelbuttons.ResumeLayout(False)
        Me.Panelbuttons.PerformLayout()
        Me.Panelnavig.ResumeLayout(False)
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Paneltot.ResumeLayout(False)
        Me.Paneltot.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
