<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccGroups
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
        Me.dgEntry = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelentry = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ItemNametxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbBalType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSchedule = New System.Windows.Forms.ComboBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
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
        Me.dgEntry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEntry.Name = "dgEntry"
        Me.dgEntry.RowHeadersVisible = False
        Me.dgEntry.Size = New System.Drawing.Size(623, 253)
        Me.dgEntry.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.panelentry)
        Me.Panel1.Controls.Add(Me.btnnew)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnAbort)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(623, 150)
        Me.Panel1.TabIndex = 0
        '
        'panelentry
        '
        Me.panelentry.Controls.Add(Me.Label1)
        Me.panelentry.Controls.Add(Me.codetxt)
        Me.panelentry.Controls.Add(Me.Label2)
        Me.panelentry.Controls.Add(Me.ItemNametxt)
        Me.panelentry.Controls.Add(Me.Label3)
        Me.panelentry.Controls.Add(Me.cmbBalType)
        Me.panelentry.Controls.Add(Me.Label4)
        Me.panelentry.Controls.Add(Me.cmbSchedule)
        Me.panelentry.Controls.Add(Me.chkActive)
        Me.panelentry.Location = New System.Drawing.Point(4, 6)
        Me.panelentry.Name = "panelentry"
        Me.panelentry.Size = New System.Drawing.Size(422, 140)
        Me.panelentry.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Group Code"
        '
        'codetxt
        '
        Me.codetxt.Location = New System.Drawing.Point(110, 9)
        Me.codetxt.Name = "codetxt"
        Me.codetxt.ReadOnly = True
        Me.codetxt.Size = New System.Drawing.Size(80, 21)
        Me.codetxt.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Group Name"
        '
        'ItemNametxt
        '
        Me.ItemNametxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ItemNametxt.Location = New System.Drawing.Point(110, 37)
        Me.ItemNametxt.MaxLength = 40
        Me.ItemNametxt.Name = "ItemNametxt"
        Me.ItemNametxt.Size = New System.Drawing.Size(300, 21)
        Me.ItemNametxt.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Balance"
        '
        'cmbBalType
        '
        Me.cmbBalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBalType.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.cmbBalType.Location = New System.Drawing.Point(110, 65)
        Me.cmbBalType.Name = "cmbBalType"
        Me.cmbBalType.Size = New System.Drawing.Size(80, 21)
        Me.cmbBalType.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Schedule"
        '
        'cmbSchedule
        '
        Me.cmbSchedule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSchedule.Location = New System.Drawing.Point(110, 93)
        Me.cmbSchedule.Name = "cmbSchedule"
        Me.cmbSchedule.Size = New System.Drawing.Size(80, 21)
        Me.cmbSchedule.TabIndex = 3
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(220, 95)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.TabIndex = 4
        Me.chkActive.Text = "Active"
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.Location = New System.Drawing.Point(442, 6)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(170, 31)
        Me.btnnew.TabIndex = 1
        Me.btnnew.Text = "&New"
        Me.btnnew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(442, 37)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(170, 31)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbort.Location = New System.Drawing.Point(442, 68)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(170, 31)
        Me.btnAbort.TabIndex = 3
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(439, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.searchtxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.searchtxt.Location = New System.Drawing.Point(500, 114)
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(112, 21)
        Me.searchtxt.TabIndex = 4
        '
        'frmAccGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 420)
        Me.Controls.Add(Me.dgEntry)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAccGroups"
        Me.Padding = New System.Windows.Forms.Padding(6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Groups"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelentry.ResumeLayout(False)
        Me.panelentry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgEntry As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents panelentry As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents codetxt As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ItemNametxt As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbBalType As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbSchedule As ComboBox
    Friend WithEvents chkActive As CheckBox
    Friend WithEvents btnnew As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnAbort As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents searchtxt As TextBox
End Class
