Imports System.IO
Imports System.Reflection

''' <summary>
''' The reports over one day of vouchers posted through the program's own entry screens, each
''' opened from its menu, shown with its Show button, then previewed and sent to Excel.
''' </summary>
Public Class ReportsTests
    ''' <summary>
    ''' Calls the protected OnKeyPress by reflection with character 13, so the control's KeyPress
    ''' handlers run as if Enter were typed. There is no PerformClick for a key.
    ''' </summary>
    Private Shared Sub Enter(c As Control)
        c.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>
    ''' The new number is 2000 plus the current count of accounts, so successive calls give
    ''' consecutive numbers as long as no account is deleted. The insert copies grp_code and
    ''' grp_name from acc_group, so an unknown group code inserts no row but still returns the
    ''' number.
    ''' </summary>
    Private Shared Function Account(name As String, grp As Integer, phone As String) As Integer
        Dim no = 2000 + CInt(Cell("select count(*) from accounts"))
        RunSQLcmd("insert into accounts (acc_no, acc_name, grp_code, grp_name, phone, isVisible, op_balance, op_bal_type) select " & no & ",'" & name & "',grp_code,grp_name,'" & phone & "',1,0,'Dr' from acc_group where grp_code=" & grp)
        Return no
    End Function

    ''' <summary>
    ''' Opens billing and accounts behind the plan gate, signed in as ADMIN, and posts a day:
    ''' SOAP (20 in stock at cost 10), 10 bought at 12 on credit from ACME, 2 sold at 25 on credit to ANU, 30 received from ANU in cash, 40 paid in cash for service cost.
    ''' </summary>
    Private Shared Sub PostDay()
        OpenBilling()
        ' Sets the program's working date to now before any voucher is typed.
        TodaysDt = Now
        ' User type 1 with both password fields equal saves the password that the Login call below
        ' then gives for ADMIN.
        F.frmusersetup.setUserType = 1
        F.frmusersetup.Show()
        F.frmusersetup.txtPW1.Text = "ADMIN1"
        F.frmusersetup.txtPW2.Text = "ADMIN1"
        F.frmusersetup.btnSave.PerformClick()
        F.frmHome.Show()
        AccountsWindow.Login("ADMIN", "ADMIN1")
        ' Stock opens at 20 at cost 10 with a price of 25. These are the figures behind the stock,
        ' sales and balance sheet checks.
        RunSQLcmd("insert into products (prod_code, prod_name, unit, price, cost, op_qty, quantity, group_code) values ('P1','SOAP','PCS',25,10,20,20,'G1')")
        RunSQLcmd("insert into prod_group (group_code, group_name) values ('G1','SOAPS')")
        ' The customer's phone is what the balance report shows as Mobile and what WhatsApp is
        ' sent to; the supplier gets none.
        Dim anu = Account("ANU", 15, "9811111111")
        Dim acme = Account("ACME", 16, "")

        ' SOAP bought from ACME and sold to ANU, both on credit, on the invoice screens
        F.frmBillMDI.tspurch.PerformClick()
        Dim p = F.frmpurchase
        p.btnnew.PerformClick()
        ' SelectedValue takes the account number that Account returned.
        p.cmbAccount.SelectedValue = acme
        p.cmbPayMode.SelectedIndex = 2
        p.invnotxt.Text = "INV-9"
        p.codetxt.Text = "P1"
        ' Enter on the code field loads the product before quantity and rate are typed. The
        ' purchase line is then added with btnAdd: 10 at 12 gives 120.
        Enter(p.codetxt)
        p.qtytxt.Text = "10"
        p.pratetxt.Text = "12"
        p.btnAdd.PerformClick()
        p.btnSave.PerformClick()
        F.frmBillMDI.tsSales.PerformClick()
        Dim s = F.frmsales
        s.btnnew.PerformClick()
        s.codetxt.Text = "P1"
        Enter(s.codetxt)
        s.qtytxt.Text = "2"
        ' Unlike the purchase, the sale line is added by Enter on the price field, with the price
        ' left as loaded. Two at 25 make the 50 that the sales report shows.
        Enter(s.pricetxt)
        s.cmbAccount.SelectedValue = anu
        s.btnSave.PerformClick()
        ' The receipt of 30 leaves the customer at 20 in debit (50 − 30). The payment of 40 to
        ' account 31 appears in the payments report as SERVICE COST.
        PostReceipt(anu, 30)
        PostPayment(31, 40)
    End Sub

    ''' <summary>A cash receipt from a customer, typed on its screen.</summary>
    Private Shared Sub PostReceipt(accNo As Integer, amount As Decimal)
        F.frmHome.tsReceipts.PerformClick()
        Dim r = F.frmHome.MdiChildren.OfType(Of frmReceipt).Last()
        ' The first receipt saved this way is the R0001 that the ledger and day book checks
        ' expect.
        r.btnnew.PerformClick()
        r.cmbpaytype.SelectedIndex = 4
        r.cmbAccount.SelectedValue = accNo
        r.amounttxt.Text = amount.ToString()
        r.cmbPaymode.SelectedIndex = 0
        r.btnSave.PerformClick()
    End Sub

    ''' <summary>A cash payment of an expense, typed on its screen.</summary>
    Private Shared Sub PostPayment(accNo As Integer, amount As Decimal)
        F.frmHome.tsPayments.PerformClick()
        Dim p = F.frmHome.MdiChildren.OfType(Of frmPayment).Last()
        p.btnnew.PerformClick()
        p.cmbpaytype.SelectedIndex = 0
        p.cmbAccount.SelectedValue = accNo
        p.amounttxt.Text = amount.ToString()
        p.cmbPaymode.SelectedIndex = 0
        p.btnSave.PerformClick()
    End Sub

    ''' <summary>The grid of the newest report viewer.</summary>
    Private Shared Function Viewer() As DataGridView
        ' Each Preview opens a new viewer, so Last takes the most recently opened form of either
        ' viewer type. The grid sits one level down, inside the viewer's first control.
        Dim v = Application.OpenForms.Cast(Of Form).Last(Function(x) TypeOf x Is frmReportviewer OrElse TypeOf x Is frmReportvieweBill)
        Return v.Controls(0).Controls.OfType(Of DataGridView).First()
    End Function

    ''' <summary>A grid column's values joined by "|".</summary>
    Private Shared Function Col(g As DataGridView, name As String) As String
        ' Rows are read in grid order, so the joined string checks the values and their order
        ' together. Empty cells join as empty strings.
        Return String.Join("|", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)))
    End Function

    Private Shared Function Sum(g As DataGridView, name As String) As Double
        ' Val reads a leading number and gives 0 for empty or non-numeric cells, so heading and
        ' blank rows add nothing.
        Return g.Rows.Cast(Of DataGridViewRow).Sum(Function(r) Val(Convert.ToString(r.Cells(name).Value)))
    End Function

    ''' <summary>The Total of the statement row whose name holds the text.</summary>
    Private Shared Function Line(g As DataGridView, name As String) As Double
        ' First throws when no Acc_Name contains the text, which fails the test. Contains lets a
        ' short label match inside a longer row name.
        Return Val(Convert.ToString(g.Rows.Cast(Of DataGridViewRow).First(Function(r) Convert.ToString(r.Cells("Acc_Name").Value).Contains(name)).Cells("Total").Value))
    End Function

    ''' <summary>Preview opens a viewer showing the grid's rows.</summary>
    Private Shared Sub PreviewShows(preview As Button, rows As Integer)
        preview.PerformClick()
        Assert.Equal(rows, Viewer().RowCount)
    End Sub

    ''' <summary>The lines of the newest sheet that the Excel stand-in saved.</summary>
    Private Shared Function LastSheet() As String()
        ' The newest *.xls* file in the temp folder, by write time, is taken as the one just
        ' saved. Last throws when there is none.
        Dim saved = New DirectoryInfo(Path.GetTempPath()).GetFiles("*.xls*").OrderBy(Function(x) x.LastWriteTimeUtc).Last()
        Return File.ReadAllLines(saved.FullName)
    End Function

    <Fact>
    Public Sub LedgerRunsTheBalanceAndOpensTheVoucher()
        PostDay()
        F.frmHome.tsLedger.PerformClick()
        Dim led = F.frmRepLedger
        led.cmbAccount.Text = "ANU"
        led.btnShow.PerformClick()
        ' The balance runs row by row. The receipt comes first as −30, then the sale of 50 brings
        ' it to 20.
        Assert.Equal("-30|20", Col(led.DataGridView1, "Balance"))
        PreviewShows(led.btnPreview, 2)
        led.Button1.PerformClick()
        ' Index 0 of the sheet is the title and index 1 the headings, so the sale row found at
        ' index 3 comes after the receipt's.
        Dim sheet = LastSheet()
        Assert.StartsWith("Ledger Report From ", sheet(0))
        Assert.StartsWith("Trans_Date,Vchr_No,Acc_No,Name,Debit,Credit,Balance", sheet(1))
        Assert.Contains(",S0001,26,SALES,50,,20,", sheet(3))
        ' The first row is the receipt, so double-clicking it opens that voucher in a receipt
        ' form.
        Raise(led.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("R0001", Application.OpenForms.OfType(Of frmReceipt).Last().vchrnotxt.Text)
    End Sub

    <Fact>
    Public Sub TrialBalanceAgrees()
        PostDay()
        F.frmHome.tsTB.PerformClick()
        Dim tb = F.FrmAccRepTB
        tb.btnShow.PerformClick()
        ' The 180 on each side matches the day. Debits are 20 owed by the customer, 120 of
        ' purchases and 40 of service cost; credits are 10 of cash overdrawn, 120 owed to the
        ' supplier and 50 of sales. That gives the six rows previewed.
        Assert.Equal(180.0, Sum(tb.DataGridView1, "Debit"))
        Assert.Equal(180.0, Sum(tb.DataGridView1, "Credit"))
        PreviewShows(tb.Button1, 6)
    End Sub

    <Fact>
    Public Sub ProfitAndLossAndItsMonths()
        PostDay()
        ' the monthly analysis is offered to a books without stock items
        RunSQLcmd("delete from products")
        F.frmHome.tsPL.PerformClick()
        Dim pl = F.FrmAccRepPL
        pl.ChkNetOnly.Checked = True
        pl.chkMonthly.Checked = True
        pl.btnShow.PerformClick()
        ' With chkMonthly checked, btnPrint writes a sheet headed by the monthly title. The same
        ' button opens a viewer once chkMonthly is cleared below.
        pl.btnPrint.PerformClick()
        Assert.StartsWith("Monthly Profit/Loss Analysis,", LastSheet()(0))
        pl.chkMonthly.Checked = False
        pl.btnShow.PerformClick()
        Assert.Equal(50.0, Line(pl.DataGridView1, "Total Revenues"))
        ' With the products deleted no stock is valued, so the result is 50 − 120 − 40 = −110.
        Assert.Equal(-110.0, Line(pl.DataGridView1, "(Net Loss)"))
        PreviewShows(pl.btnPrint, pl.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub BalanceSheetBalancesWithTheClosingStockSet()
        PostDay()
        Account("OPENING STOCK", 17, "")
        F.frmHome.tsBS.PerformClick()
        Dim bs = F.FrmAccRepBS
        ' btnSetStock opens frmStockSet modally. The timer finds it while it is showing, has it
        ' calculate the closing stock and confirms with OK, so the click returns.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim ss = Application.OpenForms.OfType(Of frmStockSet).FirstOrDefault(Function(x) x.Visible)
                                If ss Is Nothing Then Exit Sub
                                tm.Stop()
                                ss.CalcCS.PerformClick()
                                ss.OK.PerformClick()
                            End Sub
        tm.Start()
        bs.btnSetStock.PerformClick()
        bs.btnShow.PerformClick()
        Assert.Equal(Line(bs.DG1, "Total Assets"), Line(bs.DG1, "Total Liabilities"))
        ' 290 agrees with 280 of stock (28 at cost 10), plus 20 owed by the customer, less 10 of
        ' cash.
        Assert.Equal(290.0, Line(bs.DG1, "Total Assets"))
        ' the selection's total takes the empty cells of the heading rows as nothing
        bs.DG1.SelectAll()
        ' The handler is raised directly, so the status total is worked out from the full
        ' selection whether or not SelectAll raised it already.
        Raise(bs.DG1, "OnSelectionChanged", EventArgs.Empty)
        Assert.StartsWith("Total : ", bs.StatusStrip1.Items(0).Text)
        PreviewShows(bs.Button1, bs.DG1.RowCount)
    End Sub

    <Fact>
    Public Sub DayBookListsTheCashVouchers()
        PostDay()
        F.frmHome.tsDB.PerformClick()
        Dim db = F.FrmRepDaybook
        db.btnShow.PerformClick()
        ' Only the cash vouchers are listed. The running balance is 30 after the receipt and −10
        ' after the payment of 40.
        Assert.Equal("R0001|P0001", Col(db.DG1, "Vchr_No"))
        Assert.Equal("30|-10", Col(db.DG1, "Balance"))
        db.DG1.SelectAll()
        Raise(db.DG1, "OnSelectionChanged", EventArgs.Empty)
        Assert.StartsWith("Total : ", db.StatusStrip1.Items(0).Text)
        PreviewShows(db.Button1, 2)
    End Sub

    <Fact>
    Public Sub DaySummaryListsEveryVoucher()
        PostDay()
        F.frmHome.tsDSum.PerformClick()
        Dim ds = F.FrmAccRepDaySum
        ds.btnShow.PerformClick()
        ' The purchase and the sale each show two rows, the receipt and the payment one row each.
        Assert.Equal("PU0001|PU0001|S0001|S0001|R0001|P0001", Col(ds.DG1, "Vchr_No"))
        Assert.Equal(200.0, Sum(ds.DG1, "Debit"))
        PreviewShows(ds.Button1, 6)
    End Sub

    <Fact>
    Public Sub ReceiptsReport()
        PostDay()
        F.frmHome.tsRepRec.PerformClick()
        F.frmRepRecs.btnShow.PerformClick()
        ' Each column's values are joined by "|" and the columns by spaces. With a single row the
        ' string reads as that row.
        Assert.Equal("R0001 ANU 30 Cash", String.Join(" ", {"Voucher_no", "Acc_Name", "Amount", "PayMode"}.Select(Function(c) Col(F.frmRepRecs.DataGridView1, c))))
        PreviewShows(F.frmRepRecs.btnPreview, 1)
    End Sub

    <Fact>
    Public Sub PaymentsReportListsAccountsOfThePayType()
        PostDay()
        F.frmHome.tsRepPay.PerformClick()
        Dim rp = F.frmRepPay
        ' Changing the pay type reloads cmbAccount's list; for index 1 it holds the supplier.
        rp.cmbPaytype.SelectedIndex = 1
        Assert.Contains("ACME", CType(rp.cmbAccount.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("Acc_Name").ToString()))
        ' The last pay type lists the expense payment of 40.
        rp.cmbPaytype.SelectedIndex = rp.cmbPaytype.Items.Count - 1
        rp.btnShow.PerformClick()
        Assert.Equal("P0001 SERVICE COST 40", String.Join(" ", {"Voucher_no", "Acc_Name", "Amount"}.Select(Function(c) Col(rp.DataGridView1, c))))
        PreviewShows(rp.btnPreview, 1)
    End Sub

    <Fact>
    Public Sub CustomerBalanceTakesAReceiptAReminderAndWhatsApp()
        PostDay()
        F.frmHome.tsbalrep.PerformClick()
        Dim bal = F.FrmAccRepBal
        bal.btnShow.PerformClick()
        Dim g = bal.DataGridView1
        ' Debit 20 is the sale of 50 less the receipt of 30.
        Assert.Equal("ANU 20 9811111111", String.Join(" ", {"Acc_Name", "Debit", "Mobile"}.Select(Function(c) Col(g, c))))
        PreviewShows(bal.Button1, 1)
        ' The button columns are found by name. Their clicks go through the protected OnCellClick,
        ' as a user's click would.
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("btnRec").Index, 0))
        Assert.Equal("ANU", Application.OpenForms.OfType(Of frmReceipt).Last().cmbAccount.Text)
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("btnReminder").Index, 0))
        Assert.Equal("ANU 9811111111", F.frmToDos.partytxt.Text & " " & F.frmToDos.Phonetxt.Text)
        Dim log = Path.Combine(G_AppFolder, "opened.log")
        ' The opener logs what it is given to the path in XDG_OPEN_LOG, here inside this test's
        ' own application folder.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        ActiveCompany.UpiID = "anu@upi"
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(g.Columns("btnWA").Index, 0))
        ' The opener runs apart from the test, so the log is read only after a pause.
        Threading.Thread.Sleep(500)
        ' The customer's mobile is sent with 91 put in front.
        Assert.Contains("whatsapp://send?phone=919811111111&text=", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub SalesReport()
        PostDay()
        F.frmBillMDI.SalesReportToolStripMenuItem.PerformClick()
        F.frmRepSales.btnShow.PerformClick()
        Assert.Equal("S0001 ANU 50", String.Join(" ", {"Voucher_no", "Customer", "Total"}.Select(Function(c) Col(F.frmRepSales.DataGridView1, c))))
        PreviewShows(F.frmRepSales.btnPreview, 1)
    End Sub

    <Fact>
    Public Sub SalesItemReport()
        PostDay()
        ' one SOAP taken back for cash: the return's entry number is the sale's
        F.frmBillMDI.tssaleret.PerformClick()
        Dim r = F.frmSalesRet
        r.btnnew.PerformClick()
        r.codetxt.Text = "P1"
        Enter(r.codetxt)
        r.qtytxt.Text = "1"
        Enter(r.pricetxt)
        r.cmbPayMode.SelectedIndex = 1
        r.btnSave.PerformClick()
        F.frmBillMDI.SalesReportItemToolStripMenuItem.PerformClick()
        F.frmRepSaleItem.btnShow.PerformClick()
        ' The return's row follows the sale's: −1 at 25 gives −25 against 2 for 50.
        Assert.Equal("S0001|SR0001 SOAP|SOAP 2|-1 50|-25", String.Join(" ", {"Voucher_no", "Prod_Name", "Quantity", "Amount"}.Select(Function(c) Col(F.frmRepSaleItem.DataGridView1, c))))
        PreviewShows(F.frmRepSaleItem.btnPreview, 2)
    End Sub

    <Fact>
    Public Sub PurchaseReport()
        PostDay()
        F.frmBillMDI.PurchaseReportToolStripMenuItem.PerformClick()
        F.frmRepPurch.btnShow.PerformClick()
        ' 120 is 10 bought at 12.
        Assert.Equal("PU0001 ACME 120", String.Join(" ", {"Voucher_no", "Supplier", "Total"}.Select(Function(c) Col(F.frmRepPurch.DataGridView1, c))))
        PreviewShows(F.frmRepPurch.btnPreview, 1)
    End Sub

    <Fact>
    Public Sub StockReportValuesTheStock()
        PostDay()
        F.frmBillMDI.StockReportToolStripMenuItem.PerformClick()
        F.frmRepStock.btnShow.PerformClick()
        ' 28 is 20 opening + 10 bought − 2 sold; the value 280 is 28 at cost 10.
        Assert.Equal("SOAP 28 280", String.Join(" ", {"prod_name", "Stock", "Value"}.Select(Function(c) Col(F.frmRepStock.DataGridView1, c))))
        PreviewShows(F.frmRepStock.btnPreview, 1)
    End Sub

    <Fact>
    Public Sub StockLedgerRunsTheItemsBalance()
        PostDay()
        F.frmBillMDI.StockLedgerToolStripMenuItem.PerformClick()
        Dim sl = F.frmRepStockLedger
        ' With From set to today, the first row is the opening 20 with no voucher number. Then
        ' come +10 and −2, with the balance running 20, 30, 28.
        sl.DtpFrom.Value = Today
        sl.cmbItem.SelectedValue = "P1"
        sl.btnShow.PerformClick()
        Assert.Equal("20|10|-2", Col(sl.DataGridView1, "Quantity"))
        Assert.Equal("20|30|28", Col(sl.DataGridView1, "Balance"))
        Assert.Equal("|PU0001|S0001", Col(sl.DataGridView1, "Vchr_No"))
        PreviewShows(sl.btnPreview, 3)
    End Sub

    <Fact>
    Public Sub BusinessReportsWriteTheirSheets()
        PostDay()
        ' a cash service bill to a walk-in customer, on the billing screen
        RunSQLcmd("insert into items (item_name, charge, cost, Charge_AccNo, Cost_AccNo) values ('PAN CARD',50,200,12,31)")
        F.frmBillMDI.tsbilling.PerformClick()
        Dim b = F.frmBilling
        ' Loaditems is called after the SQL insert, so the new item is in cmbItem's list before it
        ' is selected.
        b.Loaditems()
        b.btnnew.PerformClick()
        b.Phonetxt.Text = "9800000001"
        b.partytxt.Text = "RAVI"
        ' Two Yes results are queued for the message boxes that the billing entry raises.
        MsgBoxes.Start(DialogResult.Yes, DialogResult.Yes)
        ' max(item_id) is the item just inserted.
        b.cmbItem.SelectedValue = CInt(Cell("select max(item_id) from items"))
        b.chargeCashtxt.Text = "50"
        b.costCashtxt.Text = "200"
        b.btnAdd.PerformClick()
        b.btnSave.PerformClick()
        F.frmBillMDI.BusinessReportToolStripMenuItem.PerformClick()
        Dim rb = F.frmrepbusiness
        rb.Button1.PerformClick()
        Dim sheet = LastSheet()
        Assert.StartsWith("Billing Report from ", sheet(0))
        ' The sheet row holds the bill number, the walk-in party and phone, the item with charge
        ' 50 and cost 200, the pay mode, and the signed-in user.
        Assert.Contains(",B0001,RAVI,9800000001,PAN CARD,50,200,,Cash,ADMIN", sheet(3))
        MsgBoxes.Start(DialogResult.Yes)
        ' Button4 asks a question, answered Yes, and then writes a sheet that holds the customer's
        ' name and phone.
        rb.Button4.PerformClick()
        Assert.Equal("Soruce of Customer ", MsgBoxes.LastSaid())
        Assert.Contains("ANU,9811111111", String.Join(vbLf, LastSheet()))
    End Sub
End Class
