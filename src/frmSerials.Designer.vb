<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSerials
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
        Me.DGEntry = New System.Windows.Forms.DataGridView()
        Me.btnSaveSerial = New System.Windows.Forms.Button()
        CType(Me.DGEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGEntry
        '
        Me.DGEntry.AllowUserToAddRows = False
        Me.DGEntry.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGEntry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGEntry.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.NullValue = " "
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGEntry.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGEntry.Location = New System.Drawing.Point(7, 9)
        Me.DGEntry.MultiSelect = False
        Me.DGEntry.Name = "DGEntry"
        Me.DGEntry.RowHeadersWidth = 30
        Me.DGEntry.RowTemplate.Height = 18
        Me.DGEntry.Size = New System.Drawing.Size(483, 303)
        Me.DGEntry.TabIndex = 133
        '
        'btnSaveSerial
        '
        Me.btnSaveSerial.Location = New System.Drawing.Point(418, 320)
        Me.btnSaveSerial.Name = "btnSaveSerial"
        Me.btnSaveSerial.Size = New System.Drawing.Size(72, 21)
        Me.btnSaveSerial.TabIndex = 134
        Me.btnSaveSerial.Text = "Save"
        Me.btnSaveSerial.UseVisualStyleBackColor = True
        '
        'frmSerials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 348)
        Me.Controls.Add(Me.btnSaveSerial)
        Me.Controls.Add(Me.DGEntry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSerials"
        Me.Text = "Serials"
        CType(Me.DGEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGEntry As System.Windows.Forms.DataGridView
    Friend WithEvents btnSaveSerial As System.Windows.Forms.Button
End Class
