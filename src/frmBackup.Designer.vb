<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnbakcust = New System.Windows.Forms.Button()
        Me.lblLocalfolder = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grpServerBkp = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtserverfolder = New System.Windows.Forms.TextBox()
        Me.btnBkpServer = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpServerBkp.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblLocalfolder)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 92)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backup to this computer (MDB format)"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(319, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "...."
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(20, 17)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(295, 20)
        Me.txtFolder.TabIndex = 3
        '
        'btnbakcust
        '
        Me.btnbakcust.Location = New System.Drawing.Point(366, 15)
        Me.btnbakcust.Name = "btnbakcust"
        Me.btnbakcust.Size = New System.Drawing.Size(128, 23)
        Me.btnbakcust.TabIndex = 2
        Me.btnbakcust.Text = "Backup to this folder"
        Me.btnbakcust.UseVisualStyleBackColor = True
        '
        'lblLocalfolder
        '
        Me.lblLocalfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalfolder.Location = New System.Drawing.Point(14, 24)
        Me.lblLocalfolder.Name = "lblLocalfolder"
        Me.lblLocalfolder.Size = New System.Drawing.Size(346, 55)
        Me.lblLocalfolder.TabIndex = 1
        Me.lblLocalfolder.Text = "Folder"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(366, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Start Backup"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'grpServerBkp
        '
        Me.grpServerBkp.Controls.Add(Me.Label2)
        Me.grpServerBkp.Controls.Add(Me.txtserverfolder)
        Me.grpServerBkp.Controls.Add(Me.btnBkpServer)
        Me.grpServerBkp.Location = New System.Drawing.Point(8, 164)
        Me.grpServerBkp.Name = "grpServerBkp"
        Me.grpServerBkp.Size = New System.Drawing.Size(514, 88)
        Me.grpServerBkp.TabIndex = 1
        Me.grpServerBkp.TabStop = False
        Me.grpServerBkp.Text = "Backup to Server"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(398, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Folder on Server computer to backup to   ( make sure that this folder exists on s" & _
            "erver ) For MySQL server, this utility should be run from MySQL server system"
        '
        'txtserverfolder
        '
        Me.txtserverfolder.Location = New System.Drawing.Point(17, 56)
        Me.txtserverfolder.Name = "txtserverfolder"
        Me.txtserverfolder.Size = New System.Drawing.Size(341, 20)
        Me.txtserverfolder.TabIndex = 6
        '
        'btnBkpServer
        '
        Me.btnBkpServer.Location = New System.Drawing.Point(366, 54)
        Me.btnBkpServer.Name = "btnBkpServer"
        Me.btnBkpServer.Size = New System.Drawing.Size(128, 23)
        Me.btnBkpServer.TabIndex = 5
        Me.btnBkpServer.Text = "Start Backup"
        Me.btnBkpServer.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnbakcust)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.txtFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(513, 48)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Custom Folder"
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 259)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpServerBkp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmBackup"
        Me.Text = "Backup Data of active financial year"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpServerBkp.ResumeLayout(False)
        Me.grpServerBkp.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblLocalfolder As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnbakcust As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grpServerBkp As System.Windows.Forms.GroupBox
    Friend WithEvents txtserverfolder As System.Windows.Forms.TextBox
    Friend WithEvents btnBkpServer As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
