<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHome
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHome))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblconn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsdays = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsReceipts = New System.Windows.Forms.ToolStripButton()
        Me.tsPayments = New System.Windows.Forms.ToolStripButton()
        Me.tsJournal = New System.Windows.Forms.ToolStripButton()
        Me.tsChequeClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsAccounts = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLedger = New System.Windows.Forms.ToolStripButton()
        Me.tsTB = New System.Windows.Forms.ToolStripButton()
        Me.tsPL = New System.Windows.Forms.ToolStripButton()
        Me.tsBS = New System.Windows.Forms.ToolStripButton()
        Me.tsDB = New System.Windows.Forms.ToolStripButton()
        Me.tsDSum = New System.Windows.Forms.ToolStripButton()
        Me.tsRepRec = New System.Windows.Forms.ToolStripButton()
        Me.tsRepPay = New System.Windows.Forms.ToolStripButton()
        Me.tsbalrep = New System.Windows.Forms.ToolStripButton()
        Me.tsgraph = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBackup = New System.Windows.Forms.ToolStripButton()
        Me.tsUsers = New System.Windows.Forms.ToolStripButton()
        Me.tsSettings = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.lblconn, Me.ToolStripStatusLabel4, Me.tsdays})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 506)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(959, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(314, 17)
        Me.ToolStripStatusLabel.Spring = True
        Me.ToolStripStatusLabel.Text = "Ready"
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblconn
        '
        Me.lblconn.Name = "lblconn"
        Me.lblconn.Size = New System.Drawing.Size(314, 17)
        Me.lblconn.Spring = True
        Me.lblconn.Text = " "
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(314, 17)
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.Text = "User"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsdays
        '
        Me.tsdays.Name = "tsdays"
        Me.tsdays.Size = New System.Drawing.Size(31, 17)
        Me.tsdays.Text = "days"
        Me.tsdays.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsReceipts, Me.tsPayments, Me.tsJournal, Me.tsChequeClear, Me.ToolStripSeparator1, Me.tsAccounts, Me.ToolStripSeparator2, Me.tsLedger, Me.tsTB, Me.tsPL, Me.tsBS, Me.tsDB, Me.tsDSum, Me.tsRepRec, Me.tsRepPay, Me.tsbalrep, Me.tsgraph, Me.ToolStripSeparator3, Me.tsBackup, Me.tsUsers, Me.tsSettings})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(804, 0)
        Me.ToolStrip1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.ToolStrip1.Size = New System.Drawing.Size(155, 506)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsReceipts
        '
        Me.tsReceipts.BackColor = System.Drawing.Color.Blue
        Me.tsReceipts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsReceipts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsReceipts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsReceipts.ForeColor = System.Drawing.Color.Ivory
        Me.tsReceipts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsReceipts.Name = "tsReceipts"
        Me.tsReceipts.Padding = New System.Windows.Forms.Padding(3)
        Me.tsReceipts.Size = New System.Drawing.Size(146, 25)
        Me.tsReceipts.Text = "Receipts && Income"
        '
        'tsPayments
        '
        Me.tsPayments.BackColor = System.Drawing.Color.Blue
        Me.tsPayments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsPayments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsPayments.ForeColor = System.Drawing.Color.Ivory
        Me.tsPayments.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPayments.Name = "tsPayments"
        Me.tsPayments.Padding = New System.Windows.Forms.Padding(3)
        Me.tsPayments.Size = New System.Drawing.Size(146, 25)
        Me.tsPayments.Text = "Payments && Expense"
        '
        'tsJournal
        '
        Me.tsJournal.BackColor = System.Drawing.Color.Blue
        Me.tsJournal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsJournal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsJournal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsJournal.ForeColor = System.Drawing.Color.Ivory
        Me.tsJournal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsJournal.Name = "tsJournal"
        Me.tsJournal.Padding = New System.Windows.Forms.Padding(3)
        Me.tsJournal.Size = New System.Drawing.Size(146, 25)
        Me.tsJournal.Text = "Journal Voucher"
        '
        'tsChequeClear
        '
        Me.tsChequeClear.BackColor = System.Drawing.Color.Blue
        Me.tsChequeClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsChequeClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsChequeClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsChequeClear.ForeColor = System.Drawing.Color.Ivory
        Me.tsChequeClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsChequeClear.Name = "tsChequeClear"
        Me.tsChequeClear.Padding = New System.Windows.Forms.Padding(3)
        Me.tsChequeClear.Size = New System.Drawing.Size(146, 25)
        Me.tsChequeClear.Text = "Cheque Clearing"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'tsAccounts
        '
        Me.tsAccounts.BackColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tsAccounts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsAccounts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsAccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsAccounts.ForeColor = System.Drawing.Color.Ivory
        Me.tsAccounts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAccounts.Name = "tsAccounts"
        Me.tsAccounts.Padding = New System.Windows.Forms.Padding(3)
        Me.tsAccounts.Size = New System.Drawing.Size(146, 25)
        Me.tsAccounts.Text = "Account Heads"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(146, 6)
        '
        'tsLedger
        '
        Me.tsLedger.BackColor = System.Drawing.Color.SeaGreen
        Me.tsLedger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsLedger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsLedger.ForeColor = System.Drawing.Color.Ivory
        Me.tsLedger.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLedger.Name = "tsLedger"
        Me.tsLedger.Padding = New System.Windows.Forms.Padding(3)
        Me.tsLedger.Size = New System.Drawing.Size(146, 25)
        Me.tsLedger.Text = "Ledger"
        '
        'tsTB
        '
        Me.tsTB.BackColor = System.Drawing.Color.SeaGreen
        Me.tsTB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsTB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsTB.ForeColor = System.Drawing.Color.Ivory
        Me.tsTB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsTB.Name = "tsTB"
        Me.tsTB.Padding = New System.Windows.Forms.Padding(3)
        Me.tsTB.Size = New System.Drawing.Size(146, 25)
        Me.tsTB.Text = "Trial Balance"
        '
        'tsPL
        '
        Me.tsPL.BackColor = System.Drawing.Color.SeaGreen
        Me.tsPL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsPL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsPL.ForeColor = System.Drawing.Color.Ivory
        Me.tsPL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPL.Name = "tsPL"
        Me.tsPL.Padding = New System.Windows.Forms.Padding(3)
        Me.tsPL.Size = New System.Drawing.Size(146, 25)
        Me.tsPL.Text = "Profit Statement"
        '
        'tsBS
        '
        Me.tsBS.BackColor = System.Drawing.Color.SeaGreen
        Me.tsBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsBS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsBS.ForeColor = System.Drawing.Color.Ivory
        Me.tsBS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBS.Name = "tsBS"
        Me.tsBS.Padding = New System.Windows.Forms.Padding(3)
        Me.tsBS.Size = New System.Drawing.Size(146, 25)
        Me.tsBS.Text = "Balance Sheet"
        '
        'tsDB
        '
        Me.tsDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsDB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsDB.ForeColor = System.Drawing.Color.Ivory
        Me.tsDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDB.Name = "tsDB"
        Me.tsDB.Padding = New System.Windows.Forms.Padding(3)
        Me.tsDB.Size = New System.Drawing.Size(146, 25)
        Me.tsDB.Text = "Daybook"
        '
        'tsDSum
        '
        Me.tsDSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsDSum.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsDSum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsDSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsDSum.ForeColor = System.Drawing.Color.Ivory
        Me.tsDSum.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDSum.Name = "tsDSum"
        Me.tsDSum.Padding = New System.Windows.Forms.Padding(3)
        Me.tsDSum.Size = New System.Drawing.Size(146, 25)
        Me.tsDSum.Text = "Day Summary"
        '
        'tsRepRec
        '
        Me.tsRepRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsRepRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsRepRec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsRepRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsRepRec.ForeColor = System.Drawing.Color.Ivory
        Me.tsRepRec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRepRec.Name = "tsRepRec"
        Me.tsRepRec.Padding = New System.Windows.Forms.Padding(3)
        Me.tsRepRec.Size = New System.Drawing.Size(146, 25)
        Me.tsRepRec.Text = "Receipts Report"
        '
        'tsRepPay
        '
        Me.tsRepPay.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsRepPay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsRepPay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsRepPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsRepPay.ForeColor = System.Drawing.Color.Ivory
        Me.tsRepPay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRepPay.Name = "tsRepPay"
        Me.tsRepPay.Padding = New System.Windows.Forms.Padding(3)
        Me.tsRepPay.Size = New System.Drawing.Size(146, 25)
        Me.tsRepPay.Text = "Payments Report"
        '
        'tsbalrep
        '
        Me.tsbalrep.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsbalrep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbalrep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbalrep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbalrep.ForeColor = System.Drawing.Color.Ivory
        Me.tsbalrep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbalrep.Name = "tsbalrep"
        Me.tsbalrep.Padding = New System.Windows.Forms.Padding(3)
        Me.tsbalrep.Size = New System.Drawing.Size(146, 25)
        Me.tsbalrep.Text = "Customer Balance"
        '
        'tsgraph
        '
        Me.tsgraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.tsgraph.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsgraph.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsgraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsgraph.ForeColor = System.Drawing.Color.Ivory
        Me.tsgraph.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsgraph.Name = "tsgraph"
        Me.tsgraph.Padding = New System.Windows.Forms.Padding(3)
        Me.tsgraph.Size = New System.Drawing.Size(146, 25)
        Me.tsgraph.Text = "Graph"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(146, 6)
        '
        'tsBackup
        '
        Me.tsBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.tsBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsBackup.ForeColor = System.Drawing.Color.Ivory
        Me.tsBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBackup.Name = "tsBackup"
        Me.tsBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.tsBackup.Size = New System.Drawing.Size(146, 25)
        Me.tsBackup.Text = "Backup"
        '
        'tsUsers
        '
        Me.tsUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.tsUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsUsers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsUsers.ForeColor = System.Drawing.Color.Ivory
        Me.tsUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsUsers.Name = "tsUsers"
        Me.tsUsers.Padding = New System.Windows.Forms.Padding(3)
        Me.tsUsers.Size = New System.Drawing.Size(54, 25)
        Me.tsUsers.Text = "Users"
        '
        'tsSettings
        '
        Me.tsSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.tsSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsSettings.ForeColor = System.Drawing.Color.Ivory
        Me.tsSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSettings.Name = "tsSettings"
        Me.tsSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tsSettings.Size = New System.Drawing.Size(69, 25)
        Me.tsSettings.Text = "Settings"
        '
        'frmHome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(959, 528)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmHome"
        Me.Text = "Accounts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblconn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsdays As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsReceipts As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPayments As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsChequeClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsAccounts As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsLedger As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTB As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPL As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBS As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsDB As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsRepPay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsUsers As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsJournal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsDSum As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsRepRec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsgraph As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbalrep As System.Windows.Forms.ToolStripButton

End Class
