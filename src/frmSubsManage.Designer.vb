<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubsManage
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpReqUpdate = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpExpdate = New System.Windows.Forms.DateTimePicker()
        Me.btnReqReject = New System.Windows.Forms.Button()
        Me.notestxt = New System.Windows.Forms.TextBox()
        Me.lblreqhead = New System.Windows.Forms.Label()
        Me.dgreq = New System.Windows.Forms.DataGridView()
        Me.btndown = New System.Windows.Forms.Button()
        Me.bgReq = New System.ComponentModel.BackgroundWorker()
        Me.rtxtmess = New System.Windows.Forms.RichTextBox()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnall = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.nametxt = New System.Windows.Forms.TextBox()
        Me.grpReqUpdate.SuspendLayout()
        CType(Me.dgreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReqUpdate
        '
        Me.grpReqUpdate.Controls.Add(Me.Button2)
        Me.grpReqUpdate.Controls.Add(Me.Label4)
        Me.grpReqUpdate.Controls.Add(Me.Label1)
        Me.grpReqUpdate.Controls.Add(Me.dtpExpdate)
        Me.grpReqUpdate.Controls.Add(Me.btnReqReject)
        Me.grpReqUpdate.Controls.Add(Me.notestxt)
        Me.grpReqUpdate.Controls.Add(Me.lblreqhead)
        Me.grpReqUpdate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpReqUpdate.Enabled = False
        Me.grpReqUpdate.Location = New System.Drawing.Point(5, 401)
        Me.grpReqUpdate.Name = "grpReqUpdate"
        Me.grpReqUpdate.Size = New System.Drawing.Size(1230, 110)
        Me.grpReqUpdate.TabIndex = 25
        Me.grpReqUpdate.TabStop = False
        Me.grpReqUpdate.Text = "Update Subscription"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1153, 63)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 39)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Delete Record"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(411, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Notes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(807, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Expiry Date"
        '
        'dtpExpdate
        '
        Me.dtpExpdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpdate.Location = New System.Drawing.Point(807, 33)
        Me.dtpExpdate.Name = "dtpExpdate"
        Me.dtpExpdate.ShowCheckBox = True
        Me.dtpExpdate.Size = New System.Drawing.Size(118, 20)
        Me.dtpExpdate.TabIndex = 21
        '
        'btnReqReject
        '
        Me.btnReqReject.Location = New System.Drawing.Point(1152, 8)
        Me.btnReqReject.Name = "btnReqReject"
        Me.btnReqReject.Size = New System.Drawing.Size(72, 39)
        Me.btnReqReject.TabIndex = 20
        Me.btnReqReject.Text = "Update"
        Me.btnReqReject.UseVisualStyleBackColor = True
        '
        'notestxt
        '
        Me.notestxt.AcceptsReturn = True
        Me.notestxt.AcceptsTab = True
        Me.notestxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.notestxt.Location = New System.Drawing.Point(461, 14)
        Me.notestxt.MaxLength = 255
        Me.notestxt.Multiline = True
        Me.notestxt.Name = "notestxt"
        Me.notestxt.Size = New System.Drawing.Size(333, 39)
        Me.notestxt.TabIndex = 19
        '
        'lblreqhead
        '
        Me.lblreqhead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblreqhead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblreqhead.ForeColor = System.Drawing.Color.Teal
        Me.lblreqhead.Location = New System.Drawing.Point(6, 20)
        Me.lblreqhead.Name = "lblreqhead"
        Me.lblreqhead.Size = New System.Drawing.Size(380, 33)
        Me.lblreqhead.TabIndex = 18
        Me.lblreqhead.Text = "request head"
        '
        'dgreq
        '
        Me.dgreq.AllowUserToAddRows = False
        Me.dgreq.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgreq.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgreq.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgreq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgreq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgreq.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgreq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgreq.Location = New System.Drawing.Point(5, 36)
        Me.dgreq.Name = "dgreq"
        Me.dgreq.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgreq.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgreq.RowHeadersVisible = False
        Me.dgreq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgreq.Size = New System.Drawing.Size(1230, 365)
        Me.dgreq.TabIndex = 22
        '
        'btndown
        '
        Me.btndown.Location = New System.Drawing.Point(702, 4)
        Me.btndown.Name = "btndown"
        Me.btndown.Size = New System.Drawing.Size(86, 20)
        Me.btndown.TabIndex = 21
        Me.btndown.Text = "Download"
        Me.btndown.UseVisualStyleBackColor = True
        '
        'bgReq
        '
        '
        'rtxtmess
        '
        Me.rtxtmess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtmess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtxtmess.Location = New System.Drawing.Point(5, 511)
        Me.rtxtmess.Name = "rtxtmess"
        Me.rtxtmess.Size = New System.Drawing.Size(1230, 49)
        Me.rtxtmess.TabIndex = 65
        Me.rtxtmess.Text = ""
        '
        'codetxt
        '
        Me.codetxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.codetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codetxt.Location = New System.Drawing.Point(51, 4)
        Me.codetxt.MaxLength = 50
        Me.codetxt.Name = "codetxt"
        Me.codetxt.Size = New System.Drawing.Size(283, 20)
        Me.codetxt.TabIndex = 67
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(2, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "User ID"
        '
        'btnall
        '
        Me.btnall.Location = New System.Drawing.Point(794, 4)
        Me.btnall.Name = "btnall"
        Me.btnall.Size = New System.Drawing.Size(121, 20)
        Me.btnall.TabIndex = 70
        Me.btnall.Text = "Download All Users"
        Me.btnall.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.nametxt)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.searchtxt)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.codetxt)
        Me.Panel1.Controls.Add(Me.btnall)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btndown)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1230, 31)
        Me.Panel1.TabIndex = 71
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(1077, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Search"
        '
        'searchtxt
        '
        Me.searchtxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.searchtxt.Location = New System.Drawing.Point(1124, 5)
        Me.searchtxt.MaxLength = 50
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(101, 20)
        Me.searchtxt.TabIndex = 72
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(921, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 20)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Excel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'nametxt
        '
        Me.nametxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nametxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nametxt.Location = New System.Drawing.Point(362, 4)
        Me.nametxt.MaxLength = 50
        Me.nametxt.Name = "nametxt"
        Me.nametxt.Size = New System.Drawing.Size(283, 20)
        Me.nametxt.TabIndex = 74
        '
        'frmSubsManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 565)
        Me.Controls.Add(Me.dgreq)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grpReqUpdate)
        Me.Controls.Add(Me.rtxtmess)
        Me.Name = "frmSubsManage"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Subscriptions"
        Me.grpReqUpdate.ResumeLayout(False)
        Me.grpReqUpdate.PerformLayout()
        CType(Me.dgreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpReqUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents btnReqReject As System.Windows.Forms.Button
    Friend WithEvents notestxt As System.Windows.Forms.TextBox
    Friend WithEvents lblreqhead As System.Windows.Forms.Label
    Friend WithEvents dgreq As System.Windows.Forms.DataGridView
    Friend WithEvents btndown As System.Windows.Forms.Button
    Friend WithEvents bgReq As System.ComponentModel.BackgroundWorker
    Friend WithEvents rtxtmess As System.Windows.Forms.RichTextBox
    Friend WithEvents codetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnall As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtpExpdate As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents searchtxt As TextBox
    Friend WithEvents nametxt As TextBox
End Class
