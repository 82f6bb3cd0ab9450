<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServSlip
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
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.Panelbuttons = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.vchrnotxt = New System.Windows.Forms.TextBox()
        Me.txtEntryNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tokentxt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Phonetxt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.partytxt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Addresstxt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbItem = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.notestxt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.lbluserlog = New System.Windows.Forms.Label()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.Panelnavig = New System.Windows.Forms.Panel()
        Me.btnmoveFirst = New System.Windows.Forms.Button()
        Me.btnmovePrev = New System.Windows.Forms.Button()
        Me.btnmoveNext = New System.Windows.Forms.Button()
        Me.btnmoveLast = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.searchtxt = New System.Windows.Forms.TextBox()
        Me.dgList = New System.Windows.Forms.DataGridView()
        Me.Panelmain.SuspendLayout()
        Me.Panelbuttons.SuspendLayout()
        Me.Panelnavig.SuspendLayout()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panelmain
        '
        Me.Panelmain.Controls.Add(Me.Label4)
        Me.Panelmain.Controls.Add(Me.vchrnotxt)
        Me.Panelmain.Controls.Add(Me.txtEntryNo)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.tokentxt)
        Me.Panelmain.Controls.Add(Me.Label3)
        Me.Panelmain.Controls.Add(Me.DtptransDate)
        Me.Panelmain.Controls.Add(Me.Label1)
        Me.Panelmain.Controls.Add(Me.Phonetxt)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.partytxt)
        Me.Panelmain.Controls.Add(Me.Label6)
        Me.Panelmain.Controls.Add(Me.Addresstxt)
        Me.Panelmain.Controls.Add(Me.Label7)
        Me.Panelmain.Controls.Add(Me.cmbItem)
        Me.Panelmain.Controls.Add(Me.Label8)
        Me.Panelmain.Controls.Add(Me.notestxt)
        Me.Panelmain.Controls.Add(Me.Label9)
        Me.Panelmain.Controls.Add(Me.cmbStatus)
        Me.Panelmain.Controls.Add(Me.lbluserlog)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Enabled = False
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Size = New System.Drawing.Size(560, 550)
        Me.Panelmain.Name = "Panelmain"
        '
        'Panelbuttons
        '
        Me.Panelbuttons.Controls.Add(Me.btnnew)
        Me.Panelbuttons.Controls.Add(Me.btnEdit)
        Me.Panelbuttons.Controls.Add(Me.btnSave)
        Me.Panelbuttons.Controls.Add(Me.btnAbort)
        Me.Panelbuttons.Controls.Add(Me.btnDel)
        Me.Panelbuttons.Controls.Add(Me.Panelnavig)
        Me.Panelbuttons.Controls.Add(Me.dgList)
        Me.Panelbuttons.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelbuttons.Location = New System.Drawing.Point(560, 0)
        Me.Panelbuttons.Size = New System.Drawing.Size(330, 550)
        Me.Panelbuttons.Name = "Panelbuttons"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 15)
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "Slip No"
        Me.Label4.Name = "Label4"
        '
        'vchrnotxt
        '
        Me.vchrnotxt.Location = New System.Drawing.Point(90, 12)
        Me.vchrnotxt.Size = New System.Drawing.Size(110, 20)
        Me.vchrnotxt.Name = "vchrnotxt"
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(90, 12)
        Me.txtEntryNo.Size = New System.Drawing.Size(20, 20)
        Me.txtEntryNo.Visible = False
        Me.txtEntryNo.Name = "txtEntryNo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(210, 15)
        Me.Label2.Size = New System.Drawing.Size(45, 20)
        Me.Label2.Text = "Token"
        Me.Label2.Name = "Label2"
        '
        'tokentxt
        '
        Me.tokentxt.Location = New System.Drawing.Point(260, 12)
        Me.tokentxt.Size = New System.Drawing.Size(50, 20)
        Me.tokentxt.ReadOnly = True
        Me.tokentxt.TabStop = False
        Me.tokentxt.Name = "tokentxt"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(325, 15)
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "Date"
        Me.Label3.Name = "Label3"
        '
        'DtptransDate
        '
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtptransDate.Location = New System.Drawing.Point(370, 12)
        Me.DtptransDate.Size = New System.Drawing.Size(110, 20)
        Me.DtptransDate.Name = "DtptransDate"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 50)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Mobile"
        Me.Label1.Name = "Label1"
        '
        'Phonetxt
        '
        Me.Phonetxt.Location = New System.Drawing.Point(90, 47)
        Me.Phonetxt.Size = New System.Drawing.Size(200, 20)
        Me.Phonetxt.Name = "Phonetxt"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 85)
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Text = "Name"
        Me.Label5.Name = "Label5"
        '
        'partytxt
        '
        Me.partytxt.Location = New System.Drawing.Point(90, 82)
        Me.partytxt.Size = New System.Drawing.Size(400, 20)
        Me.partytxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.partytxt.Name = "partytxt"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 120)
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Text = "Address"
        Me.Label6.Name = "Label6"
        '
        'Addresstxt
        '
        Me.Addresstxt.Location = New System.Drawing.Point(90, 117)
        Me.Addresstxt.Size = New System.Drawing.Size(400, 20)
        Me.Addresstxt.Name = "Addresstxt"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 155)
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.Text = "Service"
        Me.Label7.Name = "Label7"
        '
        'cmbItem
        '
        Me.cmbItem.Location = New System.Drawing.Point(90, 152)
        Me.cmbItem.Size = New System.Drawing.Size(300, 21)
        Me.cmbItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItem.FormattingEnabled = True
        Me.cmbItem.Name = "cmbItem"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 190)
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.Text = "Notes"
        Me.Label8.Name = "Label8"
        '
        'notestxt
        '
        Me.notestxt.Location = New System.Drawing.Point(90, 187)
        Me.notestxt.Size = New System.Drawing.Size(400, 20)
        Me.notestxt.Name = "notestxt"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 225)
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.Text = "Status"
        Me.Label9.Name = "Label9"
        '
        'cmbStatus
        '
        Me.cmbStatus.Location = New System.Drawing.Point(90, 222)
        Me.cmbStatus.Size = New System.Drawing.Size(150, 21)
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Pending", "Processing", "Completed"})
        Me.cmbStatus.Name = "cmbStatus"
        '
        'lbluserlog
        '
        Me.lbluserlog.Location = New System.Drawing.Point(10, 260)
        Me.lbluserlog.Size = New System.Drawing.Size(480, 20)
        Me.lbluserlog.Name = "lbluserlog"
        '
        'btnnew
        '
        Me.btnnew.Location = New System.Drawing.Point(10, 10)
        Me.btnnew.Size = New System.Drawing.Size(75, 30)
        Me.btnnew.Text = "&New"
        Me.btnnew.UseVisualStyleBackColor = True
        Me.btnnew.Name = "btnnew"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(88, 10)
        Me.btnEdit.Size = New System.Drawing.Size(75, 30)
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        Me.btnEdit.Name = "btnEdit"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(166, 10)
        Me.btnSave.Size = New System.Drawing.Size(75, 30)
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Name = "btnSave"
        '
        'btnAbort
        '
        Me.btnAbort.Location = New System.Drawing.Point(244, 10)
        Me.btnAbort.Size = New System.Drawing.Size(75, 30)
        Me.btnAbort.Text = "&Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        Me.btnAbort.Name = "btnAbort"
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(10, 45)
        Me.btnDel.Size = New System.Drawing.Size(75, 30)
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = True
        Me.btnDel.Name = "btnDel"
        '
        'Panelnavig
        '
        Me.Panelnavig.Controls.Add(Me.btnmoveFirst)
        Me.Panelnavig.Controls.Add(Me.btnmovePrev)
        Me.Panelnavig.Controls.Add(Me.btnmoveNext)
        Me.Panelnavig.Controls.Add(Me.btnmoveLast)
        Me.Panelnavig.Controls.Add(Me.Label11)
        Me.Panelnavig.Controls.Add(Me.searchtxt)
        Me.Panelnavig.Location = New System.Drawing.Point(10, 82)
        Me.Panelnavig.Size = New System.Drawing.Size(310, 62)
        Me.Panelnavig.Name = "Panelnavig"
        '
        'btnmoveFirst
        '
        Me.btnmoveFirst.Location = New System.Drawing.Point(0, 0)
        Me.btnmoveFirst.Size = New System.Drawing.Size(30, 30)
        Me.btnmoveFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveFirst.UseVisualStyleBackColor = True
        Me.btnmoveFirst.Name = "btnmoveFirst"
        '
        'btnmovePrev
        '
        Me.btnmovePrev.Location = New System.Drawing.Point(34, 0)
        Me.btnmovePrev.Size = New System.Drawing.Size(30, 30)
        Me.btnmovePrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmovePrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmovePrev.UseVisualStyleBackColor = True
        Me.btnmovePrev.Name = "btnmovePrev"
        '
        'btnmoveNext
        '
        Me.btnmoveNext.Location = New System.Drawing.Point(68, 0)
        Me.btnmoveNext.Size = New System.Drawing.Size(30, 30)
        Me.btnmoveNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveNext.UseVisualStyleBackColor = True
        Me.btnmoveNext.Name = "btnmoveNext"
        '
        'btnmoveLast
        '
        Me.btnmoveLast.Location = New System.Drawing.Point(102, 0)
        Me.btnmoveLast.Size = New System.Drawing.Size(30, 30)
        Me.btnmoveLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmoveLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmoveLast.UseVisualStyleBackColor = True
        Me.btnmoveLast.Name = "btnmoveLast"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(0, 38)
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.Text = "Search"
        Me.Label11.Name = "Label11"
        '
        'searchtxt
        '
        Me.searchtxt.Location = New System.Drawing.Point(55, 35)
        Me.searchtxt.Size = New System.Drawing.Size(250, 20)
        Me.searchtxt.Name = "searchtxt"
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        Me.dgList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgList.Location = New System.Drawing.Point(10, 150)
        Me.dgList.ReadOnly = True
        Me.dgList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgList.Size = New System.Drawing.Size(310, 390)
        Me.dgList.Name = "dgList"
        '
        'frmServSlip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 550)
        Me.Controls.Add(Me.Panelmain)
        Me.Controls.Add(Me.Panelbuttons)
        Me.KeyPreview = True
        Me.Name = "frmServSlip"
        Me.Text = "Service Slip"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelmain.ResumeLayout(False)
        Me.Panelmain.PerformLayout()
        Me.Panelbuttons.ResumeLayout(False)
        Me.Panelbuttons.PerformLayout()
        Me.Panelnavig.ResumeLayout(False)
        Me.Panelnavig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panelmain As System.Windows.Forms.Panel
    Friend WithEvents Panelbuttons As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents vchrnotxt As System.Windows.Forms.TextBox
    Friend WithEvents txtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tokentxt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtptransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Phonetxt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents partytxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Addresstxt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents notestxt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbluserlog As System.Windows.Forms.Label
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents Panelnavig As System.Windows.Forms.Panel
    Friend WithEvents btnmoveFirst As System.Windows.Forms.Button
    Friend WithEvents btnmovePrev As System.Windows.Forms.Button
    Friend WithEvents btnmoveNext As System.Windows.Forms.Button
    Friend WithEvents btnmoveLast As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents dgList As System.Windows.Forms.DataGridView
End Class
