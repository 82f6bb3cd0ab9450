<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmstockItems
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
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ItemNametxt = New System.Windows.Forms.TextBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkHidden = New System.Windows.Forms.CheckBox()
        Me.dispOrdertxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.btnAddGrp = New System.Windows.Forms.Button()
        Me.cmbgroup = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.barcodetxt = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.cmbUnit = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.opstocktxt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pricetxt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.costtxt = New System.Windows.Forms.TextBox()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.taxratetxt = New System.Windows.Forms.TextBox()
        Me.lbltax = New System.Windows.Forms.Label()
        Me.reordertxt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkOpen = New System.Windows.Forms.CheckBox()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.opCosttxt = New System.Windows.Forms.TextBox()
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
        Me.dgEntry.Location = New System.Drawing.Point(6, 200)
        Me.dgEntry.Margin = New System.Windows.Forms.Padding(2)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(782, 345)
        Me.dgEntry.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 37)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Item Name"
        '
        'ItemNametxt
        '
        Me.ItemNametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemNametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemNametxt.Location = New System.Drawing.Point(83, 34)
        Me.ItemNametxt.Margin = New System.Windows.Forms.Padding(2)
        Me.ItemNametxt.MaxLength = 40
        Me.ItemNametxt.Name = "ItemNametxt"
        Me.ItemNametxt.Size = New System.Drawing.Size(322, 21)
        Me.ItemNametxt.TabIndex = 1
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInactive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInactive.Location = New System.Drawing.Point(338, 120)
        Me.chkInactive.Margin = New System.Windows.Forms.Padding(2)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(75, 19)
        Me.chkInactive.TabIndex = 6
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(445, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Import from excel"
        Me.Label3.Visible = False
        '
        'chkHidden
        '
        Me.chkHidden.AutoSize = True
        Me.chkHidden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHidden.Location = New System.Drawing.Point(467, 63)
        Me.chkHidden.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(72, 19)
        Me.chkHidden.TabIndex = 5
        Me.chkHidden.Text = "Hidden"
        Me.chkHidden.UseVisualStyleBackColor = True
        Me.chkHidden.Visible = False
        '
        'dispOrdertxt
        '
        Me.dispOrdertxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.dispOrdertxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dispOrdertxt.Location = New System.Drawing.Point(467, 48)
        Me.dispOrdertxt.Margin = New System.Windows.Forms.Padding(2)
        Me.dispOrdertxt.MaxLength = 30
        Me.dispOrdertxt.Name = "dispOrdertxt"
        Me.dispOrdertxt.Size = New System.Drawing.Size(34, 21)
        Me.dispOrdertxt.TabIndex = 3
        Me.dispOrdertxt.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(455, 70)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "List Order"
        Me.Label4.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.panelentry)
        Me.Panel1.Controls.Add(Me.btnnew)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.taxratetxt)
        Me.Panel1.Controls.Add(Me.lbltax)
        Me.Panel1.Controls.Add(Me.reordertxt)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.chkOpen)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnAbort)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.dispOrdertxt)
        Me.Panel1.Controls.Add(Me.chkHidden)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(782, 194)
        Me.Panel1.TabIndex = 16
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.Label14)
        Me.panelentry.Controls.Add(Me.opCosttxt)
        Me.panelentry.Controls.Add(Me.btnAddGrp)
        Me.panelentry.Controls.Add(Me.cmbgroup)
        Me.panelentry.Controls.Add(Me.Label13)
        Me.panelentry.Controls.Add(Me.Label7)
        Me.panelentry.Controls.Add(Me.barcodetxt)
        Me.panelentry.Controls.Add(Me.lblPrice)
        Me.panelentry.Controls.Add(Me.cmbUnit)
        Me.panelentry.Controls.Add(Me.Label9)
        Me.panelentry.Controls.Add(Me.opstocktxt)
        Me.panelentry.Controls.Add(Me.Label8)
        Me.panelentry.Controls.Add(Me.pricetxt)
        Me.panelentry.Controls.Add(Me.Label6)
        Me.panelentry.Controls.Add(Me.costtxt)
        Me.panelentry.Controls.Add(Me.cmbCategory)
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.codetxt)
        Me.panelentry.Controls.Add(Me.Label5)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.ItemNametxt)
        Me.panelentry.Controls.Add(Me.chkInactive)
        Me.panelentry.Location = New System.Drawing.Point(4, 9)
        Me.panelentry.Margin = New System.Windows.Forms.Padding(2)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(422, 181)
        Me.panelentry.TabIndex = 86
        '
        'btnAddGrp
        '
        Me.btnAddGrp.BackColor = System.Drawing.Color.Transparent
        Me.btnAddGrp.BackgroundImage = My.Resources.Resources.plus
        Me.btnAddGrp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddGrp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddGrp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAddGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddGrp.Location = New System.Drawing.Point(378, 57)
        Me.btnAddGrp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAddGrp.Name = "btnAddGrp"
        Me.btnAddGrp.Size = New System.Drawing.Size(27, 23)
        Me.btnAddGrp.TabIndex = 37
        Me.btnAddGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddGrp.UseVisualStyleBackColor = False
        '
        'cmbgroup
        '
        Me.cmbgroup.DropDownHeight = 250
        Me.cmbgroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbgroup.FormattingEnabled = True
        Me.cmbgroup.IntegralHeight = False
        Me.cmbgroup.ItemHeight = 15
        Me.cmbgroup.Location = New System.Drawing.Point(83, 57)
        Me.cmbgroup.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbgroup.Name = "cmbgroup"
        Me.cmbgroup.Size = New System.Drawing.Size(292, 23)
        Me.cmbgroup.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 63)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 15)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Group"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(196, 11)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Barcode"
        '
        'barcodetxt
        '
        Me.barcodetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.barcodetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barcodetxt.Location = New System.Drawing.Point(264, 8)
        Me.barcodetxt.Margin = New System.Windows.Forms.Padding(2)
        Me.barcodetxt.MaxLength = 14
        Me.barcodetxt.Name = "barcodetxt"
        Me.barcodetxt.Size = New System.Drawing.Size(142, 21)
        Me.barcodetxt.TabIndex = 1
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.Location = New System.Drawing.Point(6, 134)
        Me.lblPrice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(40, 15)
        Me.lblPrice.TabIndex = 20
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbUnit
        '
        Me.cmbUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.IntegralHeight = False
        Me.cmbUnit.ItemHeight = 15
        Me.cmbUnit.Items.AddRange(New Object() {"PCS", "NO", "DOZ", "PKT", "CTN", "MTR", "ROL", "LEN", "BOX", "SFT", "SQM"})
        Me.cmbUnit.Location = New System.Drawing.Point(83, 82)
        Me.cmbUnit.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUnit.MaxLength = 3
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(80, 23)
        Me.cmbUnit.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 156)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Op.Stock"
        '
        'opstocktxt
        '
        Me.opstocktxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.opstocktxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opstocktxt.Location = New System.Drawing.Point(83, 152)
        Me.opstocktxt.Margin = New System.Windows.Forms.Padding(2)
        Me.opstocktxt.MaxLength = 10
        Me.opstocktxt.Name = "opstocktxt"
        Me.opstocktxt.Size = New System.Drawing.Size(80, 21)
        Me.opstocktxt.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 89)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Unit"
        '
        'pricetxt
        '
        Me.pricetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.pricetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pricetxt.Location = New System.Drawing.Point(83, 130)
        Me.pricetxt.Margin = New System.Windows.Forms.Padding(2)
        Me.pricetxt.MaxLength = 10
        Me.pricetxt.Name = "pricetxt"
        Me.pricetxt.Size = New System.Drawing.Size(79, 21)
        Me.pricetxt.TabIndex = 5
        Me.pricetxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 113)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Cost"
        '
        'costtxt
        '
        Me.costtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.costtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.costtxt.Location = New System.Drawing.Point(83, 107)
        Me.costtxt.Margin = New System.Windows.Forms.Padding(2)
        Me.costtxt.MaxLength = 10
        Me.costtxt.Name = "costtxt"
        Me.costtxt.Size = New System.Drawing.Size(80, 21)
        Me.costtxt.TabIndex = 4
        Me.costtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.IntegralHeight = False
        Me.cmbCategory.ItemHeight = 15
        Me.cmbCategory.Items.AddRange(New Object() {"1.Stock Items"})
        Me.cmbCategory.Location = New System.Drawing.Point(264, 90)
        Me.cmbCategory.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(142, 23)
        Me.cmbCategory.TabIndex = 6
        Me.cmbCategory.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Item Code"
        '
        'codetxt
        '
        Me.codetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codetxt.Location = New System.Drawing.Point(83, 7)
        Me.codetxt.Margin = New System.Windows.Forms.Padding(2)
        Me.codetxt.MaxLength = 10
        Me.codetxt.Name = "codetxt"
        Me.codetxt.Size = New System.Drawing.Size(80, 21)
        Me.codetxt.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(198, 87)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Category"
        Me.Label5.Visible = False
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(601, 10)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(2)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(170, 31)
        Me.btnnew.TabIndex = 0
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.Location = New System.Drawing.Point(482, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 18)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Export"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(603, 166)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Search"
        '
        'taxratetxt
        '
        Me.taxratetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.taxratetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taxratetxt.Location = New System.Drawing.Point(479, 67)
        Me.taxratetxt.Margin = New System.Windows.Forms.Padding(2)
        Me.taxratetxt.MaxLength = 10
        Me.taxratetxt.Name = "taxratetxt"
        Me.taxratetxt.Size = New System.Drawing.Size(60, 21)
        Me.taxratetxt.TabIndex = 9
        Me.taxratetxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.taxratetxt.Visible = False
        '
        'lbltax
        '
        Me.lbltax.AutoSize = True
        Me.lbltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltax.Location = New System.Drawing.Point(464, 70)
        Me.lbltax.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbltax.Name = "lbltax"
        Me.lbltax.Size = New System.Drawing.Size(64, 15)
        Me.lbltax.TabIndex = 31
        Me.lbltax.Text = "Tax Rate"
        Me.lbltax.Visible = False
        '
        'reordertxt
        '
        Me.reordertxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.reordertxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reordertxt.Location = New System.Drawing.Point(467, 66)
        Me.reordertxt.Margin = New System.Windows.Forms.Padding(2)
        Me.reordertxt.MaxLength = 10
        Me.reordertxt.Name = "reordertxt"
        Me.reordertxt.Size = New System.Drawing.Size(81, 21)
        Me.reordertxt.TabIndex = 8
        Me.reordertxt.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(445, 67)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Re Order Level"
        Me.Label10.Visible = False
        '
        'chkOpen
        '
        Me.chkOpen.AutoSize = True
        Me.chkOpen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpen.Location = New System.Drawing.Point(448, 46)
        Me.chkOpen.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOpen.Name = "chkOpen"
        Me.chkOpen.Size = New System.Drawing.Size(92, 19)
        Me.chkOpen.TabIndex = 32
        Me.chkOpen.Text = "Open Item"
        Me.chkOpen.UseVisualStyleBackColor = True
        Me.chkOpen.Visible = False
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(671, 164)
        Me.searchtxt.Margin = New System.Windows.Forms.Padding(2)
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
        Me.btnSave.Location = New System.Drawing.Point(601, 41)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(170, 31)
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
        Me.btnAbort.Location = New System.Drawing.Point(601, 72)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(170, 31)
        Me.btnAbort.TabIndex = 8
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(168, 154)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 15)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Op.Cost"
        '
        'opCosttxt
        '
        Me.opCosttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.opCosttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCosttxt.Location = New System.Drawing.Point(228, 151)
        Me.opCosttxt.Margin = New System.Windows.Forms.Padding(2)
        Me.opCosttxt.MaxLength = 10
        Me.opCosttxt.Name = "opCosttxt"
        Me.opCosttxt.Size = New System.Drawing.Size(69, 21)
        Me.opCosttxt.TabIndex = 38
        Me.opCosttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmstockItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 551)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmstockItems"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory Items"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelentry.ResumeLayout(False)
        Me.panelentry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ItemNametxt As System.Windows.Forms.TextBox
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkHidden As System.Windows.Forms.CheckBox
    Friend WithEvents dispOrdertxt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents codetxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents pricetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents costtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents opstocktxt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents reordertxt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbltax As System.Windows.Forms.Label
    Friend WithEvents taxratetxt As System.Windows.Forms.TextBox
    Friend WithEvents chkOpen As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents barcodetxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbgroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents panelentry As Panel
    Friend WithEvents btnAddGrp As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents opCosttxt As System.Windows.Forms.TextBox
End Class
