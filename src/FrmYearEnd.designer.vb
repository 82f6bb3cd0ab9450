<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYearEnd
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYearEnd))
		Me.Label2 = New System.Windows.Forms.Label
		Me.DtpCloseDate = New System.Windows.Forms.DateTimePicker
		Me.Label7 = New System.Windows.Forms.Label
		Me.txttemp = New System.Windows.Forms.TextBox
		Me.btnExecute = New System.Windows.Forms.Button
		Me.btnPrepare = New System.Windows.Forms.Button
		Me.txtNotes = New System.Windows.Forms.RichTextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtProfit = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnAccSearch = New System.Windows.Forms.Button
		Me.lblAcc = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(10, 22)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(79, 13)
		Me.Label2.TabIndex = 136
		Me.Label2.Text = "Closing Date"
		'
		'DtpCloseDate
		'
		Me.DtpCloseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DtpCloseDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.DtpCloseDate.Location = New System.Drawing.Point(149, 19)
		Me.DtpCloseDate.Name = "DtpCloseDate"
		Me.DtpCloseDate.Size = New System.Drawing.Size(116, 20)
		Me.DtpCloseDate.TabIndex = 135
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(13, 124)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(63, 13)
		Me.Label7.TabIndex = 155
		Me.Label7.Text = "Temp folder"
		'
		'txttemp
		'
		Me.txttemp.Location = New System.Drawing.Point(151, 121)
		Me.txttemp.Name = "txttemp"
		Me.txttemp.Size = New System.Drawing.Size(113, 20)
		Me.txttemp.TabIndex = 154
		Me.txttemp.Text = "C:\temp"
		'
		'btnExecute
		'
		Me.btnExecute.Enabled = False
		Me.btnExecute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnExecute.Location = New System.Drawing.Point(484, 120)
		Me.btnExecute.Name = "btnExecute"
		Me.btnExecute.Size = New System.Drawing.Size(108, 21)
		Me.btnExecute.TabIndex = 152
		Me.btnExecute.Text = "Execute"
		Me.btnExecute.UseVisualStyleBackColor = True
		'
		'btnPrepare
		'
		Me.btnPrepare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnPrepare.Location = New System.Drawing.Point(484, 93)
		Me.btnPrepare.Name = "btnPrepare"
		Me.btnPrepare.Size = New System.Drawing.Size(108, 21)
		Me.btnPrepare.TabIndex = 151
		Me.btnPrepare.Text = "Prepare"
		Me.btnPrepare.UseVisualStyleBackColor = True
		'
		'txtNotes
		'
		Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.txtNotes.Location = New System.Drawing.Point(0, 162)
		Me.txtNotes.Name = "txtNotes"
		Me.txtNotes.Size = New System.Drawing.Size(604, 99)
		Me.txtNotes.TabIndex = 156
		Me.txtNotes.Text = ""
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(11, 58)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(85, 13)
		Me.Label3.TabIndex = 160
		Me.Label3.Text = "Profit   / Loss (- )"
		'
		'txtProfit
		'
		Me.txtProfit.Location = New System.Drawing.Point(149, 55)
		Me.txtProfit.Name = "txtProfit"
		Me.txtProfit.Size = New System.Drawing.Size(113, 20)
		Me.txtProfit.TabIndex = 159
		Me.txtProfit.Text = "0"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(13, 87)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(116, 13)
		Me.Label1.TabIndex = 161
		Me.Label1.Text = "Profit   / Loss  Account"
		'
		'btnAccSearch
		'
		Me.btnAccSearch.BackgroundImage = CType(resources.GetObject("btnAccSearch.BackgroundImage"), System.Drawing.Image)
		Me.btnAccSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
		Me.btnAccSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnAccSearch.Location = New System.Drawing.Point(148, 81)
		Me.btnAccSearch.Name = "btnAccSearch"
		Me.btnAccSearch.Size = New System.Drawing.Size(28, 25)
		Me.btnAccSearch.TabIndex = 243
		Me.btnAccSearch.UseVisualStyleBackColor = True
		'
		'lblAcc
		'
		Me.lblAcc.AutoSize = True
		Me.lblAcc.Location = New System.Drawing.Point(185, 87)
		Me.lblAcc.Name = "lblAcc"
		Me.lblAcc.Size = New System.Drawing.Size(57, 13)
		Me.lblAcc.TabIndex = 244
		Me.lblAcc.Text = "Acc Name"
		'
		'frmYearEnd
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(604, 261)
		Me.Controls.Add(Me.lblAcc)
		Me.Controls.Add(Me.btnAccSearch)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtProfit)
		Me.Controls.Add(Me.txtNotes)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.txttemp)
		Me.Controls.Add(Me.btnExecute)
		Me.Controls.Add(Me.btnPrepare)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.DtpCloseDate)
		Me.Name = "frmYearEnd"
		Me.Text = "Year End Closing"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents DtpCloseDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txttemp As System.Windows.Forms.TextBox
	Friend WithEvents btnExecute As System.Windows.Forms.Button
	Friend WithEvents btnPrepare As System.Windows.Forms.Button
	Friend WithEvents txtNotes As System.Windows.Forms.RichTextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtProfit As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnAccSearch As System.Windows.Forms.Button
	Friend WithEvents lblAcc As System.Windows.Forms.Label

End Class
