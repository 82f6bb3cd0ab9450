<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournal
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Paneljcno = New System.Windows.Forms.Panel()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.lblhead = New System.Windows.Forms.Label()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCrAcc = New System.Windows.Forms.ComboBox()
        Me.cmbDrAcc = New System.Windows.Forms.ComboBox()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Narrationtxt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.amounttxt = New System.Windows.Forms.TextBox()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbluserlog = New System.Windows.Forms.Label()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Paneljcno.SuspendLayout()
        Me.Panelmain.SuspendLayout()
        Me.Panelbuttons.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgList.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgList.Location = New System.Drawing.Point(7, 237)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.RowTemplate.Height = 26
        Me.dgList.Size = New System.Drawing.Size(856, 290)
        Me.dgList.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Paneljcno)
        Me.Panel1.Controls.Add(Me.Panelmain)
        Me.Panel1.Controls.Add(Me.Panelbuttons)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(856, 230)
        Me.Panel1.TabIndex = 16
        '
        'Paneljcno
        '
        Me.Paneljcno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paneljcno.Controls.Add(Me.lblExport)
        Me.Paneljcno.Controls.Add(Me.lblhead)
        Me.Paneljcno.Controls.Add(Me.vchrnotxt)
        Me.Paneljcno.Controls.Add(Me.Label4)
        Me.Paneljcno.Controls.Add(Me.txtEntryNo)
        Me.Paneljcno.Dock = System.Windows.Forms.DockStyle.Right
        Me.Paneljcno.Location = New System.Drawing.Point(479, 0)
        Me.Paneljcno.Name = "Paneljcno"
        Me.Paneljcno.Size = New System.Drawing.Size(145, 228)
        Me.Paneljcno.TabIndex = 2
        '
        'lblExport
        '
        Me.lblExport.AutoSize = True
        Me.lblExport.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblExport.Location = New System.Drawing.Point(49, 205)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(42, 15)
        Me.lblExport.TabIndex = 208
        Me.lblExport.Text = "Excel"
        '
        'lblhead
        '
        Me.lblhead.BackColor = System.Drawing.Color.Transparent
        Me.lblhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhead.ForeColor = System.Drawing.Color.IndianRed
        Me.lblhead.Location = New System.Drawing.Point(8, 4)
        Me.lblhead.Name = "lblhead"
        Me.lblhead.Size = New System.Drawing.Size(128, 29)
        Me.lblhead.TabIndex = 30
        Me.lblhead.Text = "JOURNAL"
        Me.lblhead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vchrnotxt
        '
        Me.vchrnotxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.vchrnotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vchrnotxt.Location = New System.Drawing.Point(10, 69)
        Me.vchrnotxt.MaxLength = 30
        Me.vchrnotxt.Name = "vchrnotxt"
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.Size = New System.Drawing.Size(125, 24)
        Me.vchrnotxt.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Vocuher No"
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(43, 126)
        Me.txtEntryNo.Name = "txtEntryNo"
        Me.txtEntryNo.Size = New System.Drawing.Size(57, 21)
        Me.txtEntryNo.TabIndex = 50
        Me.txtEntryNo.Visible = False
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelmain.Controls.Add(Me.lbluserlog)
        Me.Panelmain.Controls.Add(Me.Label8)
        Me.Panelmain.Controls.Add(Me.Label1)
        Me.Panelmain.Controls.Add(Me.cmbCrAcc)
        Me.Panelmain.Controls.Add(Me.cmbDrAcc)
        Me.Panelmain.Controls.Add(Me.DtptransDate)
        Me.Panelmain.Controls.Add(Me.Label15)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.Narrationtxt)
        Me.Panelmain.Controls.Add(Me.Label16)
        Me.Panelmain.Controls.Add(Me.amounttxt)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Size = New System.Drawing.Size(624, 228)
        Me.Panelmain.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(285, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 17)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 36)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Credit Account"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCrAcc
        '
        Me.cmbCrAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCrAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCrAcc.DropDownHeight = 250
        Me.cmbCrAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrAcc.FormattingEnabled = True
        Me.cmbCrAcc.IntegralHeight = False
        Me.cmbCrAcc.ItemHeight = 16
        Me.cmbCrAcc.Location = New System.Drawing.Point(147, 77)
        Me.cmbCrAcc.Name = "cmbCrAcc"
        Me.cmbCrAcc.Size = New System.Drawing.Size(316, 24)
        Me.cmbCrAcc.TabIndex = 4
        '
        'cmbDrAcc
        '
        Me.cmbDrAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDrAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDrAcc.DropDownHeight = 250
        Me.cmbDrAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDrAcc.FormattingEnabled = True
        Me.cmbDrAcc.IntegralHeight = False
        Me.cmbDrAcc.ItemHeight = 16
        Me.cmbDrAcc.Location = New System.Drawing.Point(147, 17)
        Me.cmbDrAcc.Name = "cmbDrAcc"
        Me.cmbDrAcc.Size = New System.Drawing.Size(316, 24)
        Me.cmbDrAcc.TabIndex = 0
        '
        'DtptransDate
        '
        Me.DtptransDate.CustomFormat = "dd/MMM/yyyy"
        Me.DtptransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtptransDate.Location = New System.Drawing.Point(338, 47)
        Me.DtptransDate.Name = "DtptransDate"
        Me.DtptransDate.Size = New System.Drawing.Size(125, 21)
        Me.DtptransDate.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 17)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Narration"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 17)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "Debit Account"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Narrationtxt
        '
        Me.Narrationtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Narrationtxt.Location = New System.Drawing.Point(147, 107)
        Me.Narrationtxt.MaxLength = 100
        Me.Narrationtxt.Name = "Narrationtxt"
        Me.Narrationtxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Narrationtxt.Size = New System.Drawing.Size(316, 24)
        Me.Narrationtxt.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 17)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "Amount"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'amounttxt
        '
        Me.amounttxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.amounttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.amounttxt.Location = New System.Drawing.Point(147, 47)
        Me.amounttxt.MaxLength = 10
        Me.amounttxt.Name = "amounttxt"
        Me.amounttxt.Size = New System.Drawing.Size(95, 24)
        Me.amounttxt.TabIndex = 1
        Me.amounttxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panelbuttons
        '
        Me.Panelbuttons.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Panelbuttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelbuttons.Controls.Add(Me.searchtxt)
        Me.Panelbuttons.Controls.Add(Me.Label11)
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(624, 0)
        Me.Panelbuttons.Name = "Panelbuttons"
        Me.Panelbuttons.Size = New System.Drawing.Size(230, 228)
        Me.Panelbuttons.TabIndex = 0
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(78, 202)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(131, 21)
        Me.searchtxt.TabIndex = 222
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 203)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 17)
        Me.Label11.TabIndex = 223
        Me.Label11.Text = "Search "
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Location = New System.Drawing.Point(18, 168)
        Me.Panelnavig.Name = "Panelnavig"
        Me.Panelnavig.Size = New System.Drawing.Size(198, 31)
        Me.Panelnavig.TabIndex = 34
        '
        'btnmoveLast
        '
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.Location = New System.Drawing.Point(153, 1)
        Me.btnmoveLast.Name = "btnmoveLast"
        Me.btnmoveLast.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveLast.TabIndex = 54
        Me.btnmoveLast.UseVisualStyleBackColor = True
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.Location = New System.Drawing.Point(4, 1)
        Me.btnmoveFirst.Name = "btnmoveFirst"
        Me.btnmoveFirst.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveFirst.TabIndex = 51
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        '
        'btnmoveNext
        '
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.Location = New System.Drawing.Point(104, 1)
        Me.btnmoveNext.Name = "btnmoveNext"
        Me.btnmoveNext.Size = New System.Drawing.Size(36, 28)
        Me.btnmoveNext.TabIndex = 53
        Me.btnmoveNext.UseVisualStyleBackColor = True
        '
        'btnmovePrev
        '
        Me.btnmovePrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmovePrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmovePrev.Location = New System.Drawing.Point(55, 1)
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
        Me.btnDel.Location = New System.Drawing.Point(20, 122)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnDel.Size = New System.Drawing.Size(189, 30)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "&Delete"
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.SystemColors.Control
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.Location = New System.Drawing.Point(20, 62)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(189, 30)
        Me.btnAbort.TabIndex = 5
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(20, 32)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(189, 30)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btnEdit.Size = New System.Drawing.Size(189, 30)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnEdit, "Ctrl+E")
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnnew
        '
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(20, 2)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(189, 30)
        Me.btnnew.TabIndex = 1
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnnew, "Ctrl+N")
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'lbluserlog
        '
        Me.lbluserlog.AutoSize = True
        Me.lbluserlog.BackColor = System.Drawing.Color.Transparent
        Me.lbluserlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluserlog.Location = New System.Drawing.Point(12, 2)
        Me.lbluserlog.Name = "lbluserlog"
        Me.lbluserlog.Size = New System.Drawing.Size(32, 13)
        Me.lbluserlog.TabIndex = 223
        Me.lbluserlog.Text = "User:"
        Me.lbluserlog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 534)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmJournal"
        Me.Padding = New System.Windows.Forms.Padding(7)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Journal Voucher"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Paneljcno.ResumeLayout(False)
        Me.Paneljcno.PerformLayout()
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.Panelbuttons.ResumeLayout(False)
        Me.Panelbuttons.PerformLayout()
        Me.Panelnavig.ResumeLayout(False)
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
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents amounttxt As System.Windows.Forms.TextBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lblhead As System.Windows.Forms.Label
    Friend WithEvents txtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents btnmoveFirst As System.Windows.Forms.Button
    Friend WithEvents btnmoveLast As System.Windows.Forms.Button
    Friend WithEvents btnmoveNext As System.Windows.Forms.Button
    Friend WithEvents btnmovePrev As System.Windows.Forms.Button
    Friend WithEvents Panelnavig As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Paneljcno As System.Windows.Forms.Panel
    Friend WithEvents cmbDrAcc As System.Windows.Forms.ComboBox
    Friend WithEvents Narrationtxt As System.Windows.Forms.TextBox
    Friend WithEvents cmbCrAcc As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblExport As System.Windows.Forms.Label
    Friend WithEvents lbluserlog As System.Windows.Forms.Label
End Class
