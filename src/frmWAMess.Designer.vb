<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWAMess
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWAMess))
        Me.picWA = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Phonetxt = New System.Windows.Forms.TextBox()
        Me.Messagetxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCustSearch = New System.Windows.Forms.Button()
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picWA
        '
        Me.picWA.BackgroundImage = My.Resources.Resources.wa1
        Me.picWA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picWA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWA.Location = New System.Drawing.Point(464, 179)
        Me.picWA.Name = "picWA"
        Me.picWA.Size = New System.Drawing.Size(31, 30)
        Me.picWA.TabIndex = 230
        Me.picWA.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label9.Location = New System.Drawing.Point(25, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 234
        Me.Label9.Text = "Phone No"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Phonetxt
        '
        Me.Phonetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phonetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Phonetxt.Location = New System.Drawing.Point(106, 20)
        Me.Phonetxt.MaxLength = 100
        Me.Phonetxt.Name = "Phonetxt"
        Me.Phonetxt.Size = New System.Drawing.Size(128, 21)
        Me.Phonetxt.TabIndex = 231
        '
        'Messagetxt
        '
        Me.Messagetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Messagetxt.ForeColor = System.Drawing.Color.Maroon
        Me.Messagetxt.Location = New System.Drawing.Point(106, 47)
        Me.Messagetxt.MaxLength = 250
        Me.Messagetxt.Multiline = True
        Me.Messagetxt.Name = "Messagetxt"
        Me.Messagetxt.Size = New System.Drawing.Size(352, 162)
        Me.Messagetxt.TabIndex = 232
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Message"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCustSearch
        '
        Me.btnCustSearch.BackgroundImage = CType(resources.GetObject("btnCustSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustSearch.Location = New System.Drawing.Point(239, 20)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(24, 22)
        Me.btnCustSearch.TabIndex = 243
        Me.btnCustSearch.UseVisualStyleBackColor = True
        '
        'frmWAMess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 226)
        Me.Controls.Add(Me.btnCustSearch)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Phonetxt)
        Me.Controls.Add(Me.Messagetxt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picWA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmWAMess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WhatsApp Messaging"
        CType(Me.picWA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picWA As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Phonetxt As TextBox
    Friend WithEvents Messagetxt As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnCustSearch As Button
End Class
