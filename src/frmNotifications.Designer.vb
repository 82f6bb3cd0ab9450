<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotifications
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
        Me.rtxtmess = New System.Windows.Forms.RichTextBox()
        Me.grpInputs = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtUserId = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.dtpShowDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.dgNotifications = New System.Windows.Forms.DataGridView()
        Me.Edit = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.grpInputs.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.dgNotifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtxtmess
        '
        Me.rtxtmess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtmess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtxtmess.Location = New System.Drawing.Point(0, 502)
        Me.rtxtmess.Name = "rtxtmess"
        Me.rtxtmess.Size = New System.Drawing.Size(984, 69)
        Me.rtxtmess.TabIndex = 0
        Me.rtxtmess.Text = ""
        '
        'grpInputs
        '
        Me.grpInputs.Controls.Add(Me.btnCancel)
        Me.grpInputs.Controls.Add(Me.btnSave)
        Me.grpInputs.Controls.Add(Me.txtUserId)
        Me.grpInputs.Controls.Add(Me.lblUser)
        Me.grpInputs.Controls.Add(Me.dtpShowDate)
        Me.grpInputs.Controls.Add(Me.lblDate)
        Me.grpInputs.Controls.Add(Me.txtMessage)
        Me.grpInputs.Controls.Add(Me.lblMessage)
        Me.grpInputs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpInputs.Location = New System.Drawing.Point(0, 381)
        Me.grpInputs.Name = "grpInputs"
        Me.grpInputs.Size = New System.Drawing.Size(984, 121)
        Me.grpInputs.TabIndex = 1
        Me.grpInputs.TabStop = False
        Me.grpInputs.Text = "Notification Details"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(901, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(775, 76)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Add Notification"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtUserId
        '
        Me.txtUserId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserId.Location = New System.Drawing.Point(775, 45)
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Size = New System.Drawing.Size(200, 20)
        Me.txtUserId.TabIndex = 5
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(723, 48)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(46, 13)
        Me.lblUser.TabIndex = 4
        Me.lblUser.Text = "User ID:"
        '
        'dtpShowDate
        '
        Me.dtpShowDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpShowDate.Location = New System.Drawing.Point(804, 19)
        Me.dtpShowDate.Name = "dtpShowDate"
        Me.dtpShowDate.Size = New System.Drawing.Size(171, 20)
        Me.dtpShowDate.TabIndex = 3
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(723, 23)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(75, 13)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Show till Date:"
        '
        'txtMessage
        '
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMessage.Location = New System.Drawing.Point(74, 19)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(632, 96)
        Me.txtMessage.TabIndex = 1
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(15, 22)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(53, 13)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Message:"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnRefresh)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(984, 40)
        Me.pnlTop.TabIndex = 2
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(12, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 23)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'dgNotifications
        '
        Me.dgNotifications.AllowUserToAddRows = False
        Me.dgNotifications.AllowUserToDeleteRows = False
        Me.dgNotifications.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgNotifications.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgNotifications.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Edit, Me.Delete})
        Me.dgNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgNotifications.Location = New System.Drawing.Point(0, 40)
        Me.dgNotifications.Name = "dgNotifications"
        Me.dgNotifications.ReadOnly = True
        Me.dgNotifications.RowHeadersVisible = False
        Me.dgNotifications.Size = New System.Drawing.Size(984, 341)
        Me.dgNotifications.TabIndex = 3
        '
        'Edit
        '
        Me.Edit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Edit.FillWeight = 48.50524!
        Me.Edit.HeaderText = "Action"
        Me.Edit.Image = My.Resources.Resources.edit
        Me.Edit.Name = "Edit"
        Me.Edit.ReadOnly = True
        Me.Edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Edit.Width = 43
        '
        'Delete
        '
        Me.Delete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Delete.FillWeight = 10.47953!
        Me.Delete.HeaderText = "Action"
        Me.Delete.Image = My.Resources.Resources.delete
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        Me.Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Delete.Width = 43
        '
        'frmNotifications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 571)
        Me.Controls.Add(Me.dgNotifications)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.grpInputs)
        Me.Controls.Add(Me.rtxtmess)
        Me.Name = "frmNotifications"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Notifications"
        Me.grpInputs.ResumeLayout(False)
        Me.grpInputs.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.dgNotifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtxtmess As System.Windows.Forms.RichTextBox
    Friend WithEvents grpInputs As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents dgNotifications As System.Windows.Forms.DataGridView
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents editButtonColumn As Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents deleteButtonColumn As Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents txtMessage As Windows.Forms.TextBox
    Friend WithEvents lblMessage As Windows.Forms.Label
    Friend WithEvents btnSave As Windows.Forms.Button
    Friend WithEvents txtUserId As Windows.Forms.TextBox
    Friend WithEvents lblUser As Windows.Forms.Label
    Friend WithEvents dtpShowDate As Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As Windows.Forms.Label
    Friend WithEvents btnCancel As Windows.Forms.Button
    Friend WithEvents Edit As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
End Class
