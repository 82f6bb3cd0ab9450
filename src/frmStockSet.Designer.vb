<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockSet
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
        Me.CalcOS = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbopstock = New System.Windows.Forms.ComboBox()
        Me.optxt = New System.Windows.Forms.TextBox()
        Me.cltxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CalcCS = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Dtpto = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'CalcOS
        '
        Me.CalcOS.Location = New System.Drawing.Point(398, 47)
        Me.CalcOS.Name = "CalcOS"
        Me.CalcOS.Size = New System.Drawing.Size(75, 23)
        Me.CalcOS.TabIndex = 0
        Me.CalcOS.Text = "Calculate"
        Me.CalcOS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Opewning Stock Account"
        '
        'cmbopstock
        '
        Me.cmbopstock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbopstock.FormattingEnabled = True
        Me.cmbopstock.Location = New System.Drawing.Point(148, 47)
        Me.cmbopstock.Name = "cmbopstock"
        Me.cmbopstock.Size = New System.Drawing.Size(158, 21)
        Me.cmbopstock.TabIndex = 2
        '
        'optxt
        '
        Me.optxt.Location = New System.Drawing.Point(312, 48)
        Me.optxt.Name = "optxt"
        Me.optxt.Size = New System.Drawing.Size(75, 20)
        Me.optxt.TabIndex = 3
        '
        'cltxt
        '
        Me.cltxt.Location = New System.Drawing.Point(312, 80)
        Me.cltxt.Name = "cltxt"
        Me.cltxt.Size = New System.Drawing.Size(75, 20)
        Me.cltxt.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Closing Stock as On"
        '
        'CalcCS
        '
        Me.CalcCS.Location = New System.Drawing.Point(398, 79)
        Me.CalcCS.Name = "CalcCS"
        Me.CalcCS.Size = New System.Drawing.Size(75, 23)
        Me.CalcCS.TabIndex = 4
        Me.CalcCS.Text = "Calculate"
        Me.CalcCS.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(318, 117)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 8
        Me.OK.Text = "&OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(399, 117)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "&Cancel"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(315, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Stock Value"
        '
        'Dtpto
        '
        Me.Dtpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtpto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtpto.Location = New System.Drawing.Point(148, 79)
        Me.Dtpto.Margin = New System.Windows.Forms.Padding(4)
        Me.Dtpto.Name = "Dtpto"
        Me.Dtpto.Size = New System.Drawing.Size(157, 20)
        Me.Dtpto.TabIndex = 11
        '
        'frmStockSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 152)
        Me.Controls.Add(Me.Dtpto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.cltxt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CalcCS)
        Me.Controls.Add(Me.optxt)
        Me.Controls.Add(Me.cmbopstock)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CalcOS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Stock Value"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CalcOS As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbopstock As System.Windows.Forms.ComboBox
    Friend WithEvents optxt As System.Windows.Forms.TextBox
    Friend WithEvents cltxt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CalcCS As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Dtpto As System.Windows.Forms.DateTimePicker
End Class
