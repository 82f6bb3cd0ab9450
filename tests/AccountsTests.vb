Imports System.IO

''' <summary>
''' The accounts module (frmHome and its screens), each job run through the program's own forms on
''' a fresh copy of the shipped data, behind the plan gate as btnAcc_Click opens it.
''' </summary>
Public Class AccountsTests
    ''' <summary>Runs a form's grid click handler for the row whose cell col holds value, as a click on column button does.</summary>
    Private Sub ClickGrid(form As Form, grid As DataGridView, col As String, value As Object, button As String)
        ' Both sides are compared as text, so an Integer such as 1002 finds the row whatever type
        ' the cell holds. First throws when no row matches, and a row whose cell in col is Nothing
        ' throws before the comparison.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(col).Value.ToString = value.ToString)
        ' The handler is looked up by name (the grid's name plus _CellClick) among non-public
        ' instance methods, so this works only for forms whose handler keeps that name. The event
        ' args carry the index of the button column and the found row's index, as a click on that
        ' cell would.
        form.GetType().GetMethod(grid.Name & "_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form, {grid, New DataGridViewCellEventArgs(grid.Columns(button).Index, row.Index)})
    End Sub

    ''' <summary>Once a form of type T shows (a dialog opened with ShowDialog), runs act on it from a timer that ticks in the dialog's loop.</summary>
    Private Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' A Windows Forms timer ticks through the UI thread's message loop, and ShowDialog runs
        ' its own loop. The tick therefore still fires while the test is blocked in the call that
        ' opened the dialog, so callers set this up before making that call.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' Polls every 50 ms until a visible form of type T exists; a
                                ' hidden instance left from earlier use is not taken.
                                Dim fm = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                If fm Is Nothing Then Exit Sub
                                ' Stopping before act makes act run once, even if act opens or
                                ' closes dialogs that pump messages and let further ticks arrive.
                                tm.Stop()
                                act(fm)
                            End Sub
        tm.Start()
    End Sub

    Private Function NewAccount(name As String, grp As Integer, Optional phone As String = "") As Integer
        ' The new number is the highest acc_no other than 1001 plus one. Name and phone go into
        ' the SQL text unchanged, so they must hold no single quote.
        RunSQLcmd("insert into accounts (Acc_no,Acc_name,grp_code,grp_name,op_balance,op_bal_type,isVisible,Phone) values ((select max(acc_no)+1 from accounts where acc_no<>1001),'" & name & "'," & grp & ",'',0,'Dr',1,'" & phone & "')")
        ' The number is read back by name and Rows(0) takes the first match, so each name a test
        ' creates must not already exist in that database.
        Return Q("select acc_no from accounts where acc_name='" & name & "'").Rows(0)(0)
    End Function

    <Fact>
    Public Sub LoginNeedsTheNewAdminPassword()
        ' A wrong password must leave no user signed in and end with Invalid Password. ADMIN1 then
        ' signs in as an admin, the login form is hidden, and the ADMIN row has is_updated set.
        AccountsWindow.SignIn("ADMIN", "WRONG")
        Assert.Equal("", ActiveUser.userID)
        Assert.Equal("Invalid Password", MsgBoxes.LastSaid())
        AccountsWindow.Login("ADMIN", "ADMIN1")
        Assert.Equal("ADMIN", ActiveUser.userID)
        Assert.True(ActiveUser.IsAdmin)
        Assert.False(F.FrmLoginCo.Visible)
        Assert.Equal(1L, GetRecordCount("select * from users where user_id='ADMIN' and is_updated<>0"))
    End Sub

    <Fact>
    Public Sub FirstLoginOpensTheCompanyEditorAndTheNextLoginLoadsItsSave()
        AccountsWindow.SignIn()
        Assert.Equal("Update finished", MsgBoxes.LastSaid())
        ' Clearing userID makes the next Login a fresh sign-in. Restarting MsgBoxes makes the
        ' Empty check cover only that second login, which must load the company saved by the first
        ' one without showing any message.
        ActiveUser.userID = ""
        MsgBoxes.Start()
        AccountsWindow.Login("ADMIN", "ADMIN1")
        Assert.Empty(MsgBoxes.Said)
        Assert.Equal(AccountsWindow.Company, ActiveCompany.Name)
    End Sub

    <Fact>
    Public Sub AccountHeadsAddEditGroupAndRefuseDelete()
        AccountsWindow.SignIn()
        F.frmAccGroups.Show()
        With F.frmAccGroups
            .btnnew.PerformClick()
            .ItemNametxt.Text = "RENT INCOME"
            .cmbSchedule.SelectedValue = "II"
            .cmbBalType.Text = "Cr"
            .btnSave.PerformClick()
        End With
        ' The new head must get grp_code 37 in the shipped data, with the schedule II and balance
        ' type Cr chosen on the form.
        Assert.Equal(1, Q("select * from acc_group where grp_code=37 and grp_name='RENT INCOME' and schedule='II' and bal_type='Cr'").Rows.Count)

        F.frmHome.tsAccounts.PerformClick()
        With F.frmAccounts
            ' Reloads the group list so the combo holds group 37, created above.
            .LoadGroups()
            .btnnew.PerformClick()
            ' The value is set as a Short because SelectedValue matches items with Equals, and a
            ' boxed Integer 37 is never equal to a boxed Short 37.
            .cmbacctype.SelectedValue = CShort(37)
            .nametxt.Text = "SHOP RENT"
            .opBaltxt.Text = "100"
            .btnSave.PerformClick()
        End With
        Dim acc = Q("select * from accounts where acc_name='SHOP RENT'")
        ' The failure text lists every message the form showed, so a refused save shows why it was
        ' refused.
        Assert.True(acc.Rows.Count = 1, String.Join("|", MsgBoxes.Said))
        ' The first account made through the form must be numbered 1002.
        Assert.Equal(1002L, CLng(acc.Rows(0)("acc_no")))
        Assert.Equal(37, CInt(acc.Rows(0)("grp_code")))

        ' Edit keeps the Inactive tick it found.
        RunSQLcmd("update accounts set Inactive=1 where acc_no=1002")
        With F.frmAccounts
            ' LoadRecords rebuilds the grid so it shows account 1002 with the Inactive flag just
            ' set in the table. The edit then changes only the opening balance from 100 to 250,
            ' and Inactive must still be true afterwards.
            .LoadRecords()
            ClickGrid(F.frmAccounts, .dgEntry, "Acc_no", 1002, "btnEdit")
            .opBaltxt.Text = "250"
            .btnSave.PerformClick()
        End With
        acc = Q("select * from accounts where acc_no=1002")
        Assert.Equal(250D, CDec(acc.Rows(0)("op_balance")))
        Assert.True(CBool(acc.Rows(0)("Inactive")))
        ' New after an Edit adds an account
        With F.frmAccounts
            ClickGrid(F.frmAccounts, .dgEntry, "Acc_no", 1002, "btnEdit")
            ' New, pressed while 1002 is loaded for edit, must start a fresh record. The save then
            ' leaves SHOP RENT as it is and adds WATER BILL after it in acc_no order.
            .btnnew.PerformClick()
            .cmbacctype.SelectedValue = CShort(37)
            .nametxt.Text = "WATER BILL"
            .btnSave.PerformClick()
        End With
        Assert.Equal("SHOP RENT|WATER BILL", Table("select acc_name from accounts where grp_code=37 order by acc_no"))

        ' A journal posting that credits 1002 puts the account in use, so the delete click must be
        ' refused with that message and the row must stay. The #...# literal is the Access date
        ' form, with the month first.
        RunSQLcmd("insert into acc_trans (trans_no,trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (1,#01/01/2027#,5,1001,1002,'JRN')")
        With F.frmAccounts
            .LoadRecords()
            ClickGrid(F.frmAccounts, .dgEntry, "Acc_no", 1002, "btnDelRec")
        End With
        Assert.Equal("Transaction exists, Request denied", MsgBoxes.LastSaid())
        Assert.Equal(1L, GetRecordCount("select * from accounts where acc_no=1002"))
    End Sub

    <Fact>
    Public Sub CustomerReceiptSettlesInvoiceNavigatesAndSendsWhatsApp()
        AccountsWindow.SignIn()
        Dim cust = NewAccount("RAVI", 15, "9876543210")
        ' Invoice 7 is a sale (SLS) for the new customer. The 520 expected below equals Amount 500
        ' plus Tax_Amt 25 and Additions 0, less Discount 5.
        RunSQLcmd("insert into inventory_master (Entry_no,Voucher_no,trans_type,Entry_Date,Acc_No,Pay_mode,Amount,Tax_Amt,Additions,Discount,Amt_Action) values (7,'S0007','SLS',#12/01/2026#," & cust & ",1,500,25,0,5,1)")
        F.frmHome.tsReceipts.PerformClick()
        ' The receipt screen is taken from frmHome's child windows, and the newest frmReceipt
        ' among them is used.
        Dim rec = F.frmHome.MdiChildren.OfType(Of frmReceipt).Last()
        rec.btnnew.PerformClick()
        rec.cmbpaytype.SelectedIndex = 1
        rec.cmbAccount.SelectedValue = cust
        ' Pay type index 1 with a customer chosen must show that customer's open invoices, and
        ' ticking the invoice row fills in the amount.
        Assert.True(rec.DGInv.Visible)
        rec.DGInv.Rows(0).Cells("Select").Value = True
        Assert.Equal(520.0, Val(rec.amounttxt.Text))
        rec.cmbPaymode.SelectedIndex = 0
        rec.btnSave.PerformClick()
        Assert.Equal("R0001", rec.vchrnotxt.Text)
        ' Postings reads each posting as debit>credit:amount. The receipt debits 1001 and credits
        ' the customer with the full 520, and Inv_Settle must record 520 paid against invoice 7.
        Assert.Equal("1001>" & cust & ":520", Postings("trans_type='REC'"))
        Assert.Equal(1, Q("select * from Inv_Settle where trans_type='REC' and doc_EntryNo=7 and Amtpaid=520").Rows.Count)


        ' Two more receipts; Prev from the third goes to the second, not the first.
        RunSQLcmd("insert into Receipts (Entry_no,Voucher_no,Entry_Date,Acc_no,Amount,pay_type,pay_mode) values (2,'R0002',#12/02/2026#,12,10,0,0)")
        RunSQLcmd("insert into Receipts (Entry_no,Voucher_no,Entry_Date,Acc_no,Amount,pay_type,pay_mode) values (3,'R0003',#12/03/2026#,12,20,0,0)")
        ' MoveLast lands on R0003, the latest date. Prev must then step to R0002, the receipt just
        ' before it, and not back to R0001.
        rec.btnmoveLast.PerformClick()
        rec.btnmovePrev.PerformClick()
        Assert.Equal("R0002", rec.vchrnotxt.Text)

        ' After an edit the next new receipt can choose its type again.
        rec.btnEdit.PerformClick()
        ' After Edit and Abort, a New receipt must have its pay type combo enabled again.
        rec.btnAbort.PerformClick()
        rec.btnnew.PerformClick()
        Assert.True(rec.cmbpaytype.Enabled)

        ' Loads entry 1, the receipt for RAVI, whose account holds the phone number the message
        ' goes to.
        rec.CheckNload(1, "")
        Dim log = Path.Combine(G_AppFolder, "xdg-open.log")
        ' The variable is set in the test process before the click, so any process the program
        ' starts afterwards inherits it.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Run(rec, "picWA_Click", rec, EventArgs.Empty)
        ' The link is opened outside the test's flow, so the log is polled up to 50 times at 100
        ' ms (five seconds in all), stopping as soon as it holds a message text.
        For i = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllText(log).Contains("&text=") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The 10-digit phone number 9876543210 must be sent with 91 put in front of it.
        Assert.Contains("whatsapp://send?phone=919876543210&text=", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub ChequePaymentClearsAndUnclearsThroughTheBank()
        AccountsWindow.SignIn()
        Dim sup = NewAccount("ACME", 16)
        Dim bank = NewAccount("SBI", 1)
        F.frmHome.tsPayments.PerformClick()
        With F.frmPayment
            .btnnew.PerformClick()
            .cmbpaytype.SelectedIndex = 1
            .cmbAccount.SelectedValue = sup
            .cmbPaymode.SelectedIndex = 1
            .cmbPayFrom.SelectedValue = bank
            .chequenotxt.Text = "445566"
            .amounttxt.Text = "1500.50"
            .btnSave.PerformClick()
        End With
        ' Before it clears, the cheque payment debits the supplier and credits account 15, and the
        ' bank is not posted.
        Assert.Equal(sup & ">15:1500.5", Postings("trans_type='PAY'"))

        ' A receipt cheque in the same dates comes first in the list, and the payment keeps its paise.
        RunSQLcmd("insert into Receipts (Entry_no,Voucher_no,Entry_Date,Acc_no,Acc_Name,Amount,pay_type,pay_mode,cheque_no,cheque_Date) values (1,'R0001',?,?,'ACME',1750.5,0,1,'112233',?)", Today, sup, Today)

        ' The receipt was inserted with ? parameters filled in order (entry date, account, cheque
        ' date), all set to today, so both cheques fall in the listed dates. Receipt cheques show
        ' under Debit and payment cheques under Credit.
        F.frmHome.tsChequeClear.PerformClick()
        With F.FrmChequeClear
            .btnList.PerformClick()
            Dim rows = .dgRep.Rows.Cast(Of DataGridViewRow)
            Assert.Equal(1750.5, CDbl(rows.First(Function(r) r.Cells("Cheque_No").Value.ToString = "112233").Cells("Debit").Value))
            Assert.Equal(1500.5, CDbl(rows.First(Function(r) r.Cells("Cheque_No").Value.ToString = "445566").Cells("Credit").Value))
            ' This is registered before the grid click because that click opens frmCheqStatus with
            ' ShowDialog and does not return until the dialog closes. Status index 1 with the bank
            ' chosen clears the cheque, and the Yes queued next answers the confirmation.
            WhenShown(Of frmCheqStatus)(Sub(d)
                                            d.cmbStatus.SelectedIndex = 1
                                            d.cmbAccount.SelectedValue = bank
                                            d.Button1.PerformClick()
                                        End Sub)
            MsgBoxes.Start(DialogResult.Yes)
            ClickGrid(F.FrmChequeClear, .dgRep, "Cheque_No", "445566", "btnEdit")
            ' Clearing adds a second posting that moves the 1500.5 from 15 to the bank, and it
            ' sets cheq_status to 1.
            Assert.Equal(sup & ">15:1500.5 15>" & bank & ":1500.5", Postings("trans_type='PAY'"))
            Assert.Equal(1, CInt(Q("select cheq_status from Payments").Rows(0)(0)))

            ' Another list option is chosen before the cheque is opened again, and status index 0
            ' then reverses the clearing.
            .cmbOption.SelectedIndex = 1
            WhenShown(Of frmCheqStatus)(Sub(d)
                                            d.cmbStatus.SelectedIndex = 0
                                            d.Button1.PerformClick()
                                            d.Close()
                                        End Sub)
            MsgBoxes.Start(DialogResult.Yes)
            ClickGrid(F.FrmChequeClear, .dgRep, "Cheque_No", "445566", "btnEdit")
        End With
        ' Unclearing removes the bank posting, keeps the first posting, sets cheq_status back to 0
        ' and empties Clear_date.
        Assert.Equal(sup & ">15:1500.5", Postings("trans_type='PAY'"))
        Assert.Equal(0, CInt(Q("select cheq_status from Payments").Rows(0)(0)))
        Assert.True(IsDBNull(Q("select Clear_date from Payments").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CashReceiptAndPaymentReopenFromTheirLists()
        AccountsWindow.SignIn()
        F.frmHome.tsReceipts.PerformClick()
        Dim rec = F.frmHome.MdiChildren.OfType(Of frmReceipt).Last()
        rec.btnnew.PerformClick()
        ' Pay type index 4 takes an account directly: account 50 for a receipt of 40. The payment
        ' that follows uses type 0 for account 31 and 15, and both use pay mode 0.
        rec.cmbpaytype.SelectedIndex = 4
        rec.cmbAccount.SelectedValue = 50
        rec.amounttxt.Text = "40"
        rec.cmbPaymode.SelectedIndex = 0
        rec.btnSave.PerformClick()
        F.frmHome.tsPayments.PerformClick()
        With F.frmPayment
            .btnnew.PerformClick()
            .cmbpaytype.SelectedIndex = 0
            .cmbAccount.SelectedValue = 31
            .amounttxt.Text = "15"
            .cmbPaymode.SelectedIndex = 0
            .btnSave.PerformClick()
        End With
        MsgBoxes.Start()
        ' A click on a row's Amount cell in each list must load that voucher into its form without
        ' showing any message.
        ClickGrid(rec, rec.dgList, "Voucher_No", "R0001", "Amount")
        ClickGrid(F.frmPayment, F.frmPayment.dgList, "Voucher_No", "P0001", "Amount")
        Assert.Empty(MsgBoxes.Said)
        Assert.Equal("R0001 40", rec.vchrnotxt.Text & " " & rec.amounttxt.Text)
        Assert.Equal("P0001 15", F.frmPayment.vchrnotxt.Text & " " & F.frmPayment.amounttxt.Text)
    End Sub

    <Fact>
    Public Sub JournalPostsEditsAndDeletes()
        AccountsWindow.SignIn()
        F.frmHome.tsJournal.PerformClick()
        With F.frmJournal
            .btnnew.PerformClick()
            ' The journal debits 10 and credits 1001. After Edit, the save must replace the
            ' posting with 80 rather than add a second one, and the confirmed delete must remove
            ' both the posting and the journal row.
            .cmbDrAcc.SelectedValue = 10
            .cmbCrAcc.SelectedValue = 1001
            .amounttxt.Text = "75"
            .Narrationtxt.Text = "Festival discount"
            .btnSave.PerformClick()
            Assert.Equal("J0001", .vchrnotxt.Text)
            Assert.Equal("10>1001:75", Postings("trans_type='JRN'"))
            .btnEdit.PerformClick()
            .amounttxt.Text = "80"
            .btnSave.PerformClick()
            Assert.Equal("10>1001:80", Postings("trans_type='JRN'"))
            MsgBoxes.Start(DialogResult.Yes)
            .btnDel.PerformClick()
        End With
        Assert.Equal("", Postings("trans_type='JRN'"))
        Assert.Equal(0L, GetRecordCount("select * from journal"))
    End Sub

    <Fact>
    Public Sub GraphNetsIncomeAndExpenseOfTheMonth()
        AccountsWindow.SignIn()
        ' Today's date in the Access #MM/dd/yyyy# form, so all four postings fall in the current
        ' month.
        Dim d = "#" & Format(Now, "MM/dd/yyyy") & "#"
        ' Account 12 is credited 100 and debited 30, a net income of 70. Account 31 is debited 50
        ' and credited 20, a net expense of 30.
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (" & d & ",100,1001,12,'JRN')")
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (" & d & ",30,12,1001,'JRN')")
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (" & d & ",50,31,1001,'JRN')")
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (" & d & ",20,1001,31,'JRN')")
        F.frmHome.tsgraph.PerformClick()
        ' Pumps messages until the dashboard's background load has finished and its button reads
        ' Refresh again.
        Do
            Application.DoEvents()
        Loop Until F.frmDashBoard.btnRefIE.Text = "Refresh" AndAlso Not F.frmDashBoard.BackgroundWorker1.IsBusy
        ' The chart is found by name and used late-bound. Point Now.Month - 1 is the current
        ' month, with January as point 0.
        Dim chart As Object = F.frmDashBoard.Controls.Find("chartyear", True)(0)
        Assert.Equal(70.0, chart.Series("INCOME").Points(Now.Month - 1).YValues(0))
        Assert.Equal(30.0, chart.Series("EXPENSE").Points(Now.Month - 1).YValues(0))
    End Sub

    <Fact>
    Public Sub ClosingAccountsBacksUpToTheSettingsFolder()
        AccountsWindow.SignIn()
        Dim folder = Path.Combine(G_AppFolder, "bkp")
        ' Sets the first backup folder to bkp under the app folder. The Yes queued next answers
        ' the prompts shown on closing.
        GetMySetting("BACKUP", "Folder1", folder, "", True, "S", "Backup folder 1")
        MsgBoxes.Start(DialogResult.Yes)
        F.frmHome.Close()
        Assert.True(Directory.Exists(folder), String.Join("|", MsgBoxes.Said))
        ' Exactly one backup of the current period's database must appear, named with the database
        ' file name, a suffix and .bkpmdb.
        Assert.Single(Directory.GetFiles(folder, "P01Accounts.mdb-*.bkpmdb"))
        ' The prompt before exiting is expected only up to hour 17, so its text is checked only
        ' then.
        If Now.Hour <= 17 Then Assert.Contains("Backup Data  before Exiting", MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub NonAdminUserIsRefusedScreensWithoutPermission()
        AccountsWindow.SignIn()
        F.frmHome.tsReceipts.PerformClick()
        CheckUserAccess("ADMIN", TodaysDt, "Payments", "View", True)
        F.frmHome.tsUsers.PerformClick()
        With F.FrmUsersAcc
            .btnnew.PerformClick()
            ' User type index 2 must create a non-admin user, with isadmin 0.
            .cmbUserType.SelectedIndex = 2
            .codetxt.Text = "CLERK"
            .nametxt.Text = "COUNTER CLERK"
            .txtPW1.Text = "PASS"
            .txtPW2.Text = "PASS"
            .btnSave.PerformClick()
        End With
        Assert.Equal(1L, GetRecordCount("select * from users where user_id='CLERK' and isadmin=0"))
        F.frmUserPermission.Show()
        With F.frmUserPermission
            .codetxt.Text = "CLERK"
            .LoadPermissions()
            Dim row = .DGEntry.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ScreenName").Value.ToString = "Payments")
            ' The grid is bound, so the flag is set on the row's DataRowView, and EndEdit commits
            ' it to the row before the save reads the table.
            Dim view = CType(row.DataBoundItem, DataRowView)
            view("IsView") = True
            view.EndEdit()
            .btnSaveSerial.PerformClick()
        End With
        ActiveUser.userID = ""
        AccountsWindow.Login("CLERK", "PASS")
        Assert.Equal("CLERK", ActiveUser.userID)
        ' CLERK may only view Payments. Counting the receipt windows first shows that the refused
        ' Receipts click opened no new one; Payments then opens, but New on it is refused.
        Dim receipts = F.frmHome.MdiChildren.OfType(Of frmReceipt).Count
        MsgBoxes.Start()
        F.frmHome.tsReceipts.PerformClick()
        Assert.Equal("Access Denied", MsgBoxes.LastSaid())
        Assert.Equal(receipts, F.frmHome.MdiChildren.OfType(Of frmReceipt).Count)
        F.frmHome.tsPayments.PerformClick()
        Assert.True(F.frmPayment.Visible)
        F.frmPayment.btnnew.PerformClick()
        Assert.Equal("Access Denied", MsgBoxes.LastSaid())
    End Sub

    <Fact>
    Public Sub YearEndOpensANewPeriodWithEachBalanceToThePaisaAndChangePeriodGoesBack()
        AccountsWindow.SignIn()
        Dim anu = NewAccount("ANU", 15)
        Dim ravi = NewAccount("RAVI", 15)
        F.frmHome.tsReceipts.PerformClick()
        Dim rec = F.frmHome.MdiChildren.OfType(Of frmReceipt).Last()
        ' Two receipts, 100 and 59.65, each written as account=amount; the odd paisa checks that
        ' year end carries balances over exactly.
        For Each r In {anu & "=100", ravi & "=59.65"}
            rec.btnnew.PerformClick()
            rec.cmbpaytype.SelectedIndex = 4
            rec.cmbAccount.SelectedValue = CInt(r.Split("="c)(0))
            rec.amounttxt.Text = r.Split("="c)(1)
            rec.cmbPaymode.SelectedIndex = 0
            rec.btnSave.PerformClick()
        Next
        ' Debit counts as positive and credit as negative. 1001 holds the 159.65 received, and
        ' each customer is in credit by what it paid.
        Dim expected = "1001:159.65;" & anu & ":-100;" & ravi & ":-59.65"
        F.frmHome.tsTB.PerformClick()
        F.FrmAccRepTB.btnShow.PerformClick()
        ' Rows that net to zero are dropped and the rest are sorted as text, so the order matches
        ' expected.
        Assert.Equal(expected, String.Join(";", F.FrmAccRepTB.DataGridView1.Rows.Cast(Of DataGridViewRow).
            Select(Function(r) r.Cells("Acc_No").Value & ":" & (Val(Convert.ToString(r.Cells("Debit").Value)) - Val(Convert.ToString(r.Cells("Credit").Value)))).
            Where(Function(x) Not x.EndsWith(":0")).OrderBy(Function(x) x)))

        F.frmHome.tsSettings.PerformClick()
        F.frmSettings.Button1.PerformClick()
        With F.frmYearEnd
            ' Year end with a temporary folder: Prepare and then Execute must create
            ' P02Accounts.mdb for the new period.
            .txttemp.Text = Path.Combine(G_AppFolder, "temp")
            .btnPrepare.PerformClick()
            .btnExecute.PerformClick()
        End With
        ' A new connection of the same type as cnnAcc opens the new period's file, leaving the
        ' program's own connection untouched.
        Dim cnn = Activator.CreateInstance(cnnAcc.GetType())
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(G_AppFolder, "Data", "P02Accounts.mdb")
        cnn.Open()
        Dim opening = GetDatatableByConn("select acc_no,op_balance,op_bal_type from accounts where op_balance<>0", cnn)
        cnn.Close()
        ' Opening balances in the new file, with Dr positive and Cr negative, must equal the trial
        ' balance above row for row.
        Assert.Equal(expected, String.Join(";", opening.Rows.Cast(Of DataRow).
            Select(Function(r) r(0) & ":" & CDbl(r(1)) * If(r(2) = "Dr", 1, -1)).OrderBy(Function(x) x)))
        Assert.True(File.Exists(Path.Combine(G_AppFolder, "Data", "P02Accounts.mdb")))
        ' OpenConfigDB reuses the same connection to read the periods table; period 01 must be
        ' inactive and period 02 active.
        Assert.True(OpenConfigDB(cnn))
        Dim periods = GetDatatableByConn("select YearCode,Active,BeginDate from Financial_Periods order by YearCode", cnn)
        cnn.Close()
        Assert.Equal("01:False;02:True", String.Join(";", periods.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & CBool(r(1)))))
        ' the new period begins at the start of the day after the date the form opens on
        Assert.Equal(Today.AddDays(1), CDate(periods.Rows(1)(2)))

        ' Change period shows FrmSelectYear as a dialog, and picking its last entry must switch
        ' back to P01Accounts.mdb.
        WhenShown(Of FrmSelectYear)(Sub(d)
                                        d.LVYear.Items.Cast(Of ListViewItem).Last().Selected = True
                                        d.OK.PerformClick()
                                    End Sub)
        F.frmSettings.Button2.PerformClick()
        Assert.Equal("P01Accounts.mdb", G_DbName)
    End Sub

    <Fact>
    Public Sub SerialSettingsNumberTheNextReceipt()
        AccountsWindow.SignIn()
        F.frmHome.tsSettings.PerformClick()
        F.frmSettings.Button3.PerformClick()
        With F.frmSerials
            Dim row = .DGEntry.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Description").Value.ToString = "Receipt")
            row.Cells("Prefix").Value = "RC"
            ' With prefix RC and serial 41, the next receipt number is RC0041, padded to four
            ' digits. The call with True lets the following call give RC0042, and n reads 1 and
            ' then 2 after those two calls. A call with False after them gives RC0043.
            row.Cells("SL_No").Value = 41
            .btnSaveSerial.PerformClick()
        End With
        Dim n As Long
        Assert.Equal("RC0041", SerialGetUpd("SERIAL", "REC_NO", True, 1, n, True))
        Assert.Equal(1L, n)
        Assert.Equal("RC0042", SerialGetUpd("SERIAL", "REC_NO", True, 1, n, True))
        Assert.Equal(2L, n)
        Assert.Equal("RC0043", SerialGetUpd("SERIAL", "REC_NO", False))
    End Sub

    <Fact>
    Public Sub AccountBalanceAddsDebitsAndTakesCreditsUpToTheDate()
        AccountsWindow.SignIn()
        RunSQLcmd("update accounts set op_balance=100, op_bal_type='Cr' where acc_no=12")
        ' Account 12 opens at 100 Cr, counted as -100. The posting on 3/10 debits it 40 and the
        ' one on 3/12 credits it 15.
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (#03/10/2027#,40,12,1001,'JRN')")
        RunSQLcmd("insert into acc_trans (trans_date,amount,DrAcc_No,CrAcc_No,trans_type) values (#03/12/2027#,15,1001,12,'JRN')")
        ' Each balance includes postings dated on the given day: 3/9 gives -100, 3/10 gives -100 +
        ' 40 = -60 and 3/12 gives -60 - 15 = -75. Account 1001, credited 40 and debited 15, gives
        ' -25.
        Assert.Equal(-100.0, GetAccBalance(12, #3/9/2027#))
        Assert.Equal(-60.0, GetAccBalance(12, #3/10/2027#))
        Assert.Equal(-75.0, GetAccBalance(12, #3/12/2027#))
        Assert.Equal(-25.0, GetAccBalance(1001, #3/12/2027#))
    End Sub

    <Fact>
    Public Sub UserAccessHoldsToTheAllowedDays()
        AccountsWindow.SignIn()
        RunSQLcmd("insert into UserPermissions (ScreenName,User_Id,IsView,IsNew,IsEdit,IsDelete) values ('Receipts','CLERK',1,1,0,0)")
        ' CLERK may date Receipts two days back and none forward; New is allowed and Edit is not.
        ActiveUser = New Module1.UserData With {.userID = "CLERK", .DaysBackward = 2, .DaysForward = 0}
        MsgBoxes.Start()
        ' Two days back is allowed. Three days back and one day ahead are each refused with a
        ' message. Edit is refused with no message, since Said holds exactly the two date
        ' messages.
        Assert.True(CheckUserAccess("CLERK", TodaysDt.AddDays(-2), "Receipts", "New", True))
        Assert.False(CheckUserAccess("CLERK", TodaysDt.AddDays(-3), "Receipts", "New", True))
        Assert.False(CheckUserAccess("CLERK", TodaysDt.AddDays(1), "Receipts", "New", True))
        Assert.False(CheckUserAccess("CLERK", TodaysDt, "Receipts", "Edit", True))
        Assert.Equal({"You are Not Authorized to update pre-dated vouchers ", "You are Not Authorized to update future-dated vouchers "}, MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub SetStockValueSavesAndHandsBackToTheBalanceSheet()
        AccountsWindow.SignIn()
        F.frmHome.tsBS.PerformClick()
        ' with no opening-stock account yet the dialog says so and closes
        F.FrmAccRepBS.btnSetStock.PerformClick()
        Assert.StartsWith("Please Create an account 'OPENING STOCK'", MsgBoxes.LastSaid())
        Dim stock = NewAccount("OPENING STOCK", 17)
        ' The stock dialog sets 1500 as the opening balance of the OPENING STOCK account and 2500
        ' as the closing stock setting, which reading the setting back returns.
        WhenShown(Of frmStockSet)(Sub(d)
                                      d.optxt.Text = "1500"
                                      d.cltxt.Text = "2500"
                                      d.OK.PerformClick()
                                  End Sub)
        F.FrmAccRepBS.btnSetStock.PerformClick()
        Assert.Equal(1500D, CDec(Cell("select op_balance from accounts where acc_no=" & stock)))
        Assert.Equal("2500", GetMySetting("REPORT", "CL_STOCK", "0", "", 1, "S", "Closing stock"))
    End Sub

    <Fact>
    Public Sub CustomerAccountFromTheCreditBillSavesEditsDeletesAndIsSelected()
        OpenBilling()
        F.frmBillMDI.tsbilling.PerformClick()
        Dim b = F.frmBilling
        b.btnnew.PerformClick()
        ' A credit bill for LATHA with a phone number. In the account dialog opened by Button1,
        ' New and Save with nothing typed must create an account named LATHA, and an Edit then
        ' adds its address.
        b.Phonetxt.Text = "9811122222"
        b.partytxt.Text = "LATHA"
        b.chkcredit.Checked = True
        Dim acc As Integer
        WhenShown(Of frmBillAccs)(Sub(d)
                                      d.btnnew.PerformClick()
                                      d.btnSave.PerformClick()
                                      acc = Cell("select acc_no from accounts where acc_name='LATHA'")
                                      ClickGrid(d, d.dgEntry, "Acc_no", acc, "btnEdit")
                                      d.addresstxt.Text = "MG ROAD"
                                      d.btnSave.PerformClick()
                                      d.Close()
                                  End Sub)
        b.Button1.PerformClick()
        Assert.Empty(MsgBoxes.Said)
        Assert.Equal("MG ROAD", Cell("select address from accounts where acc_no=" & acc))
        ' Once the dialog closes, the bill's customer combo must have the new account selected.
        Assert.Equal(acc, CInt(b.cmbCustomer.SelectedValue))

        F.frmBillAccs.Show()
        MsgBoxes.Start(DialogResult.Yes)
        ' Deleting asks for confirmation naming the account, and the Yes queued before the click
        ' removes it.
        ClickGrid(F.frmBillAccs, F.frmBillAccs.dgEntry, "Acc_no", acc, "btnDelRec")
        Assert.Equal("Are you sure to Remove : LATHA", MsgBoxes.LastSaid())
        Assert.Equal(0L, GetRecordCount("select * from accounts where acc_no=" & acc))
    End Sub
End Class
