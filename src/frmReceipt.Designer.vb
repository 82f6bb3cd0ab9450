<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceipt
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceipt))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Paneljcno = New System.Windows.Forms.Panel()
        Me.picWA = New System.Windows.Forms.PictureBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.lblhead = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Phonetxt = New System.Windows.Forms.TextBox()
        Me.lblBal1 = New System.Windows.Forms.Label()
        Me.lblAcBalance = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panelsubs = New System.Windows.Forms.Panel()
        Me.Searchmembtn = New System.Windows.Forms.Button()
        Me.MahNotxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.memnametxt = New System.Windows.Forms.TextBox()
        Me.PanelCheque = New System.Windows.Forms.Panel()
        Me.chequenotxt = New System.Windows.Forms.TextBox()
        Me.dtpChequeDate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPayFrom = New System.Windows.Forms.ComboBox()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbPaymode = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbpaytype = New System.Windows.Forms.ComboBox()
        Me.cmbAccount = New System.Windows.Forms.ComboBox()
        Me.lblinvtot = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RefNotxt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbldisc = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Narrationtxt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.amounttxt = New System.Windows.Forms.TextBox()
        Me.lbltype = New System.Windows.Forms.Label()
        Me.disctxt = New System.Windows.Forms.TextBox()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.StatusCmb = New System.Windows.Forms.ComboBox()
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
        Me.DGInv = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Paneljcno.SuspendLayout()
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelmain.SuspendLayout()
        Me.panelsubs.SuspendLayout()
        Me.PanelCheque.SuspendLayout()
        Me.Panelbuttons.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        CType(Me.DGInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgList.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Right
        Me.dgList.Location = New System.Drawing.Point(703, 247)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.RowTemplate.Height = 26
        Me.dgList.Size = New System.Drawing.Size(375, 280)
        Me.dgList.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Paneljcno)
        Me.Panel1.Controls.Add(Me.Panelmain)
        Me.Panel1.Controls.Add(Me.Panelbuttons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1071, 240)
        Me.Panel1.TabIndex = 16
        '
        'Paneljcno
        '
        Me.Paneljcno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paneljcno.Controls.Add(Me.picWA)
        Me.Paneljcno.Controls.Add(Me.btnPrint)
        Me.Paneljcno.Controls.Add(Me.vchrnotxt)
        Me.Paneljcno.Controls.Add(Me.lblhead)
        Me.Paneljcno.Controls.Add(Me.Label4)
        Me.Paneljcno.Controls.Add(Me.txtEntryNo)
        Me.Paneljcno.Dock = System.Windows.Forms.DockStyle.Right
        Me.Paneljcno.Location = New System.Drawing.Point(696, 0)
        Me.Paneljcno.Margin = New System.Windows.Forms.Padding(6, 3, 6, 3)
        Me.Paneljcno.Name = "Paneljcno"
        Me.Paneljcno.Size = New System.Drawing.Size(145, 240)
        Me.Paneljcno.TabIndex = 2
        '
        'picWA
        '
        Me.picWA.BackgroundImage = My.Resources.Resources.wa1
        Me.picWA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWA.Enabled = False
        Me.picWA.Location = New System.Drawing.Point(105, 157)
        Me.picWA.Name = "picWA"
        Me.picWA.Size = New System.Drawing.Size(31, 30)
        Me.picWA.TabIndex = 224
        Me.picWA.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(10, 95)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(125, 31)
        Me.btnPrint.TabIndex = 207
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'vchrnotxt
        '
        Me.vchrnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.vchrnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vchrnotxt.Location = New System.Drawing.Point(10, 65)
        Me.vchrnotxt.MaxLength = 30
        Me.vchrnotxt.Name = "vchrnotxt"
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.Size = New System.Drawing.Size(125, 24)
        Me.vchrnotxt.TabIndex = 8
        '
        'lblhead
        '
        Me.lblhead.BackColor = System.Drawing.Color.PeachPuff
        Me.lblhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhead.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblhead.Location = New System.Drawing.Point(2, 4)
        Me.lblhead.Name = "lblhead"
        Me.lblhead.Size = New System.Drawing.Size(139, 23)
        Me.lblhead.TabIndex = 30
        Me.lblhead.Text = "RECEIPT"
        Me.lblhead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Receipt No"
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(78, 21)
        Me.txtEntryNo.Name = "txtEntryNo"
        Me.txtEntryNo.Size = New System.Drawing.Size(57, 21)
        Me.txtEntryNo.TabIndex = 50
        Me.txtEntryNo.Visible = False
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelmain.Controls.Add(Me.btnCustSearch)
        Me.Panelmain.Controls.Add(Me.Button1)
        Me.Panelmain.Controls.Add(Me.Phonetxt)
        Me.Panelmain.Controls.Add(Me.lblBal1)
        Me.Panelmain.Controls.Add(Me.lblAcBalance)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.panelsubs)
        Me.Panelmain.Controls.Add(Me.PanelCheque)
        Me.Panelmain.Controls.Add(Me.cmbPayFrom)
        Me.Panelmain.Controls.Add(Me.DtptransDate)
        Me.Panelmain.Controls.Add(Me.cmbPaymode)
        Me.Panelmain.Controls.Add(Me.Label6)
        Me.Panelmain.Controls.Add(Me.cmbpaytype)
        Me.Panelmain.Controls.Add(Me.cmbAccount)
        Me.Panelmain.Controls.Add(Me.lblinvtot)
        Me.Panelmain.Controls.Add(Me.Label18)
        Me.Panelmain.Controls.Add(Me.RefNotxt)
        Me.Panelmain.Controls.Add(Me.Label15)
        Me.Panelmain.Controls.Add(Me.lbldisc)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.Narrationtxt)
        Me.Panelmain.Controls.Add(Me.Label16)
        Me.Panelmain.Controls.Add(Me.amounttxt)
        Me.Panelmain.Controls.Add(Me.lbltype)
        Me.Panelmain.Controls.Add(Me.disctxt)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Size = New System.Drawing.Size(841, 240)
        Me.Panelmain.TabIndex = 1
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = My.Resources.Resources.search
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(532, 72)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(22, 24)
        Me.btnCustSearch.TabIndex = 243
        Me.btnCustSearch.TabStop = False
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = My.Resources.Resources.add1
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(557, 73)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 242
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Phonetxt
        '
        Me.Phonetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phonetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Phonetxt.Location = New System.Drawing.Point(602, 170)
        Me.Phonetxt.MaxLength = 100
        Me.Phonetxt.Name = "Phonetxt"
        Me.Phonetxt.Size = New System.Drawing.Size(84, 21)
        Me.Phonetxt.TabIndex = 221
        Me.Phonetxt.Visible = False
        '
        'lblBal1
        '
        Me.lblBal1.AutoSize = True
        Me.lblBal1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBal1.Location = New System.Drawing.Point(590, 12)
        Me.lblBal1.Name = "lblBal1"
        Me.lblBal1.Size = New System.Drawing.Size(71, 15)
        Me.lblBal1.TabIndex = 220
        Me.lblBal1.Text = "Balance ?"
        '
        'lblAcBalance
        '
        Me.lblAcBalance.AutoSize = True
        Me.lblAcBalance.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAcBalance.Location = New System.Drawing.Point(593, 76)
        Me.lblAcBalance.Name = "lblAcBalance"
        Me.lblAcBalance.Size = New System.Drawing.Size(71, 15)
        Me.lblAcBalance.TabIndex = 219
        Me.lblAcBalance.Text = "Balance ?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(409, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 217
        Me.Label5.Text = "Date"
        '
        'panelsubs
        '
        Me.panelsubs.Controls.Add(Me.Searchmembtn)
        Me.panelsubs.Controls.Add(Me.MahNotxt)
        Me.panelsubs.Controls.Add(Me.Label3)
        Me.panelsubs.Controls.Add(Me.memnametxt)
        Me.panelsubs.Location = New System.Drawing.Point(6, 199)
        Me.panelsubs.Name = "panelsubs"
        Me.panelsubs.Size = New System.Drawing.Size(590, 33)
        Me.panelsubs.TabIndex = 216
        Me.panelsubs.Visible = False
        '
        'Searchmembtn
        '
        Me.Searchmembtn.BackgroundImage = CType(resources.GetObject("Searchmembtn.BackgroundImage"), System.Drawing.Image)
        Me.Searchmembtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Searchmembtn.Location = New System.Drawing.Point(165, 3)
        Me.Searchmembtn.Name = "Searchmembtn"
        Me.Searchmembtn.Size = New System.Drawing.Size(26, 27)
        Me.Searchmembtn.TabIndex = 127
        Me.Searchmembtn.UseVisualStyleBackColor = True
        '
        'MahNotxt
        '
        Me.MahNotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.MahNotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MahNotxt.Location = New System.Drawing.Point(87, 5)
        Me.MahNotxt.MaxLength = 10
        Me.MahNotxt.Name = "MahNotxt"
        Me.MahNotxt.ReadOnly = True
        Me.MahNotxt.Size = New System.Drawing.Size(77, 24)
        Me.MahNotxt.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "From"
        '
        'memnametxt
        '
        Me.memnametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.memnametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.memnametxt.Location = New System.Drawing.Point(192, 5)
        Me.memnametxt.MaxLength = 100
        Me.memnametxt.Name = "memnametxt"
        Me.memnametxt.Size = New System.Drawing.Size(386, 24)
        Me.memnametxt.TabIndex = 0
        '
        'PanelCheque
        '
        Me.PanelCheque.Controls.Add(Me.chequenotxt)
        Me.PanelCheque.Controls.Add(Me.dtpChequeDate)
        Me.PanelCheque.Controls.Add(Me.Label12)
        Me.PanelCheque.Controls.Add(Me.Label1)
        Me.PanelCheque.Location = New System.Drawing.Point(5, 170)
        Me.PanelCheque.Name = "PanelCheque"
        Me.PanelCheque.Size = New System.Drawing.Size(591, 28)
        Me.PanelCheque.TabIndex = 215
        Me.PanelCheque.Visible = False
        '
        'chequenotxt
        '
        Me.chequenotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chequenotxt.ForeColor = System.Drawing.Color.Maroon
        Me.chequenotxt.Location = New System.Drawing.Point(87, 3)
        Me.chequenotxt.MaxLength = 25
        Me.chequenotxt.Name = "chequenotxt"
        Me.chequenotxt.Size = New System.Drawing.Size(141, 23)
        Me.chequenotxt.TabIndex = 0
        '
        'dtpChequeDate
        '
        Me.dtpChequeDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpChequeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChequeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChequeDate.Location = New System.Drawing.Point(318, 6)
        Me.dtpChequeDate.Name = "dtpChequeDate"
        Me.dtpChequeDate.Size = New System.Drawing.Size(141, 21)
        Me.dtpChequeDate.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 17)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Cheq No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(237, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Chq Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPayFrom
        '
        Me.cmbPayFrom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPayFrom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPayFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPayFrom.FormattingEnabled = True
        Me.cmbPayFrom.IntegralHeight = False
        Me.cmbPayFrom.ItemHeight = 16
        Me.cmbPayFrom.Location = New System.Drawing.Point(247, 6)
        Me.cmbPayFrom.Name = "cmbPayFrom"
        Me.cmbPayFrom.Size = New System.Drawing.Size(337, 24)
        Me.cmbPayFrom.TabIndex = 1
        '
        'DtptransDate
        '
        Me.DtptransDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtptransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtptransDate.Location = New System.Drawing.Point(459, 39)
        Me.DtptransDate.Name = "DtptransDate"
        Me.DtptransDate.Size = New System.Drawing.Size(125, 21)
        Me.DtptransDate.TabIndex = 3
        '
        'cmbPaymode
        '
        Me.cmbPaymode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPaymode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPaymode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymode.FormattingEnabled = True
        Me.cmbPaymode.IntegralHeight = False
        Me.cmbPaymode.ItemHeight = 16
        Me.cmbPaymode.Items.AddRange(New Object() {"Cash", "Cheque", "Bank/Transfer"})
        Me.cmbPaymode.Location = New System.Drawing.Point(93, 6)
        Me.cmbPaymode.Name = "cmbPaymode"
        Me.cmbPaymode.Size = New System.Drawing.Size(150, 24)
        Me.cmbPaymode.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.TabIndex = 211
        Me.Label6.Text = "Rec mode"
        '
        'cmbpaytype
        '
        Me.cmbpaytype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbpaytype.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbpaytype.FormattingEnabled = True
        Me.cmbpaytype.IntegralHeight = False
        Me.cmbpaytype.ItemHeight = 16
        Me.cmbpaytype.Items.AddRange(New Object() {"Income", "Customer", "Bank Withdrawal", "Staff", "Others"})
        Me.cmbpaytype.Location = New System.Drawing.Point(93, 39)
        Me.cmbpaytype.Name = "cmbpaytype"
        Me.cmbpaytype.Size = New System.Drawing.Size(303, 24)
        Me.cmbpaytype.TabIndex = 2
        '
        'cmbAccount
        '
        Me.cmbAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAccount.DropDownHeight = 300
        Me.cmbAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccount.FormattingEnabled = True
        Me.cmbAccount.IntegralHeight = False
        Me.cmbAccount.ItemHeight = 16
        Me.cmbAccount.Location = New System.Drawing.Point(93, 72)
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(435, 24)
        Me.cmbAccount.TabIndex = 4
        '
        'lblinvtot
        '
        Me.lblinvtot.BackColor = System.Drawing.Color.Transparent
        Me.lblinvtot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinvtot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblinvtot.Location = New System.Drawing.Point(600, 206)
        Me.lblinvtot.Name = "lblinvtot"
        Me.lblinvtot.Size = New System.Drawing.Size(90, 23)
        Me.lblinvtot.TabIndex = 206
        Me.lblinvtot.Text = "Total Inv"
        Me.lblinvtot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblinvtot.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(430, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 17)
        Me.Label18.TabIndex = 206
        Me.Label18.Text = "Ref No"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RefNotxt
        '
        Me.RefNotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefNotxt.ForeColor = System.Drawing.Color.Maroon
        Me.RefNotxt.Location = New System.Drawing.Point(492, 101)
        Me.RefNotxt.MaxLength = 10
        Me.RefNotxt.Name = "RefNotxt"
        Me.RefNotxt.Size = New System.Drawing.Size(92, 23)
        Me.RefNotxt.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 135)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 17)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Narration"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbldisc
        '
        Me.lbldisc.AutoSize = True
        Me.lbldisc.BackColor = System.Drawing.Color.Transparent
        Me.lbldisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldisc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldisc.Location = New System.Drawing.Point(223, 105)
        Me.lbldisc.Name = "lbldisc"
        Me.lbldisc.Size = New System.Drawing.Size(71, 17)
        Me.lbldisc.TabIndex = 197
        Me.lbldisc.Text = "Discount"
        Me.lbldisc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "Account"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Narrationtxt
        '
        Me.Narrationtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Narrationtxt.Location = New System.Drawing.Point(93, 131)
        Me.Narrationtxt.MaxLength = 100
        Me.Narrationtxt.Multiline = True
        Me.Narrationtxt.Name = "Narrationtxt"
        Me.Narrationtxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Narrationtxt.Size = New System.Drawing.Size(491, 37)
        Me.Narrationtxt.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 17)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Amount"
        '
        'amounttxt
        '
        Me.amounttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.amounttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amounttxt.Location = New System.Drawing.Point(93, 102)
        Me.amounttxt.MaxLength = 10
        Me.amounttxt.Name = "amounttxt"
        Me.amounttxt.Size = New System.Drawing.Size(119, 24)
        Me.amounttxt.TabIndex = 5
        Me.amounttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbltype
        '
        Me.lbltype.AutoSize = True
        Me.lbltype.BackColor = System.Drawing.Color.Transparent
        Me.lbltype.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltype.Location = New System.Drawing.Point(12, 43)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(77, 17)
        Me.lbltype.TabIndex = 47
        Me.lbltype.Text = "Rec Type"
        '
        'disctxt
        '
        Me.disctxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.disctxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.disctxt.Location = New System.Drawing.Point(300, 101)
        Me.disctxt.MaxLength = 10
        Me.disctxt.Name = "disctxt"
        Me.disctxt.Size = New System.Drawing.Size(96, 24)
        Me.disctxt.TabIndex = 6
        Me.disctxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panelbuttons
        '
        Me.Panelbuttons.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panelbuttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelbuttons.Controls.Add(Me.Label17)
        Me.Panelbuttons.Controls.Add(Me.StatusCmb)
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Controls.Add(Me.searchtxt)
        Me.Panelbuttons.Controls.Add(Me.Label11)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(841, 0)
        Me.Panelbuttons.Name = "Panelbuttons"
        Me.Panelbuttons.Size = New System.Drawing.Size(230, 240)
        Me.Panelbuttons.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(98, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 15)
        Me.Label17.TabIndex = 206
        Me.Label17.Text = "List Option"
        '
        'StatusCmb
        '
        Me.StatusCmb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.StatusCmb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.StatusCmb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusCmb.FormattingEnabled = True
        Me.StatusCmb.IntegralHeight = False
        Me.StatusCmb.ItemHeight = 16
        Me.StatusCmb.Items.AddRange(New Object() {"Income", "Customer", "Bank Withdrawal", "Miscellaneous", "Staff ", "<All>"})
        Me.StatusCmb.Location = New System.Drawing.Point(96, 208)
        Me.StatusCmb.Name = "StatusCmb"
        Me.StatusCmb.Size = New System.Drawing.Size(130, 24)
        Me.StatusCmb.TabIndex = 205
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Location = New System.Drawing.Point(5, 156)
        Me.Panelnavig.Name = "Panelnavig"
        Me.Panelnavig.Size = New System.Drawing.Size(221, 31)
        Me.Panelnavig.TabIndex = 34
        '
        'btnmoveLast
        '
        Me.btnmoveLast.BackgroundImage = CType(resources.GetObject("btnmoveLast.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.Location = New System.Drawing.Point(177, 2)
        Me.btnmoveLast.Name = "btnmoveLast"
        Me.btnmoveLast.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveLast.TabIndex = 54
        Me.btnmoveLast.UseVisualStyleBackColor = True
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.BackgroundImage = CType(resources.GetObject("btnmoveFirst.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.Location = New System.Drawing.Point(6, 2)
        Me.btnmoveFirst.Name = "btnmoveFirst"
        Me.btnmoveFirst.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveFirst.TabIndex = 51
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        '
        'btnmoveNext
        '
        Me.btnmoveNext.BackgroundImage = CType(resources.GetObject("btnmoveNext.BackgroundImage"), System.Drawing.Image)
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.Location = New System.Drawing.Point(120, 2)
        Me.btnmoveNext.Name = "btnmoveNext"
        Me.btnmoveNext.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveNext.TabIndex = 53
        Me.btnmoveNext.UseVisualStyleBackColor = True
        '
        'btnmovePrev
        '
        Me.btnmovePrev.BackgroundImage = CType(resources.GetObject("btnmovePrev.BackgroundImage"), System.Drawing.Image)
        Me.btnmovePrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmovePrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmovePrev.Location = New System.Drawing.Point(63, 2)
        Me.btnmovePrev.Name = "btnmovePrev"
        Me.btnmovePrev.Size = New System.Drawing.Size(36, 28)
        Me.btnmovePrev.TabIndex = 52
        Me.btnmovePrev.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.SystemColors.Control
        Me.btnDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(20, 120)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnDel.Size = New System.Drawing.Size(189, 28)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "&Delete"
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.Control
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.Location = New System.Drawing.Point(20, 64)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(189, 28)
        Me.btnAbort.TabIndex = 5
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(20, 36)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(189, 28)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSave, "Ctrl+S")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(20, 92)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnEdit.Size = New System.Drawing.Size(189, 28)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnEdit, "Ctrl+E")
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(20, 8)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(189, 28)
        Me.btnnew.TabIndex = 1
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnnew, "Ctrl+N")
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(10, 209)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(80, 23)
        Me.searchtxt.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 189)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Search"
        '
        'DGInv
        '
        Me.DGInv.AllowUserToAddRows = False
        Me.DGInv.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGInv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGInv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGInv.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGInv.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGInv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGInv.Location = New System.Drawing.Point(7, 247)
        Me.DGInv.Name = "DGInv"
        Me.DGInv.RowHeadersVisible = False
        Me.DGInv.RowTemplate.Height = 35
        Me.DGInv.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.DGInv.Size = New System.Drawing.Size(696, 280)
        Me.DGInv.TabIndex = 18
        '
        'frmReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1085, 534)
        Me.Controls.Add(Me.DGInv)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReceipt"
        Me.Padding = New System.Windows.Forms.Padding(7)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipts"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Paneljcno.ResumeLayout(False)
        Me.Paneljcno.PerformLayout()
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.panelsubs.ResumeLayout(False)
        Me.panelsubs.PerformLayout()
        Me.PanelCheque.ResumeLayout(False)
        Me.PanelCheque.PerformLayout()
        Me.Panelbuttons.ResumeLayout(False)
        Me.Panelbuttons.PerformLayout()
        Me.Panelnavig.ResumeLayout(False)
        CType(Me.DGInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgList As System.Windows.Forms.DataGridView
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents DtptransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents vchrnotxt As System.Windows.Forms.TextBox
    Friend WithEvents Panelbuttons As System.Windows.Forms.Panel
    Friend WithEvents Panelmain As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents amounttxt As System.Windows.Forms.TextBox
    Friend WithEvents lbltype As System.Windows.Forms.Label
    Friend WithEvents disctxt As System.Windows.Forms.TextBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lblhead As System.Windows.Forms.Label
    Friend WithEvents txtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents btnmoveFirst As System.Windows.Forms.Button
    Friend WithEvents btnmoveLast As System.Windows.Forms.Button
    Friend WithEvents btnmoveNext As System.Windows.Forms.Button
    Friend WithEvents btnmovePrev As System.Windows.Forms.Button
    Friend WithEvents Panelnavig As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents StatusCmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RefNotxt As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Paneljcno As System.Windows.Forms.Panel
    Friend WithEvents dtpChequeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents Narrationtxt As System.Windows.Forms.TextBox
    Friend WithEvents lbldisc As System.Windows.Forms.Label
    Friend WithEvents chequenotxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbpaytype As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPaymode As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbPayFrom As System.Windows.Forms.ComboBox
    Friend WithEvents PanelCheque As System.Windows.Forms.Panel
    Friend WithEvents DGInv As System.Windows.Forms.DataGridView
    Friend WithEvents lblinvtot As System.Windows.Forms.Label
    Friend WithEvents panelsubs As System.Windows.Forms.Panel
    Friend WithEvents MahNotxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents memnametxt As System.Windows.Forms.TextBox
    Friend WithEvents Searchmembtn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblBal1 As System.Windows.Forms.Label
    Friend WithEvents lblAcBalance As System.Windows.Forms.Label
    Friend WithEvents picWA As System.Windows.Forms.PictureBox
    Friend WithEvents Phonetxt As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnCustSearch As System.Windows.Forms.Button
End Class
