<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsersAcc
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
        GroupBox2 = New GroupBox()
        cmbUserType = New ComboBox()
        chkAdmin = New CheckBox()
        btnPermissions = New Button()
        chkIsApproval = New CheckBox()
        txtdaysF = New TextBox()
        txtdaysB = New TextBox()
        Label5 = New Label()
        Label6 = New Label()
        txtPW1 = New TextBox()
        txtPW2 = New TextBox()
        nametxt = New TextBox()
        codetxt = New TextBox()
        Label4 = New Label()
        Label1 = New Label()
        Label3 = New Label()
        Label2 = New Label()
        ListView1 = New ListView()
        ColumnHeader1 = CType(New ColumnHeader(), ColumnHeader)
        ColumnHeader2 = CType(New ColumnHeader(), ColumnHeader)
        btnDel = New Button()
        btnAbort = New Button()
        btnSave = New Button()
        btnEdit = New Button()
        btnnew = New Button()
        GroupBox2.SuspendLayout()
        SuspendLayout()
        ' 
        ' GroupBox2
        ' 
        GroupBox2.Controls.Add(cmbUserType)
        GroupBox2.Controls.Add(chkAdmin)
        GroupBox2.Controls.Add(btnPermissions)
        GroupBox2.Controls.Add(chkIsApproval)
        GroupBox2.Controls.Add(txtdaysF)
        GroupBox2.Controls.Add(txtdaysB)
        GroupBox2.Controls.Add(Label5)
        GroupBox2.Controls.Add(Label6)
        GroupBox2.Controls.Add(txtPW1)
        GroupBox2.Controls.Add(txtPW2)
        GroupBox2.Controls.Add(nametxt)
        GroupBox2.Controls.Add(codetxt)
        GroupBox2.Controls.Add(Label4)
        GroupBox2.Controls.Add(Label1)
        GroupBox2.Controls.Add(Label3)
        GroupBox2.Controls.Add(Label2)
        GroupBox2.Location = New Point(7, 13)
        GroupBox2.Margin = New Padding(4)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Padding = New Padding(4)
        GroupBox2.Size = New Size(598, 149)
        GroupBox2.TabIndex = 1
        GroupBox2.TabStop = False
        ' 
        ' cmbUserType
        ' 
        cmbUserType.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbUserType.AutoCompleteSource = AutoCompleteSource.ListItems
        cmbUserType.Font = New Font("Microsoft Sans Serif", 8F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        cmbUserType.FormattingEnabled = True
        cmbUserType.IntegralHeight = False
        cmbUserType.ItemHeight = 13
        cmbUserType.Items.AddRange(New Object() {"Billing Only User", "Administrator", "Accounts User"})
        cmbUserType.Location = New Point(412, 35)
        cmbUserType.Name = "cmbUserType"
        cmbUserType.Size = New Size(175, 21)
        cmbUserType.TabIndex = 12
        ' 
        ' chkAdmin
        ' 
        chkAdmin.AutoSize = True
        chkAdmin.BackColor = Color.Transparent
        chkAdmin.CheckAlign = ContentAlignment.MiddleRight
        chkAdmin.Location = New Point(482, 115)
        chkAdmin.Margin = New Padding(4)
        chkAdmin.Name = "chkAdmin"
        chkAdmin.Size = New Size(110, 21)
        chkAdmin.TabIndex = 4
        chkAdmin.Text = "Administrator"
        chkAdmin.UseVisualStyleBackColor = False
        chkAdmin.Visible = False
        ' 
        ' btnPermissions
        ' 
        btnPermissions.Location = New Point(456, 75)
        btnPermissions.Name = "btnPermissions"
        btnPermissions.Size = New Size(131, 26)
        btnPermissions.TabIndex = 11
        btnPermissions.Text = "Permissions"
        btnPermissions.UseVisualStyleBackColor = True
        ' 
        ' chkIsApproval
        ' 
        chkIsApproval.AutoSize = True
        chkIsApproval.BackColor = Color.Transparent
        chkIsApproval.Location = New Point(256, 13)
        chkIsApproval.Margin = New Padding(4)
        chkIsApproval.Name = "chkIsApproval"
        chkIsApproval.Size = New Size(151, 21)
        chkIsApproval.TabIndex = 10
        chkIsApproval.Text = "Document Apporval"
        chkIsApproval.UseVisualStyleBackColor = False
        chkIsApproval.Visible = False
        ' 
        ' txtdaysF
        ' 
        txtdaysF.BorderStyle = BorderStyle.FixedSingle
        txtdaysF.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        txtdaysF.Location = New Point(391, 79)
        txtdaysF.Margin = New Padding(4)
        txtdaysF.MaxLength = 3
        txtdaysF.Name = "txtdaysF"
        txtdaysF.Size = New Size(57, 20)
        txtdaysF.TabIndex = 8
        ' 
        ' txtdaysB
        ' 
        txtdaysB.BorderStyle = BorderStyle.FixedSingle
        txtdaysB.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        txtdaysB.Location = New Point(391, 120)
        txtdaysB.Margin = New Padding(4)
        txtdaysB.MaxLength = 3
        txtdaysB.Name = "txtdaysB"
        txtdaysB.Size = New Size(57, 20)
        txtdaysB.TabIndex = 9
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = SystemColors.ControlText
        Label5.Location = New Point(237, 83)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(134, 13)
        Label5.TabIndex = 6
        Label5.Text = "Days forward entry allowed"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = SystemColors.ControlText
        Label6.Location = New Point(237, 123)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(146, 13)
        Label6.TabIndex = 7
        Label6.Text = "Days backward entry allowed"
        ' 
        ' txtPW1
        ' 
        txtPW1.BorderStyle = BorderStyle.FixedSingle
        txtPW1.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        txtPW1.Location = New Point(15, 79)
        txtPW1.Margin = New Padding(4)
        txtPW1.MaxLength = 30
        txtPW1.Name = "txtPW1"
        txtPW1.Size = New Size(214, 21)
        txtPW1.TabIndex = 5
        ' 
        ' txtPW2
        ' 
        txtPW2.BorderStyle = BorderStyle.FixedSingle
        txtPW2.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        txtPW2.Location = New Point(15, 119)
        txtPW2.Margin = New Padding(4)
        txtPW2.MaxLength = 30
        txtPW2.Name = "txtPW2"
        txtPW2.Size = New Size(214, 21)
        txtPW2.TabIndex = 5
        ' 
        ' nametxt
        ' 
        nametxt.BorderStyle = BorderStyle.FixedSingle
        nametxt.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        nametxt.Location = New Point(162, 36)
        nametxt.Margin = New Padding(4)
        nametxt.MaxLength = 50
        nametxt.Name = "nametxt"
        nametxt.Size = New Size(245, 20)
        nametxt.TabIndex = 3
        ' 
        ' codetxt
        ' 
        codetxt.BorderStyle = BorderStyle.FixedSingle
        codetxt.CharacterCasing = CharacterCasing.Upper
        codetxt.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        codetxt.Location = New Point(15, 36)
        codetxt.Margin = New Padding(4)
        codetxt.MaxLength = 10
        codetxt.Name = "codetxt"
        codetxt.Size = New Size(141, 20)
        codetxt.TabIndex = 2
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = SystemColors.ControlText
        Label4.Location = New Point(15, 103)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(89, 13)
        Label4.TabIndex = 1
        Label4.Text = "Retype password"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = SystemColors.ControlText
        Label1.Location = New Point(15, 62)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(53, 13)
        Label1.TabIndex = 1
        Label1.Text = "Password"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.BackColor = Color.Transparent
        Label3.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = SystemColors.ControlText
        Label3.Location = New Point(159, 16)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(69, 13)
        Label3.TabIndex = 1
        Label3.Text = "User Name"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = SystemColors.ControlText
        Label2.Location = New Point(11, 16)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(50, 13)
        Label2.TabIndex = 0
        Label2.Text = "User ID"
        ' 
        ' ListView1
        ' 
        ListView1.Activation = ItemActivation.OneClick
        ListView1.BackColor = Color.AliceBlue
        ListView1.Columns.AddRange(New ColumnHeader() {ColumnHeader1, ColumnHeader2})
        ListView1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable
        ListView1.Location = New Point(7, 162)
        ListView1.Margin = New Padding(4)
        ListView1.Name = "ListView1"
        ListView1.Size = New Size(721, 266)
        ListView1.TabIndex = 0
        ListView1.UseCompatibleStateImageBehavior = False
        ListView1.View = View.Details
        ' 
        ' ColumnHeader1
        ' 
        ColumnHeader1.Text = "User Name"
        ColumnHeader1.Width = 360
        ' 
        ' ColumnHeader2
        ' 
        ColumnHeader2.Text = "User ID"
        ColumnHeader2.Width = 109
        ' 
        ' btnDel
        ' 
        btnDel.BackColor = SystemColors.Control
        btnDel.BackgroundImageLayout = ImageLayout.Stretch
        btnDel.DialogResult = DialogResult.Cancel
        btnDel.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnDel.Location = New Point(609, 124)
        btnDel.Name = "btnDel"
        btnDel.Padding = New Padding(0, 4, 0, 0)
        btnDel.Size = New Size(119, 28)
        btnDel.TabIndex = 8
        btnDel.Text = "&Delete"
        btnDel.TextAlign = ContentAlignment.BottomCenter
        btnDel.TextImageRelation = TextImageRelation.ImageAboveText
        btnDel.UseVisualStyleBackColor = False
        ' 
        ' btnAbort
        ' 
        btnAbort.BackColor = SystemColors.Control
        btnAbort.BackgroundImageLayout = ImageLayout.Stretch
        btnAbort.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnAbort.Location = New Point(609, 68)
        btnAbort.Name = "btnAbort"
        btnAbort.Padding = New Padding(0, 4, 0, 0)
        btnAbort.Size = New Size(119, 28)
        btnAbort.TabIndex = 10
        btnAbort.Text = "&Abort"
        btnAbort.TextAlign = ContentAlignment.BottomCenter
        btnAbort.TextImageRelation = TextImageRelation.ImageAboveText
        btnAbort.UseVisualStyleBackColor = False
        ' 
        ' btnSave
        ' 
        btnSave.BackColor = SystemColors.Control
        btnSave.BackgroundImageLayout = ImageLayout.Stretch
        btnSave.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnSave.ImageAlign = ContentAlignment.TopCenter
        btnSave.Location = New Point(609, 40)
        btnSave.Name = "btnSave"
        btnSave.Padding = New Padding(0, 4, 0, 0)
        btnSave.Size = New Size(119, 28)
        btnSave.TabIndex = 9
        btnSave.Text = "&Save"
        btnSave.TextAlign = ContentAlignment.BottomCenter
        btnSave.TextImageRelation = TextImageRelation.ImageAboveText
        btnSave.UseVisualStyleBackColor = False
        ' 
        ' btnEdit
        ' 
        btnEdit.BackColor = SystemColors.Control
        btnEdit.BackgroundImageLayout = ImageLayout.Stretch
        btnEdit.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnEdit.ImageAlign = ContentAlignment.TopCenter
        btnEdit.Location = New Point(609, 96)
        btnEdit.Name = "btnEdit"
        btnEdit.Padding = New Padding(0, 4, 0, 0)
        btnEdit.Size = New Size(119, 28)
        btnEdit.TabIndex = 7
        btnEdit.Text = "&Edit"
        btnEdit.TextAlign = ContentAlignment.BottomCenter
        btnEdit.TextImageRelation = TextImageRelation.ImageAboveText
        btnEdit.UseVisualStyleBackColor = False
        ' 
        ' btnnew
        ' 
        btnnew.BackColor = SystemColors.Control
        btnnew.BackgroundImageLayout = ImageLayout.Stretch
        btnnew.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        btnnew.ImageAlign = ContentAlignment.TopCenter
        btnnew.Location = New Point(609, 12)
        btnnew.Name = "btnnew"
        btnnew.Padding = New Padding(0, 4, 0, 0)
        btnnew.Size = New Size(119, 28)
        btnnew.TabIndex = 6
        btnnew.Text = "&New"
        btnnew.TextAlign = ContentAlignment.BottomCenter
        btnnew.TextImageRelation = TextImageRelation.ImageAboveText
        btnnew.UseVisualStyleBackColor = False
        ' 
        ' FrmUsersAcc
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.ControlLight
        ClientSize = New Size(736, 431)
        Controls.Add(btnDel)
        Controls.Add(btnAbort)
        Controls.Add(btnSave)
        Controls.Add(btnEdit)
        Controls.Add(btnnew)
        Controls.Add(ListView1)
        Controls.Add(GroupBox2)
        Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ForeColor = SystemColors.ControlText
        FormBorderStyle = FormBorderStyle.FixedSingle
        KeyPreview = True
        Margin = New Padding(4)
        MaximizeBox = False
        Name = "FrmUsersAcc"
        StartPosition = FormStartPosition.CenterParent
        Text = "Manage Users"
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents codetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nametxt As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents txtPW1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPW2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdaysF As System.Windows.Forms.TextBox
    Friend WithEvents txtdaysB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkIsApproval As System.Windows.Forms.CheckBox
    Friend WithEvents btnPermissions As Button
    Friend WithEvents btnDel As Button
    Friend WithEvents btnAbort As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnnew As Button
    Friend WithEvents cmbUserType As ComboBox
End Class
