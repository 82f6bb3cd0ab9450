<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmitemGroups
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ItemNametxt = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panelentry.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Location = New System.Drawing.Point(6, 146)
        Me.dgEntry.Margin = New System.Windows.Forms.Padding(2)
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.RowTemplate.Height = 35
        Me.dgEntry.Size = New System.Drawing.Size(623, 253)
        Me.dgEntry.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 46)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Group Name"
        '
        'ItemNametxt
        '
        Me.ItemNametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemNametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemNametxt.Location = New System.Drawing.Point(98, 43)
        Me.ItemNametxt.Margin = New System.Windows.Forms.Padding(2)
        Me.ItemNametxt.MaxLength = 40
        Me.ItemNametxt.Name = "ItemNametxt"
        Me.ItemNametxt.Size = New System.Drawing.Size(306, 21)
        Me.ItemNametxt.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.panelentry)
        Me.Panel1.Controls.Add(Me.btnnew)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnAbort)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(623, 140)
        Me.Panel1.TabIndex = 16
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.codetxt)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.ItemNametxt)
        Me.panelentry.Location = New System.Drawing.Point(4, 9)
        Me.panelentry.Margin = New System.Windows.Forms.Padding(2)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(422, 121)
        Me.panelentry.TabIndex = 86
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Group Code"
        '
        'codetxt
        '
        Me.codetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codetxt.Location = New System.Drawing.Point(98, 16)
        Me.codetxt.Margin = New System.Windows.Forms.Padding(2)
        Me.codetxt.MaxLength = 10
        Me.codetxt.Name = "codetxt"
        Me.codetxt.Size = New System.Drawing.Size(80, 21)
        Me.codetxt.TabIndex = 0
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.BackColor = System.Drawing.SystemColors.Control
        Me.btnnew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnnew.Location = New System.Drawing.Point(442, 6)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(2)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnnew.Size = New System.Drawing.Size(170, 31)
        Me.btnnew.TabIndex = 0
        Me.btnnew.Text = "&New"
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(439, 115)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(520, 111)
        Me.searchtxt.Margin = New System.Windows.Forms.Padding(2)
        Me.searchtxt.MaxLength = 30
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(92, 21)
        Me.searchtxt.TabIndex = 11
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(442, 37)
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
        Me.btnAbort.Location = New System.Drawing.Point(442, 68)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.btnAbort.Size = New System.Drawing.Size(170, 31)
        Me.btnAbort.TabIndex = 8
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'frmItemGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 405)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmItemGroups"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Groups"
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
    Friend WithEvents ItemNametxt As TextBox
    Friend WithEvents btnAbort As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents codetxt As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents searchtxt As TextBox
    Friend WithEvents btnnew As Button
    Friend WithEvents panelentry As Panel
End Class
