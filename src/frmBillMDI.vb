''' <summary>
''' Hosts the billing module as an MDI parent window whose toolbar buttons and report menu open
''' child forms inside it. Most click handlers first test BillUser with Isempty and, when it is
''' empty, show frmBillLogin and stop; several also require ActiveUserBill.IsAdmin before opening
''' anything. Most children are the project's default form instances, so a repeat click re-parents
''' and raises the same window instead of opening another, while receipts get a new form on each
''' click. On load the form colours the toolbar and fills ActiveCompany from saved settings, and on
''' close it passes the user id to RegisterLogin with False and clears ActiveUserBill.
''' </summary>
Public Class frmBillMDI


    ''' <summary>
    ''' Gate for the whole window: every handler below that tests it sends the user to frmBillLogin
    ''' while Isempty reports it empty, so no gated child form opens until it holds a value.
    ''' </summary>
    Public BillUser As String

    ''' <summary>
    ''' Handles the tsbilling button. frmBilling is hidden before MdiParent is set, then shown and
    ''' raised, so an already open billing window is moved into this parent and brought to the top
    ''' rather than opened a second time.
    ''' </summary>
    Private Sub tsReceipts_Click(sender As Object, e As EventArgs) Handles tsbilling.Click
        ' frmBillLogin is shown with Show, not ShowDialog, so the handler exits at once and the
        ' user has to click the button again after logging in.
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmBilling.Hide()
        frmBilling.MdiParent = Me
        frmBilling.Show()
        frmBilling.BringToFront()

    End Sub

    ''' <summary>
    ''' Handles tsMaster and opens frmServItems; unlike the billing handler it sets MdiParent
    ''' without hiding the form first.
    ''' </summary>
    Private Sub tsPayments_Click(sender As Object, e As EventArgs) Handles tsMaster.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmServItems.MdiParent = Me
        frmServItems.Show()
        frmServItems.BringToFront()
    End Sub

    ''' <summary>
    ''' Handles tsRep: instead of opening a form it pops up menuRep at the mouse pointer, and the
    ''' report items on that menu carry their own login and admin checks further down.
    ''' </summary>
    Private Sub tsJournal_Click(sender As Object, e As EventArgs) Handles tsRep.Click
        menuRep.Show(Cursor.Position)

    End Sub

    ''' <summary>
    ''' Handles tsInfo. frmmyinfo opens with ShowDialog, so it is modal and not an MDI child, and
    ''' this handler does not return until that dialog closes.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tsInfo.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmmyinfo.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs each time this window becomes active, so while no user is set the login form reappears
    ''' whenever focus comes back here, even if no button was clicked.
    ''' </summary>
    Private Sub frmBillMDI_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Isempty(BillUser) Then
            frmBillLogin.Show()
        End If
    End Sub

    Private Sub frmBillMDI_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' RegisterLogin must receive the user id before the lines below blank it; moving the
        ' clearing above this call would pass an empty id. Afterwards the shared user record is
        ' left with empty id and name and a type of 0.
        RegisterLogin(ActiveUserBill.userID, False)
        ActiveUserBill.userID = ""
        ActiveUserBill.user_Name = ""
        ActiveUserBill.UserType = 0
        Dispose()
    End Sub

    Private Sub frmBillMDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim setControl As Control
        ' The MdiClient is the area that hosts child windows and is reachable only through the
        ' form's Controls collection, so the background image, centred layout and RGB (1, 57, 150)
        ' back colour are set on it here rather than on the form.
        For Each setControl In Me.Controls
            If TypeOf (setControl) Is MdiClient Then
                Dim setMDI As MdiClient = setControl
                setMDI.BackgroundImage = My.Resources.billingbkg
                setMDI.BackgroundImageLayout = ImageLayout.Center
                setMDI.BackColor = Color.FromArgb(1, 57, 150)
            End If
        Next

        ' Every toolbar item first gets G_ButtonColor; the named buttons below then override it,
        ' so this loop has to run before them or the overrides would be painted over.
        For J As Integer = 0 To ToolStrip1.Items.Count - 1
            Me.ToolStrip1.Items(J).BackColor = G_ButtonColor
        Next
        tsbilling.BackColor = G_tbrbtncolor5
        tsservslip.BackColor = G_tbrbtncolor5
        tsMaster.BackColor = G_tbrbtncolor5 'color added
        tsRep.BackColor = G_tbrbtncolor5 'color added Reports
        tsBalRep.BackColor = G_tbrbtncolor5 'color added
        tsInfo.BackColor = G_tbrbtncolor5
        tssaleret.BackColor = G_tbrbtncolor5
        tsSales.BackColor = G_tbrbtncolor5
        tspret.BackColor = G_tbrbtncolor5
        tspurch.BackColor = G_tbrbtncolor5
        tsReceipt.BackColor = G_tbrbtncolor5
        tsMaster.BackColor = G_tbrbtncolor5
        tsitemmaster.BackColor = G_tbrbtncolor5
        tsstockadj.BackColor = G_tbrbtncolor5
        tsAEPS.BackColor = G_tbrbtncolor5

        ' A second group of buttons uses G_tbrbtncolor1, and tsWA gets a fixed MediumSeaGreen that
        ' no global colour setting changes.
        tsInsure.BackColor = G_tbrbtncolor1
        tsinsReminder.BackColor = G_tbrbtncolor1
        tsToDos.BackColor = G_tbrbtncolor1
        tsWA.BackColor = Color.MediumSeaGreen

        'Company Details

        ActiveCompany.Name = GetMySetting("GENERAL", "ORG_NAME", GetRegistryKeyOL("ORG_NAME", ""), "", True, "S", "Organisation Name")
        ' Each company field is read with GetMySetting under section GENERAL, with the
        ' GetRegistryKeyOL value for the same key passed as the third argument and a label text as
        ' the last one.
        ActiveCompany.Add1 = GetMySetting("GENERAL", "ORG_ADD1", GetRegistryKeyOL("ORG_ADD1", ""), "", True, "S", "Address Line 1")
        ActiveCompany.Add2 = GetMySetting("GENERAL", "ORG_ADD2", GetRegistryKeyOL("ORG_ADD2", ""), "", True, "S", "Address Line 2")
        ' The phone number is stored under the key ORG_ADD3, not under a phone-named key, so that
        ' key name has to stay as it is for the phone to be found.
        ActiveCompany.Phone = GetMySetting("GENERAL", "ORG_ADD3", GetRegistryKeyOL("ORG_ADD3", ""), "", True, "S", "Phone")
        ActiveCompany.UpiID = GetMySetting("GENERAL", "ORG_UPI", GetRegistryKeyOL("ORG_UPI", ""), "", True, "S", "Upi ID")
        ActiveCompany.MCode = GetMySetting("GENERAL", "ORG_MC", GetRegistryKeyOL("ORG_MC", ""), "", True, "S", "Merchant Code")

    End Sub

    ''' <summary>
    ''' Sales and sales return open their default forms directly after the login check, without the
    ''' hide step used for billing.
    ''' </summary>
    Private Sub tsSales_Click(sender As Object, e As EventArgs) Handles tsSales.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmsales.MdiParent = Me
        frmsales.Show()
        frmsales.BringToFront()
    End Sub

    Private Sub tssaleret_Click(sender As Object, e As EventArgs) Handles tssaleret.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmSalesRet.MdiParent = Me
        frmSalesRet.Show()
        frmSalesRet.BringToFront()
    End Sub


    Private Sub tsrepsales_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Purchase, purchase return, item master and stock adjustment need both a login and
    ''' ActiveUserBill.IsAdmin; a logged-in non-admin user gets an exclamation message box and
    ''' nothing opens.
    ''' </summary>
    Private Sub tspurch_Click(sender As Object, e As EventArgs) Handles tspurch.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If

        ' The admin check runs only after the login check has passed, so ActiveUserBill is read
        ' only once BillUser has a value.
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If

        frmpurchase.MdiParent = Me
        frmpurchase.Show()
        frmpurchase.BringToFront()
    End Sub

    Private Sub tspret_Click(sender As Object, e As EventArgs) Handles tspret.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmpurchret.MdiParent = Me
        frmpurchret.Show()
        frmpurchret.BringToFront()
    End Sub

    Private Sub tsreppurch_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub tsitemmaster_Click(sender As Object, e As EventArgs) Handles tsitemmaster.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmstockItems.MdiParent = Me
        frmstockItems.Show()
        frmstockItems.BringToFront()
    End Sub

    Private Sub tsrepstock_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub tsrepstkledger_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub tsstockadj_Click(sender As Object, e As EventArgs) Handles tsstockadj.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmStockAdj.MdiParent = Me
        frmStockAdj.Show()
        frmStockAdj.BringToFront()
    End Sub

    Private Sub tsrepsaleitem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tsservslip_Click(sender As Object, e As EventArgs) Handles tsservslip.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmServSlip.Hide()
        frmServSlip.MdiParent = Me
        frmServSlip.Show()
        frmServSlip.BringToFront()

    End Sub

    Private Sub tsInsure_Click(sender As Object, e As EventArgs) Handles tsInsure.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmVehMaster.Hide()
        frmVehMaster.MdiParent = Me
        frmVehMaster.Show()
        frmVehMaster.BringToFront()
    End Sub

    ''' <summary>
    ''' frmVehReminder is shown in this parent without BringToFront, so an already open reminder
    ''' window is not raised above the other child windows.
    ''' </summary>
    Private Sub tsinsReminder_Click(sender As Object, e As EventArgs) Handles tsinsReminder.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmVehReminder.MdiParent = Me
        frmVehReminder.Show()

    End Sub


    ''' <summary>
    ''' AEPS, to-do and message windows follow the billing sequence of hide, re-parent, show and
    ''' raise.
    ''' </summary>
    Private Sub tsAEPS_Click(sender As Object, e As EventArgs) Handles tsAEPS.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmAEPS.Hide()
        frmAEPS.MdiParent = Me
        frmAEPS.Show()
        frmAEPS.BringToFront()
    End Sub

    Private Sub tsToDos_Click(sender As Object, e As EventArgs) Handles tsToDos.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmToDos.Hide()
        frmToDos.MdiParent = Me
        frmToDos.Show()
        frmToDos.BringToFront()

    End Sub


    Private Sub tsWA_Click(sender As Object, e As EventArgs) Handles tsWA.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmWAMess.Hide()
        frmWAMess.MdiParent = Me
        frmWAMess.Show()
        frmWAMess.BringToFront()
    End Sub

    Private Sub tsReceipt_Click(sender As Object, e As EventArgs) Handles tsReceipt.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        ' Unlike the other handlers, a new frmReceipt is created on every click, so several
        ' receipt windows can be open at once.
        Dim frmRec = New frmReceipt
        frmRec.Hide()
        frmRec.MdiParent = Me
        ' isFromBill is set before Show, so the receipt form's Load handler already sees it as
        ' True when it runs.
        frmRec.isFromBill = True
        frmRec.Show()
        frmRec.BringToFront()
    End Sub

    ''' <summary>
    ''' The business report needs only a login; the remaining report menu items below also require
    ''' admin rights.
    ''' </summary>
    Private Sub BusinessReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BusinessReportToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        frmrepbusiness.MdiParent = Me
        frmrepbusiness.Show()
        frmrepbusiness.BringToFront()
    End Sub

    Private Sub SalesReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesReportToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmRepSales.MdiParent = Me
        frmRepSales.Show()
        frmRepSales.BringToFront()
    End Sub

    Private Sub SalesReportItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesReportItemToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmRepSaleItem.MdiParent = Me
        frmRepSaleItem.Show()
        frmRepSaleItem.BringToFront()
    End Sub

    Private Sub PurchaseReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseReportToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmRepPurch.MdiParent = Me
        frmRepPurch.Show()
        frmRepPurch.BringToFront()
    End Sub

    Private Sub StockLedgerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockLedgerToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmRepStockLedger.MdiParent = Me
        frmRepStockLedger.Show()
        frmRepStockLedger.BringToFront()
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockReportToolStripMenuItem.Click
        If Isempty(BillUser) Then
            frmBillLogin.Show()
            Exit Sub
        End If
        If Not ActiveUserBill.IsAdmin Then
            MsgBox("Availabe to Admin Users only", vbExclamation)
            Exit Sub
        End If
        frmRepStock.MdiParent = Me
        frmRepStock.Show()
        frmRepStock.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the balance report straight away: BillUser is not tested here, unlike the other
    ''' toolbar buttons.
    ''' </summary>
    Private Sub tsBalRep_Click(sender As Object, e As EventArgs) Handles tsBalRep.Click
        FrmAccRepBal.MdiParent = Me
        FrmAccRepBal.Show()
        FrmAccRepBal.BringToFront()
    End Sub

    ''' <summary>
    ''' Reapplies the MdiClient background image and centred layout on every resize; the back colour
    ''' set during load is left unchanged.
    ''' </summary>
    Private Sub frmBillMDI_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim setControl As Control
        For Each setControl In Me.Controls
            If TypeOf (setControl) Is MdiClient Then
                Dim setMDI As MdiClient = setControl
                setMDI.BackgroundImage = My.Resources.billingbkg
                setMDI.BackgroundImageLayout = ImageLayout.Center
            End If
        Next

    End Sub
End Class
