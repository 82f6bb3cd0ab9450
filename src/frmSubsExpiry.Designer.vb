<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubsExpiry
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgreq = New System.Windows.Forms.DataGridView()
        Me.bgReq = New System.ComponentModel.BackgroundWorker()
        Me.rtxtmess = New System.Windows.Forms.RichTextBox()
        Me.btnall = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.dgreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgreq
        '
        Me.dgreq.AllowUserToAddRows = False
        Me.dgreq.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.dgreq.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgreq.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgreq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgreq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgreq.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgreq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgreq.Location = New System.Drawing.Point(5, 36)
        Me.dgreq.Name = "dgreq"
        Me.dgreq.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgreq.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgreq.RowHeadersVisible = False
        Me.dgreq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgreq.Size = New System.Drawing.Size(1065, 475)
        Me.dgreq.TabIndex = 22
        '
        'rtxtmess
        '
        Me.rtxtmess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtmess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtxtmess.Location = New System.Drawing.Point(5, 511)
        Me.rtxtmess.Name = "rtxtmess"
        Me.rtxtmess.Size = New System.Drawing.Size(1065, 49)
        Me.rtxtmess.TabIndex = 65
        Me.rtxtmess.Text = ""
        '
        'btnall
        '
        Me.btnall.Location = New System.Drawing.Point(799, 5)
        Me.btnall.Name = "btnall"
        Me.btnall.Size = New System.Drawing.Size(121, 20)
        Me.btnall.TabIndex = 70
        Me.btnall.Text = "Download List"
        Me.btnall.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnall)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1065, 31)
        Me.Panel1.TabIndex = 71
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(926, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 20)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Excel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmSubsExpiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 565)
        Me.Controls.Add(Me.dgreq)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rtxtmess)
        Me.Name = "frmSubsExpiry"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Subscriptions Expiry"
        CType(Me.dgreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgreq As DataGridView
    Friend WithEvents bgReq As System.ComponentModel.BackgroundWorker
    Friend WithEvents rtxtmess As System.Windows.Forms.RichTextBox
    Friend WithEvents btnall As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button1 As Button
End Class
