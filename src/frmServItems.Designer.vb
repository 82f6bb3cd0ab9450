<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServItems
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.desctxt = New System.Windows.Forms.TextBox()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.cmbAccCost = New System.Windows.Forms.ComboBox()
        Me.cmbAccCharge = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.costtxt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chargetxt = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panelentry.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Location = New System.Drawing.Point(4, 194)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(698, 218)
        Me.dgEntry.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Description"
        '
        'desctxt
        '
        Me.desctxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.desctxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desctxt.Location = New System.Drawing.Point(137, 4)
        Me.desctxt.MaxLength = 30
        Me.desctxt.Name = "desctxt"
        Me.desctxt.Size = New System.Drawing.Size(316, 21)
        Me.desctxt.TabIndex = 0
        '
        'btnAbort
        '
        Me.btnAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbort.Location = New System.Drawing.Point(512, 74)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(160, 30)
        Me.btnAbort.TabIndex = 4
        Me.btnAbort.Text = "Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(512, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(160, 30)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label3.Location = New System.Drawing.Point(526, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Service Master"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Controls.Add(Me.panelentry)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.btnAbort)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(4, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(698, 188)
        Me.Panel1.TabIndex = 10
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.cmbAccCost)
        Me.panelentry.Controls.Add(Me.cmbAccCharge)
        Me.panelentry.Controls.Add(Me.Label5)
        Me.panelentry.Controls.Add(Me.Label4)
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.costtxt)
        Me.panelentry.Controls.Add(Me.Label16)
        Me.panelentry.Controls.Add(Me.chargetxt)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.desctxt)
        Me.panelentry.Enabled = False
        Me.panelentry.Location = New System.Drawing.Point(20, 12)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(467, 156)
        Me.panelentry.TabIndex = 0
        '
        'cmbAccCost
        '
        Me.cmbAccCost.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAccCost.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAccCost.DropDownHeight = 316
        Me.cmbAccCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccCost.FormattingEnabled = True
        Me.cmbAccCost.IntegralHeight = False
        Me.cmbAccCost.ItemHeight = 15
        Me.cmbAccCost.Location = New System.Drawing.Point(138, 126)
        Me.cmbAccCost.MaxLength = 50
        Me.cmbAccCost.Name = "cmbAccCost"
        Me.cmbAccCost.Size = New System.Drawing.Size(315, 23)
        Me.cmbAccCost.TabIndex = 4
        '
        'cmbAccCharge
        '
        Me.cmbAccCharge.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAccCharge.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAccCharge.DropDownHeight = 316
        Me.cmbAccCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccCharge.FormattingEnabled = True
        Me.cmbAccCharge.IntegralHeight = False
        Me.cmbAccCharge.ItemHeight = 15
        Me.cmbAccCharge.Location = New System.Drawing.Point(138, 56)
        Me.cmbAccCharge.MaxLength = 50
        Me.cmbAccCharge.Name = "cmbAccCharge"
        Me.cmbAccCharge.Size = New System.Drawing.Size(315, 23)
        Me.cmbAccCharge.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 15)
        Me.Label5.TabIndex = 216
        Me.Label5.Text = "Ledger Account"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 15)
        Me.Label4.TabIndex = 215
        Me.Label4.Text = "Ledger Account"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = "Fee / Cost"
        '
        'costtxt
        '
        Me.costtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.costtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.costtxt.Location = New System.Drawing.Point(138, 99)
        Me.costtxt.MaxLength = 10
        Me.costtxt.Name = "costtxt"
        Me.costtxt.Size = New System.Drawing.Size(61, 21)
        Me.costtxt.TabIndex = 3
        Me.costtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 15)
        Me.Label16.TabIndex = 212
        Me.Label16.Text = "Service Charge"
        '
        'chargetxt
        '
        Me.chargetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.chargetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chargetxt.Location = New System.Drawing.Point(137, 30)
        Me.chargetxt.MaxLength = 10
        Me.chargetxt.Name = "chargetxt"
        Me.chargetxt.Size = New System.Drawing.Size(62, 21)
        Me.chargetxt.TabIndex = 1
        Me.chargetxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(512, 41)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.btnSave.Size = New System.Drawing.Size(160, 30)
        Me.btnSave.TabIndex = 219
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(512, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 22)
        Me.Label11.TabIndex = 221
        Me.Label11.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(580, 143)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(92, 21)
        Me.searchtxt.TabIndex = 220
        '
        'frmServItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 418)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmServItems"
        Me.Padding = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Configuration"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelentry.ResumeLayout(False)
        Me.panelentry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents desctxt As System.Windows.Forms.TextBox
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents costtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chargetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbAccCost As ComboBox
    Friend WithEvents cmbAccCharge As ComboBox
    Friend WithEvents btnSave As Button
    Friend WithEvents panelentry As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents searchtxt As TextBox
End Class
