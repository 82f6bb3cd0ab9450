<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemoveData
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
        Me.lstTables = New System.Windows.Forms.CheckedListBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstTables
        '
        Me.lstTables.CheckOnClick = True
        Me.lstTables.Items.AddRange(New Object() {"acc_stock", "acc_trans", "aeps", "bills", "bills_det", "inventory_master", "inventory_trans", "inv_settle", "job_invoice", "journal", "payments", "receipts", "token_serial", "user_log"})
        Me.lstTables.Location = New System.Drawing.Point(12, 12)
        Me.lstTables.Name = "lstTables"
        Me.lstTables.Size = New System.Drawing.Size(260, 230)
        Me.lstTables.TabIndex = 0
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(152, 250)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(120, 28)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove Data"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'frmRemoveData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 290)
        Me.Controls.Add(Me.lstTables)
        Me.Controls.Add(Me.btnRemove)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmRemoveData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remove Data"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstTables As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
End Class
