<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.dgHelp = New System.Windows.Forms.DataGridView()
        Me.btnOK = New System.Windows.Forms.Button()
        CType(Me.dgHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'searchtxt
        '
        Me.searchtxt.Dock = System.Windows.Forms.DockStyle.Top
        Me.searchtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.TabIndex = 0
        '
        'dgHelp
        '
        Me.dgHelp.AllowUserToAddRows = False
        Me.dgHelp.AllowUserToDeleteRows = False
        Me.dgHelp.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgHelp.Name = "dgHelp"
        Me.dgHelp.ReadOnly = True
        Me.dgHelp.RowHeadersVisible = False
        Me.dgHelp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgHelp.MultiSelect = False
        Me.dgHelp.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(750, 30)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Select"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 450)
        Me.Controls.Add(Me.dgHelp)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.searchtxt)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search.."
        CType(Me.dgHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents dgHelp As System.Windows.Forms.DataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
