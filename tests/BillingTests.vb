Imports System.Reflection
Imports BriteVo

''' <summary>
''' The billing module's jobs through its own screens, behind the plan gate: each test opens
''' frmBillMDI on a fresh copy of the shipped data as openbillform leaves it, and logs in.
''' </summary>
Public Class BillingTests
    ''' <summary>
    ''' Sends ChrW(13), the carriage return of the Enter key, as a key press by passing the name of
    ''' the control's protected OnKeyPress method to Raise. The sales, purchase and stock adjustment
    ''' screens below take their next step from this key on the code, price and quantity boxes.
    ''' </summary>
    Private Shared Sub Enter(c As Control)
        Raise(c, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    Private Shared Sub Click(item As ToolStripItem)
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a cell click on the btnEdit column of row 0, so it edits whichever row the grid shows
    ''' first. The callers type a search beforehand so that this row is the one they mean.
    ''' </summary>
    Private Shared Sub EditRow(g As DataGridView)
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("btnEdit").Index, 0))
    End Sub

    ''' <summary>
    ''' Every product starts with cost 10 and quantity 20, and the stock checks below count from
    ''' these values. For example, a sale of three units leaves 17 and a purchase of ten makes 30.
    ''' </summary>
    Private Shared Sub Product(code As String, name As String, price As Decimal, Optional barcode As String = "")
        RunSQLcmd("insert into products (prod_code, prod_name, barcode, unit, price, cost, quantity) values ('" & code & "','" & name & "','" & barcode & "','PCS'," & price & ",10,20)")
    End Sub

    Private Shared Function Stock(code As String) As Double
        Return CDbl(Cell("select quantity from products where prod_code='" & code & "'"))
    End Function

    ''' <summary>
    ''' The new service posts its charge to account 12 and its cost to account 31, which is why
    ''' those two numbers appear in the expected bill postings.
    ''' </summary>
    Private Shared Function ServiceItem(name As String, charge As Decimal, cost As Decimal) As Long
        RunSQLcmd("insert into items (item_name, charge, cost, Charge_AccNo, Cost_AccNo) values ('" & name & "'," & charge & "," & cost & ",12,31)")
        ' The id returned is the highest item_id after the insert, taken as the row just added.
        Return CLng(Cell("select max(item_id) from items"))
    End Function

    Private Shared Function Account(name As String, grp As Integer, phone As String) As Long
        ' Account numbers follow from the row count. With 40 accounts present the new one gets
        ' 2040, and two calls in a row give consecutive numbers because each insert adds a row.
        Dim no = 2000 + CInt(Cell("select count(*) from accounts"))
        RunSQLcmd("insert into accounts (acc_no, acc_name, grp_code, phone, isVisible, op_balance, op_bal_type) values (" & no & ",'" & name & "'," & grp & ",'" & phone & "',1,0,'Dr')")
        Return no
    End Function

    ''' <summary>Opens the service bill and starts a new one for a walk-in customer.</summary>
    Private Shared Function NewBill() As frmBilling
        Dim b = F.frmBilling
        Click(F.frmBillMDI.tsbilling)
        ' Loaditems runs after the toolbar opens the form, so the item list includes services
        ' inserted since the form last loaded.
        b.Loaditems()
        b.btnnew.PerformClick()
        ' Every new bill gets this walk-in phone and party. Callers that need another customer
        ' overwrite them, or clear the party as the slip check does.
        b.Phonetxt.Text = "9800000001"
        b.partytxt.Text = "RAVI"
        Return b
    End Function

    ''' <summary>Types one line of the bill: the service, then its charge and cost in cash.</summary>
    Private Shared Sub AddLine(b As frmBilling, item As Long, charge As String, Optional cost As String = "")
        ' Two Yes results are queued in MsgBoxes before the add, so any prompts the add shows are
        ' answered without stopping the run.
        MsgBoxes.Start(DialogResult.Yes, DialogResult.Yes)
        ' SelectedValue is given an Integer, so the Long id from ServiceItem is narrowed with
        ' CInt.
        b.cmbItem.SelectedValue = CInt(item)
        b.chargeCashtxt.Text = charge
        b.costCashtxt.Text = cost
        b.btnAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub BillingLoginChecksThePasswordAndRecordsTheLogin()
        CloseBilling()
        TestData.NewAppFolder()
        Assert.True(TestData.OpenAccountsDb())
        ' The stored password becomes Crypt_pass of "pw1". The login with "wrong" must then fail
        ' with a message containing Incorrect and leave BillUser empty, while "pw1" signs ADMIN in
        ' and stamps a login_time.
        RunSQLcmd("update users set user_pass='" & Crypt_pass("pw1") & "' where user_id='ADMIN'")
        MsgBoxes.Start()
        F.frmBillMDI.Show()
        BillingWindow.LogIn("wrong")
        Assert.Contains("Incorrect", MsgBoxes.LastSaid())
        Assert.True(Isempty(F.frmBillMDI.BillUser))

        BillingWindow.LogIn("pw1")
        Assert.Equal("ADMIN", F.frmBillMDI.BillUser)
        Assert.True(ActiveUserBill.IsAdmin)
        Assert.True(F.Frmmain.billLoggedIn)
        Assert.False(IsDBNull(Cell("select login_time from user_logins where user_id='ADMIN'")))
    End Sub

    <Fact>
    Public Sub ServiceBillPostsChargeAndCostThenDeleteTakesThemBack()
        OpenBilling()
        Dim item = ServiceItem("PAN CARD", 50, 200)
        Dim b = NewBill()
        AddLine(b, item, "50", "200")
        b.btnSave.PerformClick()
        Assert.Equal("B0001", Cell("select VchrNo from bills"))
        ' The charge of 50 and cost of 200 give the bill total of 250. In the expected postings,
        ' each entry is two account numbers joined by ">", then a colon and the amount, with
        ' entries separated by spaces.
        Assert.Equal(250D, CDec(Cell("select Charge + Cost from bills")))
        Assert.Equal("PAN CARD", Cell("select item_name from bills_det"))
        ' cash in for charge and cost, then the cost paid out from the one bank account
        Assert.Equal("1001>12:50 1001>31:200 31>20:200", Postings("trans_type='BIL'"))
        Assert.True(b.grpTender.Visible)
        b.txtTenderC.Text = "300"
        ' Tendering 300 against the 250 total gives 250 − 300 = −50, shown with two decimals.
        Assert.Equal("-50.00", b.txtBalanceC.Text)
        b.btnOKC.PerformClick()

        MsgBoxes.Start(DialogResult.Yes)
        ' Deleting the bill removes its header, its detail lines and every BIL posting, so all
        ' three checks come back empty.
        b.btnDel.PerformClick()
        Assert.Equal(0L, GetRecordCount("select * from bills"))
        Assert.Equal(0L, GetRecordCount("select * from bills_det"))
        Assert.Equal("", Postings("trans_type='BIL'"))
    End Sub

    <Fact>
    Public Sub ADeletedBillLineLeavesTheBillItsTotalAndPostings()
        OpenBilling()
        Dim aadhaar = ServiceItem("AADHAAR UPDATE", 50, 0)
        Dim pan = ServiceItem("PAN CARD", 100, 80)
        Dim b = NewBill()
        AddLine(b, aadhaar, "50")
        AddLine(b, pan, "100", "80")
        MsgBoxes.Start(DialogResult.Yes)
        ' Clicks the btnDel cell of row 0, the AADHAAR UPDATE line added first. Removing its 50
        ' from 50 + 100 + 80 = 230 leaves the 180 shown in lbltot and saved as Charge + Cost.
        Raise(b.dgEntry, "OnCellClick", New DataGridViewCellEventArgs(b.dgEntry.Columns("btnDel").Index, 0))
        Assert.Equal("Delete AADHAAR UPDATE", MsgBoxes.LastSaid())
        Assert.Contains("180.00", b.lbltot.Text)
        b.btnSave.PerformClick()
        Assert.Equal("PAN CARD", Cell("select item_name from bills_det"))
        Assert.Equal(1L, GetRecordCount("select * from bills_det"))
        Assert.Equal(180D, CDec(Cell("select Charge + Cost from bills")))
        Assert.Equal("1001>12:100 1001>31:80 31>20:80", Postings("trans_type='BIL'"))
    End Sub

    <Fact>
    Public Sub ServiceBillBankCreditEditAndNumbering()
        OpenBilling()
        Dim item = ServiceItem("LICENCE", 100, 0)
        Dim cust = Account("ANU", 15, "9811111111")
        ' bank charge goes to the chosen bank account, not to its place in the list
        Dim b = NewBill()
        b.radiobank.Checked = True
        b.cmbItem.SelectedValue = CInt(item)
        ' In bank mode the charge is read from chargeBanktxt and the receiving account from
        ' cmbRecBankAc. The value 20 chosen here is the first account in the posting 20>12:100.
        b.cmbRecBankAc.SelectedValue = 20
        b.chargeBanktxt.Text = "100"
        b.btnAdd.PerformClick()
        b.btnSave.PerformClick()
        Assert.Equal("20>12:100", Postings("trans_type='BIL'"))

        ' a credit bill charges the customer's account
        b.btnnew.PerformClick()
        b.chkcredit.Checked = True
        ' With credit checked, picking the customer fills partytxt with the account name, and the
        ' 70 posts from the customer's account number rather than 1001.
        b.cmbCustomer.SelectedValue = CInt(cust)
        Assert.Equal("ANU", b.partytxt.Text)
        AddLine(b, item, "70")
        b.btnSave.PerformClick()
        Assert.Equal("B0002", b.vchrnotxt.Text.Trim)
        Assert.Equal(cust & ">12:70", Postings("vchr_no='B0002'"))

        ' an edit replaces the lines and postings, and records who edited
        b.btnEdit.PerformClick()
        ' After Edit, the bill keeps its 70 line and gains the 20 line, so entry 2 ends with two
        ' detail rows and two postings.
        AddLine(b, item, "20")
        b.btnSave.PerformClick()
        Assert.Equal(2L, GetRecordCount("select * from bills_det where entry_no=2"))
        Assert.Equal(cust & ">12:70 " & cust & ">12:20", Postings("vchr_no='B0002'"))
        Assert.Equal("ADMIN", Cell("select edited_by from bills where entry_no=2"))

        ' navigation moves to the neighbouring bill
        b.btnnew.PerformClick()
        ' A third bill, B0003, gives B0002 a neighbour on each side. Last then Prev lands on
        ' B0002, and Prev then Next comes back to it.
        b.Phonetxt.Text = "1"
        AddLine(b, item, "10")
        b.btnSave.PerformClick()
        b.btnmoveLast.PerformClick()
        b.btnmovePrev.PerformClick()
        Assert.Equal("B0002", b.vchrnotxt.Text)
        b.btnmovePrev.PerformClick()
        b.btnmoveNext.PerformClick()
        Assert.Equal("B0002", b.vchrnotxt.Text)
        ' With three bills saved, row index 2 of dgList holds B0001.
        Raise(b.dgList, "OnCellClick", New DataGridViewCellEventArgs(0, 2))
        Assert.Equal("B0001", b.vchrnotxt.Text)
    End Sub
    <Fact>
    Public Sub ServiceSlipTakesTheDaysTokensAndFillsTheBill()
        OpenBilling()
        Dim item = ServiceItem("PASSPORT", 100, 0)
        Click(F.frmBillMDI.tsservslip)
        Dim sl = F.frmServSlip
        For Each party In {"MANU", "D'SOUZA"}
            sl.btnnew.PerformClick()
            ' Phone numbers are "98" plus the name length, so MANU gets 984 and D'SOUZA gets 987.
            ' The apostrophe in D'SOUZA goes through save, search and phone lookup.
            sl.Phonetxt.Text = "98" & party.Length
            sl.partytxt.Text = party
            sl.cmbItem.SelectedValue = CInt(item)
            sl.btnSave.PerformClick()
        Next
        Assert.Equal("SL0002", sl.vchrnotxt.Text.Trim)
        ' Tokens count up within the day: the second slip shows token 2, and the table holds
        ' tokens 1 and 2 in entry order.
        Assert.Equal("2", sl.tokentxt.Text)
        Assert.Equal("1 2", String.Join(" ", Q("select Token_No from service_slip order by entry_no").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
        sl.searchtxt.Text = "D'S"
        Assert.Equal("D'SOUZA", String.Join(" ", sl.dgList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("party_name").Value)))
        sl.btnnew.PerformClick()
        sl.Phonetxt.Text = "987"
        ' Validating the phone 987 finds the earlier slip and fills D'SOUZA as the party. Abort
        ' then drops this unsaved slip.
        Raise(sl.Phonetxt, "OnValidating", New System.ComponentModel.CancelEventArgs)
        Assert.Equal("D'SOUZA", sl.partytxt.Text)
        sl.btnAbort.PerformClick()

        Dim b = NewBill()
        ' The party is cleared so that its value after btnslip can only come from slip SL0001,
        ' which was saved for MANU.
        b.partytxt.Text = ""
        b.slipNotxt.Text = "SL0001"
        b.btnslip.PerformClick()
        Assert.Equal("MANU", b.partytxt.Text)
        Assert.Equal(CInt(item), CInt(b.cmbItem.SelectedValue))
    End Sub

    <Fact>
    Public Sub AepsPostsThroughAccount86AndNavigatesInOrder()
        OpenBilling()
        Click(F.frmBillMDI.tsAEPS)
        Dim a = F.frmAEPS
        ' Three AEPS entries of 1000, 2000 and 3000 are saved, each with a charge of 10, received
        ' to account 20.
        For Each amt In {"1000", "2000", "3000"}
            a.btnnew.PerformClick()
            a.amounttxt.Text = amt
            a.chargetxt.Text = "10"
            a.nametxt.Text = "JOSE"
            a.cmbReciveTo.SelectedValue = 20
            a.btnSave.PerformClick()
        Next
        ' For entry 1, the 1000 moves from 20 to 86 and from 86 to 1001, and the charge of 10 is a
        ' separate 1001>12 entry.
        Assert.Equal("20>86:1000 86>1001:1000 1001>12:10", Postings("trans_type='AEP' and trans_no=1"))
        ' After the third save the form shows 3000, so Prev shows 2000. Prev then Next returns to
        ' 2000 from 1000.
        a.btnmovePrev.PerformClick()
        Assert.Equal(2000D, CDec(a.amounttxt.Text))
        a.btnmovePrev.PerformClick()
        a.btnmoveNext.PerformClick()
        Assert.Equal(2000D, CDec(a.amounttxt.Text))
    End Sub

    <Fact>
    Public Sub SalesInvoiceByBarcodeAndCodeLowersStockAndDeleteRestoresIt()
        OpenBilling()
        Product("P1", "SOAP", 25, "8901")
        ' an underscore in a typed code is no wildcard
        Assert.False(ProductCheck("P_", "E", True))
        Dim cust = Account("ANU", 15, "9811111111")
        Click(F.frmBillMDI.tsSales)
        Dim s = F.frmsales
        s.btnnew.PerformClick()
        ' The barcode 8901 adds one unit of P1, and the typed code P1 adds a line whose quantity
        ' is set to 2. At 25 each that is 25 + 50 = 75, less the discount of 5, giving the 70
        ' posted. Stock falls from 20 to 17, with two inventory rows of qty_action −1.
        s.codetxt.Text = "8901"
        Enter(s.codetxt)
        s.codetxt.Text = "P1"
        Enter(s.codetxt)
        s.qtytxt.Text = "2"
        Enter(s.pricetxt)
        s.discountxt.Text = "5"
        s.cmbAccount.SelectedValue = CInt(cust)
        s.btnSave.PerformClick()
        Assert.Equal(17.0, Stock("P1"))
        Assert.Equal(cust & ">26:70", Postings("trans_type='SLS'"))
        Assert.Equal(2L, GetRecordCount("select * from inventory_trans where trans_type='SLS' and qty_action=-1"))

        MsgBoxes.Start(DialogResult.Yes)
        ' Delete returns the three units to stock and removes the SLS postings.
        s.btnDel.PerformClick()
        Assert.Equal(20.0, Stock("P1"))
        Assert.Equal("", Postings("trans_type='SLS'"))
    End Sub

    <Fact>
    Public Sub SalesReturnRaisesStockAndCreditsTheCustomer()
        OpenBilling()
        Product("P1", "SOAP", 25)
        Click(F.frmBillMDI.tssaleret)
        Dim r = F.frmSalesRet
        r.btnnew.PerformClick()
        r.codetxt.Text = "P1"
        Enter(r.codetxt)
        ' Four units at 25 give the 100 in 28>1001:100 and raise stock from 20 to 24.
        r.qtytxt.Text = "4"
        Enter(r.pricetxt)
        r.cmbPayMode.SelectedIndex = 1
        r.btnSave.PerformClick()
        Assert.Equal(24.0, Stock("P1"))
        Assert.Equal("28>1001:100", Postings("trans_type='SRT'"))
    End Sub

    <Fact>
    Public Sub PurchaseAndPurchaseReturnMoveStockAndTheSupplier()
        OpenBilling()
        Product("P1", "SOAP", 25)
        Dim supp = Account("ACME", 16, "")
        Click(F.frmBillMDI.tspurch)
        Dim p = F.frmpurchase
        p.btnnew.PerformClick()
        p.cmbAccount.SelectedValue = CInt(supp)
        p.cmbPayMode.SelectedIndex = 2
        p.invnotxt.Text = "INV-9"
        p.codetxt.Text = "P1"
        Enter(p.codetxt)
        ' Ten units at a rate of 12 make the 120 posted against the supplier and lift stock from
        ' 20 to 30. The first purchase is numbered PU0001.
        p.qtytxt.Text = "10"
        p.pratetxt.Text = "12"
        p.btnAdd.PerformClick()
        p.btnSave.PerformClick()
        Assert.Equal(30.0, Stock("P1"))
        Assert.Equal("25>" & supp & ":120", Postings("trans_type='PUR'"))
        Assert.Equal("PU0001", Cell("select voucher_no from inventory_master where trans_type='PUR'"))

        ' the same invoice number is refused for the supplier
        p.btnnew.PerformClick()
        p.cmbAccount.SelectedValue = CInt(supp)
        p.cmbPayMode.SelectedIndex = 2
        ' This second purchase reuses INV-9 for the same supplier, so the save is refused with the
        ' message checked below, and Abort clears the entry.
        p.invnotxt.Text = "INV-9"
        p.codetxt.Text = "P1"
        Enter(p.codetxt)
        p.qtytxt.Text = "1"
        p.btnAdd.PerformClick()
        p.btnSave.PerformClick()
        Assert.Equal("Invoice No already entered", MsgBoxes.LastSaid())
        p.btnAbort.PerformClick()

        Click(F.frmBillMDI.tspret)
        Dim pr = F.frmpurchret
        pr.btnnew.PerformClick()
        pr.cmbAccount.SelectedValue = CInt(supp)
        pr.cmbPayMode.SelectedIndex = 2
        pr.invnotxt.Text = "INV-9"
        pr.codetxt.Text = "P1"
        Enter(pr.codetxt)
        ' No rate is typed for the return. Its 30 equals three units at the product's cost of 10,
        ' and stock falls from 30 to 27.
        pr.qtytxt.Text = "3"
        pr.btnAdd.PerformClick()
        pr.btnSave.PerformClick()
        Assert.Equal(27.0, Stock("P1"))
        Assert.Equal(supp & ">27:30", Postings("trans_type='PRT'"))

        MsgBoxes.Start(DialogResult.Yes)
        Click(F.frmBillMDI.tspurch)
        ' Delete targets the last purchase, PU0001, the only one saved. Taking its ten units back
        ' from 27 leaves 17.
        p.btnmoveLast.PerformClick()
        p.btnDel.PerformClick()
        Assert.Equal(17.0, Stock("P1"))
        Assert.Equal("", Postings("trans_type='PUR'"))
    End Sub

    <Fact>
    Public Sub StockAdjustmentAddsAndTakesOutAndItsEditAndDeleteReverse()
        OpenBilling()
        Product("P1", "SOAP", 25)
        Product("P2", "OIL", 90)
        Click(F.frmBillMDI.tsstockadj)
        Dim a = F.frmStockAdj
        a.btnnew.PerformClick()
        For Each line In {"P1:5", "P2:-2"}
            ' Each line is code:quantity, so P1 gains 5 (20 to 25) and P2 loses 2 (20 to 18).
            ' Adjustments write no acc_trans rows.
            a.codetxt.Text = line.Split(":"c)(0)
            Enter(a.codetxt)
            a.qtytxt.Text = line.Split(":"c)(1)
            Enter(a.qtytxt)
        Next
        a.btnSave.PerformClick()
        Assert.Equal(25.0, Stock("P1"))
        Assert.Equal(18.0, Stock("P2"))
        Assert.Equal(0L, GetRecordCount("select * from acc_trans"))

        ' The edit adds a P1 line of −1 through btnAdd, bringing P1 to 24 while P2 stays at 18.
        ' Delete then reverses every line, back to 20 and 20.
        a.btnEdit.PerformClick()
        a.codetxt.Text = "P1"
        Enter(a.codetxt)
        a.qtytxt.Text = "-1"
        a.btnAdd.PerformClick()
        a.btnSave.PerformClick()
        Assert.Equal(24.0, Stock("P1"))
        Assert.Equal(18.0, Stock("P2"))

        MsgBoxes.Start(DialogResult.Yes)
        a.btnDel.PerformClick()
        Assert.Equal(20.0, Stock("P1"))
        Assert.Equal(20.0, Stock("P2"))
    End Sub

    <Fact>
    Public Sub ItemMasterAndGroupsKeepATypedCode()
        OpenBilling()
        Dim g = F.frmitemGroups
        g.Show()
        g.btnnew.PerformClick()
        g.codetxt.Text = "BEV"
        g.ItemNametxt.Text = "BEVERAGES"
        g.btnSave.PerformClick()
        ' The second group is saved without a code and gets 001, while the first keeps the typed
        ' BEV.
        g.btnnew.PerformClick()
        g.ItemNametxt.Text = "SNACKS"
        g.btnSave.PerformClick()
        Assert.Equal("BEV|001", Table("select group_code from prod_group order by pkey"))
        ' New after an Edit adds a group, and a search typed during an edit does not lose it
        g.searchtxt.Text = "SNACKS"
        ' New after Edit must still insert SWEETS as a new group. Clearing the search before
        ' saving the CHIPS edit must still rename SNACKS in place, so ordered by pkey the names
        ' read BEVERAGES, CHIPS, SWEETS.
        EditRow(g.dgEntry)
        g.btnnew.PerformClick()
        g.ItemNametxt.Text = "SWEETS"
        g.btnSave.PerformClick()
        g.searchtxt.Text = "SNACKS"
        EditRow(g.dgEntry)
        g.ItemNametxt.Text = "CHIPS"
        g.searchtxt.Text = ""
        g.btnSave.PerformClick()
        Assert.Equal("BEVERAGES|CHIPS|SWEETS", Table("select group_name from prod_group order by pkey"))
        g.Close()

        Click(F.frmBillMDI.tsitemmaster)
        Dim it = F.frmstockItems
        it.btnnew.PerformClick()
        it.codetxt.Text = "TEA1"
        it.ItemNametxt.Text = "TEA"
        it.cmbCategory.SelectedIndex = 0
        ' The group combo's value is the group code, so BEV is stored on the product, and the new
        ' item starts at zero stock.
        it.cmbgroup.SelectedValue = "BEV"
        it.pricetxt.Text = "40"
        it.btnSave.PerformClick()
        Assert.Equal("BEV", Cell("select group_code from products where prod_code='TEA1'"))
        Assert.Equal(0.0, Stock("TEA1"))
        it.searchtxt.Text = "TEA"
        ' This follows the same pattern as the groups: New after Edit adds COFFEE at 60, and the
        ' TEA edit saved while the search reads COF still sets TEA's price to 45.
        EditRow(it.dgEntry)
        it.btnnew.PerformClick()
        it.ItemNametxt.Text = "COFFEE"
        it.pricetxt.Text = "60"
        it.btnSave.PerformClick()
        it.searchtxt.Text = "TEA"
        EditRow(it.dgEntry)
        it.pricetxt.Text = "45"
        it.searchtxt.Text = "COF"
        it.btnSave.PerformClick()
        Assert.Equal("COFFEE,60|TEA,45", Table("select prod_name, price from products order by prod_name"))
    End Sub

    <Fact>
    Public Sub ServiceMasterAddsAServiceTheBillOffers()
        OpenBilling()
        Click(F.frmBillMDI.tsMaster)
        Dim m = F.frmServItems
        m.btnNew.PerformClick()
        m.desctxt.Text = "RATION CARD"
        m.chargetxt.Text = "30"
        m.cmbAccCharge.SelectedValue = 12
        m.btnSave.PerformClick()
        Assert.Equal(30D, CDec(Cell("select charge from items where item_name='RATION CARD'")))
        Click(F.frmBillMDI.tsbilling)
        ' Loaditems is called again so the bill's item combo picks up the RATION CARD just saved
        ' by the service master.
        F.frmBilling.Loaditems()
        Assert.Contains("RATION CARD", F.frmBilling.cmbItem.Items.Cast(Of DataRowView).Select(Function(r) r("item_name").ToString))
    End Sub

    <Fact>
    Public Sub CustomerBalanceFollowsACreditBillAndTheReceiptFromBilling()
        OpenBilling()
        Dim cust = Account("ANU", 15, "9811111111")
        Dim item = ServiceItem("LICENCE", 100, 0)
        Dim b = NewBill()
        b.chkcredit.Checked = True
        b.cmbCustomer.SelectedValue = CInt(cust)
        AddLine(b, item, "70")
        b.btnSave.PerformClick()
        Click(F.frmBillMDI.tsBalRep)
        F.FrmAccRepBal.btnShow.PerformClick()
        ' The balance report shows Dr 70.00 after the credit bill. The receipt of 70 from the
        ' customer into 1001 then brings it to Dr 0.00.
        Assert.StartsWith("Dr : 70.00", F.FrmAccRepBal.lbltotal.Text)

        Click(F.frmBillMDI.tsReceipt)
        ' The receipt form is looked up among frmBillMDI's MDI children, and Single fails the
        ' check if the click opened none or more than one.
        Dim rc = F.frmBillMDI.MdiChildren.OfType(Of frmReceipt).Single()
        rc.btnnew.PerformClick()
        rc.cmbAccount.SelectedValue = CInt(cust)
        rc.amounttxt.Text = "70"
        rc.btnSave.PerformClick()
        Assert.Equal("1001>" & cust & ":70", Postings("trans_type='REC'"))
        F.FrmAccRepBal.btnShow.PerformClick()
        Assert.StartsWith("Dr : 0.00", F.FrmAccRepBal.lbltotal.Text)
    End Sub
    <Fact>
    Public Sub MessagingOpensWhatsAppWithTheMessageAndTheCentre()
        OpenBilling()
        ' The company name is set here because it forms the last part of the message text.
        ActiveCompany.Name = "RAVI SERVICES"
        Click(F.frmBillMDI.tsWA)
        F.frmWAMess.Phonetxt.Text = "9876543210"
        F.frmWAMess.Messagetxt.Text = "Card ready"
        Dim log = IO.Path.Combine(G_AppFolder, "xdg-open.log")
        ' XDG_OPEN_LOG names the file the opened link is written to. The loop polls it every 100
        ' ms, for about five seconds at most, until it contains &text=.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Raise(F.frmWAMess.picWA, "OnClick", EventArgs.Empty)
        For i = 1 To 50
            If IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).Contains("&text=") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The phone gains the 91 prefix, spaces become +, and the message and company name are
        ' joined by %0d%0a, a CR LF line break.
        Assert.Contains("whatsapp://send?phone=919876543210&text=Card+ready%0d%0aRAVI+SERVICES", IO.File.ReadAllText(log))
    End Sub
End Class
