<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBillMDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsservslip = New System.Windows.Forms.ToolStripButton()
        Me.tsbilling = New System.Windows.Forms.ToolStripButton()
        Me.tsAEPS = New System.Windows.Forms.ToolStripButton()
        Me.tsSales = New System.Windows.Forms.ToolStripButton()
        Me.tssaleret = New System.Windows.Forms.ToolStripButton()
        Me.tsReceipt = New System.Windows.Forms.ToolStripButton()
        Me.tspurch = New System.Windows.Forms.ToolStripButton()
        Me.tspret = New System.Windows.Forms.ToolStripButton()
        Me.tsstockadj = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBalRep = New System.Windows.Forms.ToolStripButton()
        Me.tsRep = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMaster = New System.Windows.Forms.ToolStripButton()
        Me.tsitemmaster = New System.Windows.Forms.ToolStripButton()
        Me.tsInfo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsInsure = New System.Windows.Forms.ToolStripButton()
        Me.tsinsReminder = New System.Windows.Forms.ToolStripButton()
        Me.tsToDos = New System.Windows.Forms.ToolStripButton()
        Me.tsWA = New System.Windows.Forms.ToolStripButton()
        Me.menuRep = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BusinessReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.menuRep.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsservslip, Me.tsbilling, Me.tsAEPS, Me.tsSales, Me.tssaleret, Me.tsReceipt, Me.tspurch, Me.tspret, Me.tsstockadj, Me.ToolStripSeparator1, Me.tsBalRep, Me.tsRep, Me.ToolStripSeparator3, Me.tsMaster, Me.tsitemmaster, Me.tsInfo, Me.ToolStripSeparator2, Me.tsInsure, Me.tsinsReminder, Me.tsToDos, Me.tsWA})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(1017, 0)
        Me.ToolStrip1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.ToolStrip1.Size = New System.Drawing.Size(141, 648)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsservslip
        '
        Me.tsservslip.BackColor = System.Drawing.Color.Teal
        Me.tsservslip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsservslip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsservslip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsservslip.ForeColor = System.Drawing.Color.Ivory
        Me.tsservslip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsservslip.Name = "tsservslip"
        Me.tsservslip.Padding = New System.Windows.Forms.Padding(3)
        Me.tsservslip.Size = New System.Drawing.Size(132, 25)
        Me.tsservslip.Text = "Service Slip"
        Me.tsservslip.ToolTipText = "Service Slip"
        '
        'tsbilling
        '
        Me.tsbilling.BackColor = System.Drawing.Color.Teal
        Me.tsbilling.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsbilling.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbilling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbilling.ForeColor = System.Drawing.Color.Ivory
        Me.tsbilling.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbilling.Name = "tsbilling"
        Me.tsbilling.Padding = New System.Windows.Forms.Padding(3)
        Me.tsbilling.Size = New System.Drawing.Size(132, 25)
        Me.tsbilling.Text = "Service Bill"
        '
        'tsAEPS
        '
        Me.tsAEPS.BackColor = System.Drawing.Color.Teal
        Me.tsAEPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsAEPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsAEPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsAEPS.ForeColor = System.Drawing.Color.Ivory
        Me.tsAEPS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAEPS.Name = "tsAEPS"
        Me.tsAEPS.Padding = New System.Windows.Forms.Padding(3)
        Me.tsAEPS.Size = New System.Drawing.Size(132, 25)
        Me.tsAEPS.Text = "AEPS"
        '
        'tsSales
        '
        Me.tsSales.BackColor = System.Drawing.Color.Teal
        Me.tsSales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsSales.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsSales.ForeColor = System.Drawing.Color.Ivory
        Me.tsSales.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSales.Name = "tsSales"
        Me.tsSales.Padding = New System.Windows.Forms.Padding(3)
        Me.tsSales.Size = New System.Drawing.Size(132, 25)
        Me.tsSales.Text = "Sales Bill"
        '
        'tssaleret
        '
        Me.tssaleret.BackColor = System.Drawing.Color.Teal
        Me.tssaleret.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tssaleret.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssaleret.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tssaleret.ForeColor = System.Drawing.Color.Ivory
        Me.tssaleret.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tssaleret.Name = "tssaleret"
        Me.tssaleret.Padding = New System.Windows.Forms.Padding(3)
        Me.tssaleret.Size = New System.Drawing.Size(132, 25)
        Me.tssaleret.Text = "Sales Return"
        '
        'tsReceipt
        '
        Me.tsReceipt.BackColor = System.Drawing.Color.Teal
        Me.tsReceipt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsReceipt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsReceipt.ForeColor = System.Drawing.Color.Ivory
        Me.tsReceipt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsReceipt.Name = "tsReceipt"
        Me.tsReceipt.Padding = New System.Windows.Forms.Padding(3)
        Me.tsReceipt.Size = New System.Drawing.Size(132, 25)
        Me.tsReceipt.Text = "Receipts"
        '
        'tspurch
        '
        Me.tspurch.BackColor = System.Drawing.Color.Teal
        Me.tspurch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tspurch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tspurch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tspurch.ForeColor = System.Drawing.Color.Ivory
        Me.tspurch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspurch.Name = "tspurch"
        Me.tspurch.Padding = New System.Windows.Forms.Padding(3)
        Me.tspurch.Size = New System.Drawing.Size(132, 25)
        Me.tspurch.Text = "Purchase"
        '
        'tspret
        '
        Me.tspret.BackColor = System.Drawing.Color.Teal
        Me.tspret.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tspret.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tspret.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tspret.ForeColor = System.Drawing.Color.Ivory
        Me.tspret.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspret.Name = "tspret"
        Me.tspret.Padding = New System.Windows.Forms.Padding(3)
        Me.tspret.Size = New System.Drawing.Size(132, 25)
        Me.tspret.Text = "Purchase Return"
        '
        'tsstockadj
        '
        Me.tsstockadj.BackColor = System.Drawing.Color.Teal
        Me.tsstockadj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsstockadj.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsstockadj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsstockadj.ForeColor = System.Drawing.Color.Ivory
        Me.tsstockadj.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsstockadj.Name = "tsstockadj"
        Me.tsstockadj.Padding = New System.Windows.Forms.Padding(3)
        Me.tsstockadj.Size = New System.Drawing.Size(132, 25)
        Me.tsstockadj.Text = "Stock Adjustment"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(132, 6)
        '
        'tsBalRep
        '
        Me.tsBalRep.BackColor = System.Drawing.Color.Teal
        Me.tsBalRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsBalRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBalRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsBalRep.ForeColor = System.Drawing.Color.Ivory
        Me.tsBalRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBalRep.Name = "tsBalRep"
        Me.tsBalRep.Padding = New System.Windows.Forms.Padding(3)
        Me.tsBalRep.Size = New System.Drawing.Size(132, 25)
        Me.tsBalRep.Text = "Customer Balance"
        '
        'tsRep
        '
        Me.tsRep.BackColor = System.Drawing.Color.Teal
        Me.tsRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsRep.ForeColor = System.Drawing.Color.Ivory
        Me.tsRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRep.Name = "tsRep"
        Me.tsRep.Padding = New System.Windows.Forms.Padding(3)
        Me.tsRep.Size = New System.Drawing.Size(132, 25)
        Me.tsRep.Text = " Reports"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(132, 6)
        '
        'tsMaster
        '
        Me.tsMaster.BackColor = System.Drawing.Color.Teal
        Me.tsMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsMaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsMaster.ForeColor = System.Drawing.Color.Ivory
        Me.tsMaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMaster.Name = "tsMaster"
        Me.tsMaster.Padding = New System.Windows.Forms.Padding(3)
        Me.tsMaster.Size = New System.Drawing.Size(132, 25)
        Me.tsMaster.Text = "Service Master"
        '
        'tsitemmaster
        '
        Me.tsitemmaster.BackColor = System.Drawing.Color.Teal
        Me.tsitemmaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsitemmaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsitemmaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsitemmaster.ForeColor = System.Drawing.Color.Ivory
        Me.tsitemmaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsitemmaster.Name = "tsitemmaster"
        Me.tsitemmaster.Padding = New System.Windows.Forms.Padding(3)
        Me.tsitemmaster.Size = New System.Drawing.Size(132, 25)
        Me.tsitemmaster.Text = "Item Master"
        '
        'tsInfo
        '
        Me.tsInfo.BackColor = System.Drawing.Color.Teal
        Me.tsInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsInfo.ForeColor = System.Drawing.Color.Ivory
        Me.tsInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tsInfo.Size = New System.Drawing.Size(132, 25)
        Me.tsInfo.Text = "Service Point Info"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(132, 6)
        '
        'tsInsure
        '
        Me.tsInsure.BackColor = System.Drawing.Color.Teal
        Me.tsInsure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsInsure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsInsure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsInsure.ForeColor = System.Drawing.Color.Ivory
        Me.tsInsure.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsure.Name = "tsInsure"
        Me.tsInsure.Padding = New System.Windows.Forms.Padding(3)
        Me.tsInsure.Size = New System.Drawing.Size(132, 25)
        Me.tsInsure.Text = "Insurance Record"
        '
        'tsinsReminder
        '
        Me.tsinsReminder.BackColor = System.Drawing.Color.Teal
        Me.tsinsReminder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsinsReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsinsReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsinsReminder.ForeColor = System.Drawing.Color.Ivory
        Me.tsinsReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsinsReminder.Name = "tsinsReminder"
        Me.tsinsReminder.Padding = New System.Windows.Forms.Padding(3)
        Me.tsinsReminder.Size = New System.Drawing.Size(132, 25)
        Me.tsinsReminder.Text = "Insurance Expiry"
        '
        'tsToDos
        '
        Me.tsToDos.BackColor = System.Drawing.Color.Teal
        Me.tsToDos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsToDos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsToDos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsToDos.ForeColor = System.Drawing.Color.Ivory
        Me.tsToDos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToDos.Name = "tsToDos"
        Me.tsToDos.Padding = New System.Windows.Forms.Padding(3)
        Me.tsToDos.Size = New System.Drawing.Size(132, 25)
        Me.tsToDos.Text = "To Do Reminder"
        '
        'tsWA
        '
        Me.tsWA.AutoSize = False
        Me.tsWA.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.tsWA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsWA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsWA.ForeColor = System.Drawing.Color.Ivory
        Me.tsWA.Image = My.Resources.Resources.wa1
        Me.tsWA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsWA.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsWA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWA.Name = "tsWA"
        Me.tsWA.Padding = New System.Windows.Forms.Padding(3)
        Me.tsWA.Size = New System.Drawing.Size(137, 33)
        Me.tsWA.Text = "Messaging"
        '
        'menuRep
        '
        Me.menuRep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BusinessReportToolStripMenuItem, Me.SalesReportToolStripMenuItem, Me.SalesReportItemToolStripMenuItem, Me.PurchaseReportToolStripMenuItem, Me.StockLedgerToolStripMenuItem, Me.StockReportToolStripMenuItem})
        Me.menuRep.Name = "menuRep"
        Me.menuRep.Size = New System.Drawing.Size(174, 136)
        '
        'BusinessReportToolStripMenuItem
        '
        Me.BusinessReportToolStripMenuItem.Name = "BusinessReportToolStripMenuItem"
        Me.BusinessReportToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BusinessReportToolStripMenuItem.Text = "Business Report"
        '
        'SalesReportToolStripMenuItem
        '
        Me.SalesReportToolStripMenuItem.Name = "SalesReportToolStripMenuItem"
        Me.SalesReportToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SalesReportToolStripMenuItem.Text = "Sales Report"
        '
        'SalesReportItemToolStripMenuItem
        '
        Me.SalesReportItemToolStripMenuItem.Name = "SalesReportItemToolStripMenuItem"
        Me.SalesReportItemToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SalesReportItemToolStripMenuItem.Text = "Sales Report (Item)"
        '
        'PurchaseReportToolStripMenuItem
        '
        Me.PurchaseReportToolStripMenuItem.Name = "PurchaseReportToolStripMenuItem"
        Me.PurchaseReportToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PurchaseReportToolStripMenuItem.Text = "Purchase Report"
        '
        'StockLedgerToolStripMenuItem
        '
        Me.StockLedgerToolStripMenuItem.Name = "StockLedgerToolStripMenuItem"
        Me.StockLedgerToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.StockLedgerToolStripMenuItem.Text = "Stock Ledger"
        '
        'StockReportToolStripMenuItem
        '
        Me.StockReportToolStripMenuItem.Name = "StockReportToolStripMenuItem"
        Me.StockReportToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.StockReportToolStripMenuItem.Text = "Stock Report"
        '
        'frmBillMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Teal
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1158, 648)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.Name = "frmBillMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing- Home"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.menuRep.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbilling As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMaster As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsRep As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSales As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssaleret As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspurch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspret As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsitemmaster As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsstockadj As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsservslip As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInsure As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsinsReminder As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsAEPS As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsToDos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsWA As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsReceipt As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuRep As ContextMenuStrip
    Friend WithEvents BusinessReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesReportItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PurchaseReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StockLedgerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StockReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsBalRep As ToolStripButton
End Class
