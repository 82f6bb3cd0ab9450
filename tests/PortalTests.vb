Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' The portal's jobs: Frmmain, the login and the admin screens, on a fresh copy of the shipped data,
''' against the stand-in web service where they call it.
''' </summary>
Public Class PortalTests
    ''' <summary>Runs the stand-in web service on a free port with a data folder of its own, and points webUrl at it.</summary>
    Private Class Service
        Implements IDisposable
        ''' <summary>
        ''' Each Service gets its own new folder under the system temp path, named by a GUID in "N"
        ''' form, so no two services, runs or tests share files. The server receives it as its last
        ''' argument, Table reads from it, and tests drop files such as functions.dll or notices.xml
        ''' into it.
        ''' </summary>
        Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "britevo-web-" & Guid.NewGuid().ToString("N"))
        ''' <summary>
        ''' Kept so Dispose can end the process this Service started.
        ''' </summary>
        Private ReadOnly server As Diagnostics.Process

        Public Sub New()
            Directory.CreateDirectory(DataFolder)
            ' Binding a listener to port 0 makes the system pick a free loopback port. The
            ' listener is stopped at once so the server process can bind the same number.
            Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            free.Start()
            Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
            free.Stop()
            ' Resolved from the test assembly's folder, three folders up, then into the server
            ' project's Release output.
            Dim exe = Path.Combine(Path.GetDirectoryName(GetType(PortalTests).Assembly.Location), "..", "..", "..", "stubs", "PortalServer", "bin", "Release", "PortalServer.exe")
            ' The command line is the quoted server path, the port, the quoted path of
            ' functions.dll in the app folder and the quoted data folder. For example, port 40123
            ' gives "...PortalServer.exe" 40123 "<app>/functions.dll" "<data>". UseShellExecute
            ' False starts mono directly with these arguments.
            server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}/functions.dll"" ""{3}""", exe, port, G_AppFolder, DataFolder)) With {.UseShellExecute = False})
            ' Points the program's webUrl at the chosen port with the /connect path, so its
            ' service calls during the test go to this process.
            webUrl = "http://127.0.0.1:" & port & "/connect"
            ' Waits until the server accepts connections: up to 100 tries 100 ms apart, about ten
            ' seconds. A refused connect throws SocketException and sleeps; the first success
            ' leaves the loop. If none succeeds, the constructor still returns and the test goes
            ' on without a listening server.
            For i = 1 To 100
                Try
                    ' The probe is opened and closed at once; only whether the connect succeeded
                    ' matters.
                    Using probe As New Net.Sockets.TcpClient("127.0.0.1", port)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
        End Sub

        ''' <summary>The rows the service keeps under that name, read as the program reads its replies.</summary>
        Public Function Table(name As String) As DataTable
            Dim ds As New DataSet
            ' A name with no file yet gives an empty DataTable instead of an error.
            If File.Exists(Path.Combine(DataFolder, name & ".xml")) Then ds.ReadXml(Path.Combine(DataFolder, name & ".xml"))
            ' ReadXml without a schema infers one, so every column comes back as text. That is why
            ' the tests compare dates such as "2027-07-31" as strings. Only the first table is
            ' returned.
            Return If(ds.Tables.Count = 0, New DataTable, ds.Tables(0))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Kill, then WaitForExit, so the process has ended and its port is free before the
            ' next test starts another.
            server.Kill()
            server.WaitForExit()
        End Sub
    End Class

    ''' <summary>
    ''' The main window as the login shows it. Its own start-up (update dialog, login) runs before in
    ''' the program, so it is taken off here.
    ''' </summary>
    Private Shared Function MainWindow() As Frmmain
        ' The My.Forms default instance, so it is the same Frmmain whose lblUser the login updates
        ' in LoginByEnterRemembersTheUser. Reading it makes a new one if none is live.
        Dim main = Global.BriteVo.My.MyProject.Forms.Frmmain
        ' RemoveHandler matches by target and method, so a delegate built by reflection for the
        ' private Form1_Load on this instance takes off the handler the form attached. Later Show
        ' calls then skip that start-up, and removing it again when already gone does nothing.
        RemoveHandler main.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), main, GetType(Frmmain).GetMethod("Form1_Load", BindingFlags.NonPublic Or BindingFlags.Instance)), EventHandler)
        Return main
    End Function

    ''' <summary>Logs the shipped admin in, as the login leaves it.</summary>
    Private Shared Sub AsAdmin()
        ' Order matters: the fresh app folder must exist before OpenConnectDb opens its connect
        ' data, and the user lookup needs that connection.
        TestData.NewAppFolder()
        TestData.OpenConnectDb()
        ' Cleared so a demo flag left by an earlier test does not carry over.
        isDemoMode = False
        ' UserCheckOL fills UserDetails for the user it finds, as UserIsAddedEditedAndDeleted
        ' checks; that record is then made the active user.
        UserCheckOL("admin", "E", True)
        ActiveUserOL = UserDetails
    End Sub

    ''' <summary>Two categories with a website each in group 1, as the admin screens add them.</summary>
    Private Shared Sub AddSites()
        ' On the fresh data the tests rely on these rows getting ids in insert order. Cat_id 1 is
        ' GOVT and web_id 1 is INCOME TAX, so clicking the first category leaves the tile tagged
        ' 1.
        RunSQLcmdOL(cnnConnect, "insert into Category (Description,sortorder) values ('GOVT',1)")
        RunSQLcmdOL(cnnConnect, "insert into Category (Description,sortorder) values ('TRAVEL',2)")
        ' The query string with ? and & lets the tile test check that the opened address arrives
        ' unchanged.
        RunSQLcmdOL(cnnConnect, "insert into Websites (Description,Cat_id,siteurl,sortorder) values ('INCOME TAX',1,'https://tax.example/file?a=1&b=2',1)")
        RunSQLcmdOL(cnnConnect, "insert into Websites (Description,Cat_id,siteurl,sortorder) values ('PASSPORT',2,'https://passport.example/',2)")
        ' Group 1 already exists in the shipped data, which is why a group added in
        ' GroupsScreenTicksASiteIntoANewGroup is expected as group 2.
        RunSQLcmdOL(cnnConnect, "insert into group_items (group_id,web_id) values (1,1)")
        RunSQLcmdOL(cnnConnect, "insert into group_items (group_id,web_id) values (1,2)")
    End Sub

    <Fact>
    Public Sub UpdateReplacesFunctionsDllWithTheServiceCopy()
        TestData.NewAppFolder()
        Using web As New Service()
            ' Moving the program's copy into the service folder leaves the app folder without it.
            ' The byte comparison after the update can then only pass if the dialog fetched the
            ' file from the service.
            File.Move(G_AppFolder & "/functions.dll", web.DataFolder & "/functions.dll")
            ' With no answers queued, any message box is closed on its first button and recorded,
            ' so Assert.Empty below catches error boxes from the update.
            MsgBoxes.Start()
            GetRegistryKeyOL("lastupddate", "") ' Frmmain.Load reads it before it opens the dialog
            Dim upd As New frmupdData
            ' ShowDialog blocks this thread, so a timer on the same thread clicks the update
            ' button from inside the modal loop.
            Dim clicker As New Timer With {.Interval = 50}
            AddHandler clicker.Tick, Sub()
                                         If Not upd.Visible Then Exit Sub
                                         ' Stopped before the click so later ticks cannot click
                                         ' again while the update runs; it acts once.
                                         clicker.Stop()
                                         upd.Button1.PerformClick()
                                         If upd.Visible Then upd.Close() ' a failed update leaves the dialog open
                                     End Sub
            clicker.Start()
            Assert.Equal(DialogResult.OK, upd.ShowDialog()) ' as Frmmain.Load opens it
            Assert.Empty(MsgBoxes.Said)
            Assert.Equal(File.ReadAllBytes(web.DataFolder & "/functions.dll"), File.ReadAllBytes(G_AppFolder & "/functions.dll"))
            ' The update is expected to write today's date, as yyyyMMdd, into lastupddate.
            Assert.Equal(Format(Now, "yyyyMMdd"), GetRegistryKeyOL("lastupddate", ""))
        End Using
    End Sub

    <Fact>
    Public Sub LoginByEnterRemembersTheUser()
        TestData.NewAppFolder()
        TestData.OpenConnectDb()
        ' False keeps the delete quiet when the key is absent. Clearing it means the second
        ' login's filled fields can only come from this login's save.
        Registry.CurrentUser.DeleteSubKeyTree("Econnect", False)
        ' Taken first so the login updates this instance's lblUser and the start-up handler is
        ' already off.
        Dim main = MainWindow()
        MsgBoxes.Start()
        Dim login As New FrmLoginCoOL
        login.Show()
        login.UsernameTextBox.Text = "admin"
        login.PasswordTextBox.Text = "admin"
        login.chksaveuser.Checked = True
        ' Char 13 is Enter. Raising OnKeyPress runs the text box's KeyPress handlers as a real key
        ' press would, and here that completes the login.
        Raise(login.PasswordTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(DialogResult.OK, login.DialogResult)
        Assert.Empty(MsgBoxes.Said)
        Assert.Equal("ADMIN - BASIC", main.lblUser.Text)
        Assert.True(ActiveUserOL.IsAdmin)
        ' A new login form is expected to read back the saved name and password with the tick set.
        Dim again As New FrmLoginCoOL
        again.Show()
        Assert.Equal("admin", again.UsernameTextBox.Text)
        Assert.Equal("admin", again.PasswordTextBox.Text)
        Assert.True(again.chksaveuser.Checked)
        again.DialogResult = DialogResult.OK
        again.Close()
        login.Close()
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndTheServiceRefusesTheDemo()
        TestData.NewAppFolder()
        TestData.OpenConnectDb()
        ' Set so the later assertion shows that the refused demo leaves it off.
        isDemoMode = False
        Using web As New Service()
            MsgBoxes.Start()
            Dim login As New FrmLoginCoOL
            login.Show()
            login.UsernameTextBox.Text = "admin"
            login.PasswordTextBox.Text = "secret"
            ' A click on loginLbl with the wrong password must show the refusal box and leave
            ' DialogResult not OK.
            Raise(login.loginLbl, "OnClick", EventArgs.Empty)
            Assert.StartsWith("Incorrect User ID Or password", MsgBoxes.LastSaid())
            ' The demo request goes to the service, and its refusal is expected in a box.
            Raise(login.Demolbl, "OnClick", EventArgs.Empty)
            Assert.StartsWith("Error: Login failed , Expired", MsgBoxes.LastSaid())
            Assert.False(isDemoMode)
            Assert.NotEqual(DialogResult.OK, login.DialogResult)
            ' Stores yesterday's date, as yyyy-MM-dd encrypted by Crypt_passOL, under ExpDate.
            ' Single quotes in the cipher text are doubled so the SQL literal stays whole.
            RunSQLcmdOL(cnnConnect, "insert into serial (key_code,key_value) values('ExpDate','" & Replace(Crypt_passOL(Format(Today.AddDays(-1), "yyyy-MM-dd")), "'", "''") & "')")
            ' The private getLocalExpiryDays, called by reflection, must then report zero or fewer
            ' days. The <= 0 test accepts yesterday counting as either -1 or 0.
            Assert.True(CInt(GetType(FrmLoginCoOL).GetMethod("getLocalExpiryDays", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(login, Nothing)) <= 0)
            login.DialogResult = DialogResult.OK
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub StatusReportIsRecordedAndRefusedByTheService()
        AsAdmin()
        Using web As New Service()
            MsgBoxes.Start()
            Dim main = MainWindow()
            ' Runs the status report against the fresh service, which records it in its subs file
            ' and answers that the licence has expired.
            main.updstatWeb()
            Assert.Equal("Your Licence expired", MsgBoxes.LastSaid())
            Assert.Equal("Expired", main.lblexp.Text)
            Dim subs = web.Table("subs")
            Assert.Equal("ADMIN", subs.Rows(0)("app_name"))
            Assert.Equal(GetProdKey(), subs.Rows(0)("app_id"))
            ' GetRecordCountOL counts the query's rows; zero means no local ExpDate is kept after
            ' the refusal.
            Assert.Equal(0L, GetRecordCountOL("select * from serial where key_code like 'ExpDate'"))
        End Using
    End Sub

    <Fact>
    Public Sub BasicPlanRefusesBillingAndAccounts()
        AsAdmin()
        MsgBoxes.Start()
        Dim main = MainWindow()
        ' The clicks are raised on a form never shown. The admin's basic plan turns both away with
        ' a box each, recorded in click order.
        Raise(main.btnBill, "OnClick", EventArgs.Empty)
        Raise(main.btnAcc, "OnClick", EventArgs.Empty)
        Assert.Equal({"Not Available in Basic Plan", "Not Available in Basic Plan"}, MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub AdminShortcutOpensUsersAndClosingAsksToLogout()
        AsAdmin()
        ' Answers go to boxes in the order they appear: No to the first logout question, Yes to
        ' the second. Opening and closing the users screen must show no box, or that box would
        ' take the No.
        MsgBoxes.Start(DialogResult.No, DialogResult.Yes)
        Dim main = MainWindow()
        main.Show()
        ' Ctrl+Shift+U on key up opens the users screen as the default FrmUsersOL instance.
        Raise(main, "OnKeyUp", New KeyEventArgs(Keys.U Or Keys.Control Or Keys.Shift))
        Assert.True(Global.BriteVo.My.MyProject.Forms.FrmUsersOL.Visible)
        Global.BriteVo.My.MyProject.Forms.FrmUsersOL.Close()
        ' The No answer cancels the close, so the window stays visible. The second Close gets Yes,
        ' which disposes the form and closes the connect connection.
        main.Close()
        Assert.True(main.Visible)
        main.Close()
        Assert.True(main.IsDisposed)
        Assert.Equal({"Are you sure to Logout ?", "Are you sure to Logout ?"}, MsgBoxes.Said)
        Assert.Equal(ConnectionState.Closed, cnnConnect.State)
    End Sub

    <Fact>
    Public Sub TilesListFilterOpenTheSiteAndCountFavourites()
        AsAdmin()
        AddSites()
        ' Kept in the app folder, so each test's fresh folder starts without it.
        Dim log = Path.Combine(G_AppFolder, "opened.log")
        ' Once the tile click has opened the site, the opened address is read back from the file
        ' this variable names.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        ' The favourites file lives beside the entry assembly, outside the fresh app folder. It is
        ' deleted before the test and again in Finally, so favourites from other runs don't change
        ' the counts.
        Dim favourites = Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "favourites.xml")
        File.Delete(favourites)
        Try
            MsgBoxes.Start()
            Dim main = MainWindow()
            ' Order matters: picture addresses and the category list are loaded before the
            ' list-all handler fills the panels, giving two site tiles and two category pictures.
            Run(main, "LoadPicUrls")
            Run(main, "LoadCatList")
            Run(main, "btnListAll_Click", main.btnListAll, EventArgs.Empty)
            Assert.Equal(2, main.FlowLayoutPanel1.Controls.Count)
            Assert.Equal(2, main.FLPCAT.Controls.Count)
            ' Only PASSPORT contains "pa", yet both tiles stay, so the test expects two letters
            ' not to filter. "pas" then leaves one tile, tagged 2.
            main.searchtxt.Text = "pa"
            Run(main, "txtsearch_TextChanged", main.searchtxt, EventArgs.Empty)
            Assert.Equal(2, main.FlowLayoutPanel1.Controls.Count)
            main.searchtxt.Text = "pas"
            Run(main, "txtsearch_TextChanged", main.searchtxt, EventArgs.Empty)
            Assert.Equal(2L, CLng(main.FlowLayoutPanel1.Controls.Cast(Of Control).Single().Tag))
            ' The first category picture is GOVT, sortorder 1, which leaves only the INCOME TAX
            ' tile, tagged 1.
            Run(main, "pictc_Click", main.FLPCAT.Controls(0), EventArgs.Empty)
            Dim tile = main.FlowLayoutPanel1.Controls.Cast(Of Control).Single()
            Assert.Equal(1L, CLng(tile.Tag))
            ' Sets the private isRestartpending field to False, so the tile click runs with no
            ' restart pending whatever earlier steps set.
            GetType(Frmmain).GetField("isRestartpending", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(main, False)
            Run(main, "pict_Click", tile, EventArgs.Empty)
            ' The address may be written after pict_Click returns, so the file is polled up to 50
            ' times at 100 ms, about five seconds.
            For i = 1 To 50
                If File.Exists(log) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("https://tax.example/file?a=1&b=2", File.ReadAllText(log).Trim())
            ' The favourites view then shows only the site just opened, tagged 1.
            Run(main, "btnFav_Click", main.btnFav, EventArgs.Empty)
            Assert.Equal(1L, CLng(main.FlowLayoutPanel1.Controls.Cast(Of Control).Single().Tag))
            Assert.Empty(MsgBoxes.Said)
        Finally
            File.Delete(favourites)
        End Try
    End Sub

    <Fact>
    Public Sub MoreInfoIsSavedByTheAdminAndShownAgain()
        AsAdmin()
        AddSites()
        MsgBoxes.Start()
        ' webID is set before Show, so the form loads and saves the details of site 1.
        Dim info As New frmpopDet With {.webID = 1}
        info.Show()
        info.chargestxt.Text = "Rs 100"
        info.desctxt.Text = "File the return online"
        Raise(info.lblSave, "OnClick", EventArgs.Empty)
        Assert.Equal({"Save Completed"}, MsgBoxes.Said)
        info.Close()
        Dim again As New frmpopDet With {.webID = 1}
        again.Show()
        Assert.Equal("Rs 100", again.chargestxt.Text)
        ' Compared trimmed, so spaces around the stored description don't fail the check.
        Assert.Equal("File the return online", again.desctxt.Text.Trim())
        again.Close()
    End Sub

    <Fact>
    Public Sub NoticesFromTheServiceRunInTheMarquee()
        AsAdmin()
        Using web As New Service()
            ' The service reads notices from this file. The first row has no user_id and the
            ' second is for OTHER, so only the first should reach the admin.
            File.WriteAllText(web.DataFolder & "/notices.xml", "<notices><row><id>1</id><message>GST returns due on the 20th</message><show_upto></show_upto><user_id></user_id></row>" &
                              "<row><id>2</id><message>For someone else</message><show_upto></show_upto><user_id>OTHER</user_id></row></notices>")
            MsgBoxes.Start()
            Dim main = MainWindow()
            ' Both worker handlers run directly on the test thread, DoWork then
            ' RunWorkerCompleted, so nothing waits on a worker thread.
            Run(main, "BackgroundWorker1_DoWork", main.BackgroundWorker1, New ComponentModel.DoWorkEventArgs(Nothing))
            Run(main, "BackgroundWorker1_RunWorkerCompleted", main.BackgroundWorker1, New ComponentModel.RunWorkerCompletedEventArgs(Nothing, Nothing, False))
            ' Eleven ticks, 0 to 10; the test expects the marquee then to show "GST return", the
            ' notice's first ten characters.
            For tick = 0 To 10
                Run(main, "Timer1_Tick", main.Timer1, EventArgs.Empty)
            Next
            Assert.Equal("GST return", main.txtmarquee.Text)
            ' The private messagestring field must not hold the notice meant for OTHER.
            Assert.DoesNotContain("someone", CStr(GetType(Frmmain).GetField("messagestring", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)))
            ' Disabled so the marquee timer stops ticking on this form after the test.
            main.Timer1.Enabled = False
        End Using
    End Sub

    <Fact>
    Public Sub LastDatesAreAddedEditedAndDeletedThroughTheService()
        AsAdmin()
        AddSites()
        Using web As New Service()
            MsgBoxes.Start()
            Dim board As New frmLastDates
            board.Show()
            board.btnNew.PerformClick()
            board.cmbCat.Text = "GOVT"
            board.titletxt.Text = "ITR"
            board.desctxt.Text = "Income tax return"
            board.dtplastdate.Checked = True
            board.dtplastdate.Value = New Date(2027, 7, 31)
            board.btnSave.PerformClick()
            ' After the save, the grid is expected to hold the one new row.
            Assert.Equal("Updated Successfully", MsgBoxes.LastSaid())
            Assert.Equal(1, board.dg1.Rows.Count)
            ' A click on row 0's btnEdit cell loads that entry for editing, so the next save
            ' changes it instead of adding another.
            Raise(board.dg1, "OnCellClick", New DataGridViewCellEventArgs(board.dg1.Columns("btnEdit").Index, 0))
            board.titletxt.Text = "ITR-1"
            board.btnSave.PerformClick()
            ' The service keeps the changed title, and keeps the date as the text 2027-07-31.
            Assert.Equal("ITR-1", web.Table("lastdates").Rows(0)("title"))
            Assert.Equal("2027-07-31", web.Table("lastdates").Rows(0)("last_date"))
            ' Start clears Said and queues Yes for the delete question.
            MsgBoxes.Start(DialogResult.Yes)
            ' The btnDel cell click asks, gets Yes, and the service's lastdates file then holds no
            ' rows.
            Raise(board.dg1, "OnCellClick", New DataGridViewCellEventArgs(board.dg1.Columns("btnDel").Index, 0))
            Assert.Equal(0, web.Table("lastdates").Rows.Count)
            board.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WebsiteIsAddedOnceForAUrl()
        AsAdmin()
        RunSQLcmdOL(cnnConnect, "insert into Category (Description,sortorder) values ('GOVT',1)")
        MsgBoxes.Start()
        Dim sites As New frmWebmaster
        sites.Show()
        ' The same address is saved under two names. The second save is expected to be turned away
        ' with the program's "Aleady Exists" message, spelt as it stands.
        For Each name In {"INCOME TAX", "TAX AGAIN"}
            sites.BtnNew.PerformClick()
            sites.nametxt.Text = name
            sites.CmbCat.SelectedIndex = 0
            sites.urltxt.Text = "https://tax.example/"
            sites.btnSave.PerformClick()
        Next
        Assert.Contains("Aleady Exists", MsgBoxes.LastSaid())
        ' BtnAbort drops the refused entry. Clicking column 1 of row 0 then loads the saved site
        ' back, showing its category as GOVT.
        sites.BtnAbort.PerformClick()
        Raise(sites.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("GOVT", sites.CmbCat.Text)
        ' Exactly one row is expected for the address, named after the first save, with a Cat_id
        ' equal to GOVT's id.
        Dim rows = GetDatatableOL("select Description,Cat_id from Websites where siteurl='https://tax.example/'", cnnConnect)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("INCOME TAX", rows.Rows(0)(0))
        Assert.Equal(CLng(GetDatatableOL("select Cat_ID from Category where Description='GOVT'", cnnConnect).Rows(0)(0)), CLng(rows.Rows(0)(1)))
        sites.Hide()
    End Sub

    <Fact>
    Public Sub CategoryIsAdded()
        AsAdmin()
        MsgBoxes.Start()
        Dim cats As New frmcat
        cats.Show()
        ' The name is typed in lower case and the order as the text "3".
        cats.BtnNew.PerformClick()
        cats.nametxt.Text = "govt"
        cats.ordertxt.Text = "3"
        cats.btnSave.PerformClick()
        Dim rows = GetDatatableOL("select sortorder from Category where Description='govt'", cnnConnect)
        Assert.Equal(3L, CLng(rows.Rows(0)(0)))
        ' Read back by sortorder, the stored name is expected in upper case, GOVT.
        Assert.Equal("GOVT", GetDatatableOL("select Description from Category where sortorder=3", cnnConnect).Rows(0)(0))
        Assert.Empty(MsgBoxes.Said)
        cats.Hide()
    End Sub

    <Fact>
    Public Sub GroupsScreenTicksASiteIntoANewGroup()
        AsAdmin()
        AddSites()
        MsgBoxes.Start()
        Dim groups As New frmCleintGroup
        groups.Show()
        ' Group 1 is in the shipped data, so SHOPS saved here is expected as group 2.
        groups.BtnNew.PerformClick()
        groups.nametxt.Text = "SHOPS"
        groups.btnSave.PerformClick()
        ' Row 0 of the groups grid is entered; since the tick below must land in group 2, that row
        ' is SHOPS, and dgItems then lists both sites.
        Raise(groups.DataGridView1, "OnRowEnter", New DataGridViewCellEventArgs(0, 0))
        Dim grid = groups.dgItems
        ' Refresh lays out and paints the grid so GetCellDisplayRectangle returns the cell's real
        ' place.
        grid.Refresh()
        Assert.Equal(2, grid.Rows.Count)
        ' With no horizontal scroll bar every column is in view, so the Selected cell's rectangle
        ' is not empty.
        Assert.False(grid.Controls.OfType(Of HScrollBar).Single().Visible)
        Dim tick = grid.GetCellDisplayRectangle(grid.Columns("Selected").Index, 0, False)
        ' The mouse point is the centre of row 0's Selected cell, using integer halves of its
        ' width and height.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, tick.X + tick.Width \ 2, tick.Y + tick.Height \ 2, 0)
        ' Down, up and click are raised in the order a real click gives them, so the grid toggles
        ' the tick and the screen adds the group_items row.
        Raise(grid, "OnMouseDown", at)
        Raise(grid, "OnMouseUp", at)
        Raise(grid, "OnMouseClick", at)
        Assert.Equal(1L, GetRecordCountOL("select * from group_items where group_id=2 and web_id=1"))
        Assert.Empty(MsgBoxes.Said)
        groups.Hide()
    End Sub

    <Fact>
    Public Sub MoreInfoAndNotificationsOpenAfterTheCategoriesScreenIsClosed()
        AsAdmin()
        AddSites()
        MsgBoxes.Start()
        Dim main = MainWindow()
        main.Show()
        Run(main, "LoadPicUrls")
        ' LoadBanners with 0, an empty string and False fills the tiles; each tile holds one
        ' button, used below to open more info.
        Run(main, "LoadBanners", 0L, "", False)
        Dim shown As New List(Of String)
        ' The raised events return only after their screens close, so this timer on the test
        ' thread closes whichever of the three screens is visible and records its name.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each fm In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso (TypeOf x Is frmcat OrElse TypeOf x Is frmpopDet OrElse TypeOf x Is frmLastDates)).ToList()
                                        shown.Add(fm.Name)
                                        fm.Close()
                                    Next
                                End Sub
        closer.Start()
        ' Ctrl+Shift+C opens the categories screen; the more-info and last-dates screens are
        ' expected to open only after it closes, in that order.
        Raise(main, "OnKeyUp", New KeyEventArgs(Keys.C Or Keys.Control Or Keys.Shift))
        Raise(main.FlowLayoutPanel1.Controls(0).Controls.OfType(Of Button).Single(), "OnClick", EventArgs.Empty)
        Run(main, "btnLastDate_Click", main.btnLastDate, EventArgs.Empty)
        closer.Stop()
        Assert.Equal({"frmcat", "frmpopDet", "frmLastDates"}, shown)
        Assert.Empty(MsgBoxes.Said)
        main.Hide()
    End Sub

    <Fact>
    Public Sub UserIsAddedEditedAndDeleted()
        AsAdmin()
        MsgBoxes.Start()
        Dim users As New FrmUsersOL
        users.Show()
        users.btnNew.PerformClick()
        users.codetxt.Text = "RAJ"
        users.nametxt.Text = "Raj Kumar"
        users.txtPW1.Text = "raj123"
        users.chkListgroup.SetItemChecked(0, True)
        users.Schemetxt.Text = "X"
        ' F8 on key up saves; with scheme X the save is refused with the scheme box.
        Raise(users, "OnKeyUp", New KeyEventArgs(Keys.F8))
        Assert.Equal("Scheme must be B, S,P or D", MsgBoxes.LastSaid())
        ' Lower case s is accepted and stored as S.
        users.Schemetxt.Text = "s"
        users.notes3txt.Text = "Paid cash"
        users.btnSave.PerformClick()
        ' Looking up "raj" finds the user saved as RAJ.
        Assert.True(UserCheckOL("raj", "E", True))
        Assert.Equal("raj123", UserDetails.Password)
        Assert.Equal("S", UserDetails.Scheme)
        ' The first ticked group item gives user_group "1".
        Assert.Equal("1", UserDetails.user_group)
        users.btnEdit.PerformClick()
        users.nametxt.Text = "Raj K"
        users.btnSave.PerformClick()
        Assert.True(UserCheckOL("raj", "E", True))
        Assert.Equal("Raj K", UserDetails.user_Name)
        ' Start clears Said and queues Yes for the delete question.
        MsgBoxes.Start(DialogResult.Yes)
        users.btnDelete.PerformClick()
        Assert.False(UserCheckOL("raj", "E", True))
        users.Hide()
    End Sub

    <Fact>
    Public Sub SubscriptionRecordIsUpdatedAndDeletedOnTheService()
        AsAdmin()
        Using web As New Service()
            MsgBoxes.Start()
            ' updstatWeb runs first so the service holds the admin's subs row for the screen to
            ' list.
            MainWindow().updstatWeb()
            Dim subs As New frmSubsManage
            subs.Show()
            subs.btnall.PerformClick()
            Assert.Equal(1, subs.dgreq.Rows.Count)
            ' Entering row 0 loads its notes and expiry into the editors.
            Raise(subs.dgreq, "OnRowEnter", New DataGridViewCellEventArgs(0, 0))
            subs.notestxt.Text = "Paid till March"
            subs.dtpExpdate.Checked = True
            subs.dtpExpdate.Value = New Date(2027, 3, 31)
            ' btnReqReject is the button that writes notes and run_to_date here. The service keeps
            ' the date as the text 2027-03-31, and the grid shows it back as a Date.
            subs.btnReqReject.PerformClick()
            Assert.Equal("Paid till March", web.Table("subs").Rows(0)("notes"))
            Assert.Equal("2027-03-31", web.Table("subs").Rows(0)("run_to_date"))
            Assert.Equal(New Date(2027, 3, 31), subs.dgreq.Rows(0).Cells("Expiry_Date").Value)
            ' Row 0 is entered again before Button2, which asks, gets OK and deletes the service's
            ' record.
            Raise(subs.dgreq, "OnRowEnter", New DataGridViewCellEventArgs(0, 0))
            MsgBoxes.Start(DialogResult.OK)
            subs.Button2.PerformClick()
            Assert.Equal(0, web.Table("subs").Rows.Count)
            subs.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExpiryListShowsLapsedUsersWithTheirOtherInfo()
        AsAdmin()
        ' Sets notes2 and notes3 for every user, the admin included, so the expiry list's AgencyID
        ' and OtherInfo columns have values to show.
        RunSQLcmdOL(cnnConnect, "update Users set notes2='AG-7', notes3='Renews by phone'")
        Using web As New Service()
            MsgBoxes.Start()
            MainWindow().updstatWeb()
            Dim users As New FrmUsersOL
            users.Show()
            ' Button1 on the users screen opens the expiry list as the default frmSubsExpiry
            ' instance.
            users.Button1.PerformClick()
            Dim list = Global.BriteVo.My.MyProject.Forms.frmSubsExpiry
            list.btnall.PerformClick()
            Dim row = list.dgreq.Rows(0)
            Assert.Equal("ADMIN", row.Cells("User_ID").Value)
            Assert.Equal("AG-7", row.Cells("AgencyID").Value)
            Assert.Equal("Renews by phone", row.Cells("OtherInfo").Value)
            list.Close()
            users.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ColoursAreSavedToSerialAndApplied()
        AsAdmin()
        MsgBoxes.Start()
        Dim conf As New frmConf
        conf.Show()
        conf.backtxt.Text = "#102030"
        ' Button1 is expected to save the colour under BackColour in serial, set G_BackColor from
        ' it and paint the screen with it.
        conf.Button1.PerformClick()
        Assert.Equal("#102030", GetDatatableOL("select key_value from serial where key_code like 'BackColour'", cnnConnect).Rows(0)(0))
        Assert.Equal(Drawing.ColorTranslator.FromHtml("#102030"), G_BackColor)
        Assert.Equal(G_BackColor, conf.BackColor)
        conf.Close()
    End Sub

    <Fact>
    Public Sub ServerSettingLaysLocalDataOrWritesTheNetworkFolder()
        TestData.NewAppFolder()
        MsgBoxes.Start()
        Dim setup As New FrmServerSet
        setup.Show()
        ' RadioButton1 with btnbakcust lays local data, expected as Data/P01Accounts.mdb in the
        ' app folder.
        setup.RadioButton1.Checked = True
        setup.btnbakcust.PerformClick()
        Assert.True(File.Exists(G_AppFolder & "/Data/P01Accounts.mdb"))
        ' The app's own Data folder serves as the network folder; it is made ready with
        ' AccStruct.mdb and a Data subfolder before the second setup.
        Dim network = Path.Combine(G_AppFolder, "Data")
        File.Copy(G_AppFolder & "/AccStruct.mdb", network & "/AccStruct.mdb")
        Directory.CreateDirectory(network & "/Data")
        setup = New FrmServerSet
        setup.Show()
        setup.RadioButton2.Checked = True
        setup.txtFolder.Text = network
        setup.btnbakcust.PerformClick()
        ' ServerPath.ini is then expected to hold exactly the folder path, with no line break.
        Assert.Equal(network, File.ReadAllText(G_AppFolder & "/ServerPath.ini"))
    End Sub
End Class
