<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockAdj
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DtptransDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.notestxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.codetxt = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.ItemNametxt = New System.Windows.Forms.TextBox()
        Me.Unittxt = New System.Windows.Forms.TextBox()
        Me.stocktxt = New System.Windows.Forms.TextBox()
        Me.qtytxt = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.dgEntry = New System.Windows.Forms.DataGridView()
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
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panelmain
        '
        Me.Panelmain.Controls.Add(Me.Label4)
        Me.Panelmain.Controls.Add(Me.vchrnotxt)
        Me.Panelmain.Controls.Add(Me.txtEntryNo)
        Me.Panelmain.Controls.Add(Me.Label3)
        Me.Panelmain.Controls.Add(Me.DtptransDate)
        Me.Panelmain.Controls.Add(Me.Label8)
        Me.Panelmain.Controls.Add(Me.notestxt)
        Me.Panelmain.Controls.Add(Me.Label1)
        Me.Panelmain.Controls.Add(Me.Label2)
        Me.Panelmain.Controls.Add(Me.Label5)
        Me.Panelmain.Controls.Add(Me.Label6)
        Me.Panelmain.Controls.Add(Me.Label7)
        Me.Panelmain.Controls.Add(Me.codetxt)
        Me.Panelmain.Controls.Add(Me.btnSearch)
        Me.Panelmain.Controls.Add(Me.ItemNametxt)
        Me.Panelmain.Controls.Add(Me.Unittxt)
        Me.Panelmain.Controls.Add(Me.stocktxt)
        Me.Panelmain.Controls.Add(Me.qtytxt)
        Me.Panelmain.Controls.Add(Me.btnAdd)
        Me.Panelmain.Controls.Add(Me.dgEntry)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelmain.Enabled = False
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Size = New System.Drawing.Size(620, 550)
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
        Me.Panelbuttons.Location = New System.Drawing.Point(620, 0)
        Me.Panelbuttons.Size = New System.Drawing.Size(330, 550)
        Me.Panelbuttons.Name = "Panelbuttons"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 15)
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Text = "Vchr No"
        Me.Label4.Name = "Label4"
        '
        'vchrnotxt
        '
        Me.vchrnotxt.Location = New System.Drawing.Point(75, 12)
        Me.vchrnotxt.Size = New System.Drawing.Size(110, 20)
        Me.vchrnotxt.ReadOnly = True
        Me.vchrnotxt.TabStop = False
        Me.vchrnotxt.Name = "vchrnotxt"
        '
        'txtEntryNo
        '
        Me.txtEntryNo.Location = New System.Drawing.Point(75, 12)
        Me.txtEntryNo.Size = New System.Drawing.Size(20, 20)
        Me.txtEntryNo.Visible = False
        Me.txtEntryNo.Name = "txtEntryNo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 15)
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "Date"
        Me.Label3.Name = "Label3"
        '
        'DtptransDate
        '
        Me.DtptransDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtptransDate.Location = New System.Drawing.Point(245, 12)
        Me.DtptransDate.Size = New System.Drawing.Size(110, 20)
        Me.DtptransDate.Name = "DtptransDate"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 45)
        Me.Label8.Size = New System.Drawing.Size(60, 20)
        Me.Label8.Text = "Notes"
        Me.Label8.Name = "Label8"
        '
        'notestxt
        '
        Me.notestxt.Location = New System.Drawing.Point(75, 42)
        Me.notestxt.Size = New System.Drawing.Size(520, 20)
        Me.notestxt.Name = "notestxt"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 80)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "Code"
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(150, 80)
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "Item"
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(360, 80)
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.Text = "Unit"
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(410, 80)
        Me.Label6.Size = New System.Drawing.Size(50, 20)
        Me.Label6.Text = "Stock"
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(470, 80)
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.Text = "Qty (+/-)"
        Me.Label7.Name = "Label7"
        '
        'codetxt
        '
        Me.codetxt.Location = New System.Drawing.Point(10, 100)
        Me.codetxt.Size = New System.Drawing.Size(100, 20)
        Me.codetxt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.codetxt.Name = "codetxt"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(112, 99)
        Me.btnSearch.Size = New System.Drawing.Size(30, 22)
        Me.btnSearch.Text = "..."
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Name = "btnSearch"
        '
        'ItemNametxt
        '
        Me.ItemNametxt.Location = New System.Drawing.Point(150, 100)
        Me.ItemNametxt.Size = New System.Drawing.Size(200, 20)
        Me.ItemNametxt.ReadOnly = True
        Me.ItemNametxt.TabStop = False
        Me.ItemNametxt.Name = "ItemNametxt"
        '
        'Unittxt
        '
        Me.Unittxt.Location = New System.Drawing.Point(360, 100)
        Me.Unittxt.Size = New System.Drawing.Size(45, 20)
        Me.Unittxt.ReadOnly = True
        Me.Unittxt.TabStop = False
        Me.Unittxt.Name = "Unittxt"
        '
        'stocktxt
        '
        Me.stocktxt.Location = New System.Drawing.Point(410, 100)
        Me.stocktxt.Size = New System.Drawing.Size(55, 20)
        Me.stocktxt.ReadOnly = True
        Me.stocktxt.TabStop = False
        Me.stocktxt.Name = "stocktxt"
        '
        'qtytxt
        '
        Me.qtytxt.Location = New System.Drawing.Point(470, 100)
        Me.qtytxt.Size = New System.Drawing.Size(60, 20)
        Me.qtytxt.Name = "qtytxt"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(540, 98)
        Me.btnAdd.Size = New System.Drawing.Size(60, 24)
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        Me.btnAdd.Name = "btnAdd"
        '
        'dgEntry
        '
        Me.dgEntry.AllowUserToAddRows = False
        Me.dgEntry.AllowUserToDeleteRows = False
        Me.dgEntry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEntry.Location = New System.Drawing.Point(10, 135)
        Me.dgEntry.Size = New System.Drawing.Size(600, 405)
        Me.dgEntry.Name = "dgEntry"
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
        'frmStockAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 550)
        Me.Controls.Add(Me.Panelmain)
        Me.Controls.Add(Me.Panelbuttons)
        Me.KeyPreview = True
        Me.Name = "frmStockAdj"
        Me.Text = "Stock Adjustment"
        CType(Me.dgEntry, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DtptransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents notestxt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents codetxt As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents ItemNametxt As System.Windows.Forms.TextBox
    Friend WithEvents Unittxt As System.Windows.Forms.TextBox
    Friend WithEvents stocktxt As System.Windows.Forms.TextBox
    Friend WithEvents qtytxt As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dgEntry As System.Windows.Forms.DataGridView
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
