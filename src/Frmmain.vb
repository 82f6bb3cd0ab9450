' Main window of a website-launcher: after start-up checks and login, it loads banners and
' categories from a Jet database, filtered by the user's group, and opens a clicked site with
' xdg-open. LoadPicUrls fills parallel in-memory lists that LoadBanners filters and turns into
' picture boxes, so LoadPicUrls must run first whenever website data changes. A background worker
' fetches notification XML and posts usage figures, and when it completes it feeds the scrolling
' marquee driven by Timer1. In demo mode, each feature's clicks are capped by counters kept in the
' current user's registry, and favourites come from per-site hit counts kept in a local XML file.
Imports System.Data.OleDb
Imports System.IO
Imports System.Management
Imports System.Web
Imports System.Web.HttpUtility

Public Class Frmmain
    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    ''' <summary>
    ''' Table name concatenated into the LoadPicUrls query.
    ''' </summary>
    Const MasterTable As String = "Websites"
    Dim Actionflag, SubType As String
    Public ActiveBoxColor As Color
    ''' <summary>
    ''' Filled by BackgroundWorker1_DoWork from the notification XML and read in RunWorkerCompleted,
    ''' where column 1 of the first table supplies the message text.
    ''' </summary>
    Dim dstempmess As New DataSet
    Dim mhead As String = "Links"
    Dim LastQry, meText As String
    ''' <summary>
    ''' Set by LoadBanners when memory use is high; it is acted on only after the next banner click
    ''' in pict_Click, which then restarts the application.
    ''' </summary>
    Dim isRestartpending As Boolean = False
    ''' <summary>
    ''' linkimages, linkurls, catids, descriptions and IDList are parallel: index i in each
    ''' describes the same Websites row in sortorder. LoadPicUrls clears and refills them together,
    ''' so LoadBanners can use one index across all of them.
    ''' </summary>
    Dim linkimages As New List(Of Image)
    Dim linkurls As New List(Of String)
    Dim vidurls As New List(Of String)
    Dim IDList As New List(Of Integer)
    Dim messageList As New List(Of String)
    Dim descriptions As New List(Of String)
    Dim catids As New List(Of Long)
    ''' <summary>
    ''' messagestring is the full marquee text and messpos is the current scroll position used by
    ''' Timer1_Tick.
    ''' </summary>
    Dim messagestring As String = ""
    Dim messpos As Integer = 0
    Dim messdowntime As Date

    ''' <summary>
    ''' Demo counters are restored from the registry at load. A click is refused only once a counter
    ''' exceeds its maximum. With a maximum of 10, counts 0 through 10 are still accepted, so 11
    ''' clicks succeed and the 12th is refused.
    ''' </summary>
    Dim DemoLinkHits As Integer = 0
    Dim DemoInfoHits As Integer = 0
    Dim DemoBillHits As Integer = 0
    Dim DemoAccHits As Integer = 0
    Dim MaxDemoLinkHits As Integer = 10
    Dim MaxDemoInfoHits As Integer = 10
    Dim MaxDemoBillHits As Integer = 10
    Dim MaxDemoAccHits As Integer = 10

    ''' <summary>
    ''' Spliced as-is into SQL "in (...)" lists, so it may hold one id or a comma list such as
    ''' "1,3". It falls back to "1" when empty.
    ''' </summary>
    Dim UserGroup As String = "1"
    ''' <summary>
    ''' Position of the "More Info" button inside each 300x175 banner, in picture-box coordinates.
    ''' LoadnSetColors can override both values from the serial table.
    ''' </summary>
    Dim infoLeft As Integer = 100, infoTop As Integer = 112
    Dim infocolour As Color = Color.Wheat
    ''' <summary>
    ''' Checked in pict_Click: users whose scheme is not "B" can open links only when this is True.
    ''' </summary>
    Public billLoggedIn As Boolean = False

    ''' <summary>
    ''' Closes both shared connections before disposing the form. Any exception from Dispose is
    ''' ignored.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If cnnConnect.State = ConnectionState.Open Then cnnConnect.Close()
        If cnnAcc.State = ConnectionState.Open Then cnnAcc.Close()
        Try
            Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Any answer other than Yes cancels the close, so the window stays open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Are you sure to Logout ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Admin-only Ctrl+Shift shortcuts. After a dialog that edits websites, LoadPicUrls must run
    ''' before LoadBanners because LoadBanners only reads the cached lists. The category dialog
    ''' skips LoadPicUrls and refreshes only the banners and the category strip.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If ActiveUserOL.IsAdmin Then
            If e.Control And e.Shift And e.KeyCode = Keys.N Then
                frmWebmaster.ShowDialog()
                LoadPicUrls()
                LoadBanners()
                LoadCatList()
            ElseIf e.Control And e.Shift And e.KeyCode = Keys.C Then
                frmcat.ShowDialog()
                LoadBanners()
                LoadCatList()
            ElseIf e.Control And e.Shift And e.KeyCode = Keys.U Then
                FrmUsersOL.Show()
                FrmUsersOL.BringToFront()
            ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
                frmConf.ShowDialog()
                ' The version may have been changed in the config dialog, so the title is rebuilt
                ' from the saved base text.
                Me.Text = meText & "  " & Getversion()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads optional appearance settings from the serial table by key_code. A missing row or an
    ''' empty value keeps the current value. Colours go through ColorTranslator.FromHtml, so
    ''' "#RRGGBB" or named colours work. Positions go through Val, so "120px" gives 120 and
    ''' non-numeric text gives 0. All reads share one Try, so one unparsable value stops every later
    ''' key from being read, including the panel colour step at the end.
    ''' </summary>
    Sub LoadnSetColors()
        Try
            'BtnColour, FontColour
            Dim mkeydt As DataTable
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'BackColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_BackColor = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'BtnColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_ButtonColor = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'FontColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_FontColor = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'ConnColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_ConnBackColor = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'AccColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_AccBackColor = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr1Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor1 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr2Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor2 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr3Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor3 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr4Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor4 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr5Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor5 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'Tbr6Colour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then G_tbrbtncolor6 = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'InfoLeft'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then infoLeft = Val(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'InfoTop'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then infoTop = Val(mkeydt.Rows(0)(0))
            End If
            mkeydt = GetDatatableOL("select key_value from serial where key_code like 'InfoColour'", cnnConnect)
            If mkeydt.Rows.Count > 0 Then
                If Not Functions.Isempty(mkeydt.Rows(0)(0)) Then infocolour = ColorTranslator.FromHtml(mkeydt.Rows(0)(0))
            End If
            ' Applied only after G_ConnBackColor has had its chance to be read above.
            FlowLayoutPanel1.BackColor = G_ConnBackColor

        Catch ex As Exception
            MsgBox("Error in setting colors" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the global colours as they stand now; LoadnSetColors only runs later, once the
        ' connection is open.
        ThemeSet(Me, G_BackColor, G_FontColor)
        Try
            ' Process-wide settings for every later WebClient call: TLS 1.2 only and a high
            ' per-host connection limit. Failures here are ignored.
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            System.Net.ServicePointManager.DefaultConnectionLimit = 9999
        Catch
        End Try
        ' Lets BackgroundWorker1_DoWork and updstatWeb write to txtmarquee and lblexp from the
        ' worker thread without an exception.
        CheckForIllegalCrossThreadCalls = False
        txtmarquee.BackColor = ColorTranslator.FromHtml("#008B8B")
        ' DoubleBuffered is protected, so reflection is used to switch it on for the banner panel,
        ' which is rebuilt with many picture boxes on every filter.
        Dim dgvType As Type = Me.FlowLayoutPanel1.GetType()
        Dim pi As Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        pi.SetValue(Me.FlowLayoutPanel1, True, Nothing)
        ' Strips build-output suffixes so that runs from the IDE use the project folder, where the
        ' data files live. For example, "C:\proj\bin\Debug" becomes "C:\proj".
        G_AppFolder = Application.StartupPath
        G_AppFolder = G_AppFolder.Replace("\bin\Debug", "")
        G_AppFolder = G_AppFolder.Replace("\bin\Release", "")
        G_AppFolder = G_AppFolder.Replace("\bin\x86\Debug", "")
        G_AppFolder = G_AppFolder.Replace("\bin\x86\Release", "")

        Dim mobjpath As String = G_AppFolder
        txtmarquee.Text = ""

        ' The database file sits in the app folder under this name and is opened below as a Jet
        ' 4.0 database.
        mobjpath = mobjpath & "\functions.dll"
        Dim mconstring As String
        mconstring = "Provider = MICROSOFT.JET.OLEDB.4.0;; jet oledb:database password='<DB_PASSWORD>'; data source = " & mobjpath & ""

        ActiveBoxColor = Color.FromArgb(203, 231, 220)

        'decide to update db
        If Not My.Computer.FileSystem.FileExists(G_AppFolder & "\nodownload.txt") Then
            'if this text file exists, it will not try to get patches/master data and update the application ( R & D mode)
            If GetRegistryKeyOL("lastupddate", "") <> Format(Now, "yyyyMMdd") Then
                'not updated today so open form to update
                frmupdData.ShowDialog()
            End If
        End If
        ' Without the database file nothing else can work, so the update dialog is shown again and
        ' any result other than OK ends the process.
        If Not My.Computer.FileSystem.FileExists(mobjpath) Then
            'File not exists in EXE folder
            If frmupdData.ShowDialog <> Windows.Forms.DialogResult.OK Then
                End
            End If
        End If

        ' cnnConnect is the shared connection used by every GetDatatableOL and RunSQLcmdOL call in
        ' this form. It must be open before the colours, the login and the banner loads.
        cnnConnect = New OleDbConnection(mconstring)
        Try
            cnnConnect.Open()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Unable to Open connect db")
            End
        End Try
        LoadnSetColors()
        'User Log in
        If FrmLoginCoOL.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            cnnConnect.Close()
            Me.Close()
            End
        End If
        ' Counters persist in the registry so the demo limits carry over between runs; a missing
        ' value reads as "0".
        If isDemoMode Then
            DemoLinkHits = GetDemoHitCount("InterLink", "0")
            DemoInfoHits = GetDemoHitCount("InterInfo", "0")
            DemoBillHits = GetDemoHitCount("InterBL", "0")
            DemoAccHits = GetDemoHitCount("InterAc", "0")
        End If

        ' These are wired here instead of with Handles; the click handlers declare their sender as
        ' Button.
        AddHandler searchtxt.TextChanged, AddressOf txtsearch_TextChanged
        AddHandler btnListAll.Click, AddressOf btnListAll_Click
        AddHandler btnFav.Click, AddressOf btnFav_Click
        AddHandler btnLastDate.Click, AddressOf btnLastDate_Click
        ' Demo sessions always see group 1. Otherwise the logged-in user's group is used.
        UserGroup = IIf(isDemoMode, "1", UserDetails.user_group)
        If Functions.Isempty(UserGroup) Then UserGroup = "1"
        ' Keeps the form's original back colour in Tag.
        Me.Tag = Me.BackColor
        ' Order matters: LoadBanners and the category filter read the lists filled by LoadPicUrls.
        LoadPicUrls()
        LoadBanners()
        LoadCatList()
        ' Base title kept so the Ctrl+Shift+V shortcut can rebuild it with a new version.
        meText = Me.Text
        Me.Text = meText & "  " & Getversion() & IIf(isDemoMode, "", " - " & ActiveUserOL.AgencyID)
        ' Starts the first notification fetch; that run also calls updstatWeb once.
        BackgroundWorker1.RunWorkerAsync()
        Try
            If Not My.Computer.FileSystem.DirectoryExists(G_AppFolder & "\Data") Then
                My.Computer.FileSystem.CreateDirectory(G_AppFolder & "\Data")
            End If
            ' The server setup dialog opens only when there is neither a ServerPath.ini nor a
            ' local accounts database in the Data folder.
            If Not My.Computer.FileSystem.FileExists(G_AppFolder & "\ServerPath.ini") And Not My.Computer.FileSystem.FileExists(G_AppFolder & "\Data\P01Accounts.mdb") Then
                FrmServerSet.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox("Unable to create /select directory/db file for accounts data", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the second column of the 'Version' row in serial. If the row is missing, it inserts
    ''' "Ver 1.1" and returns that default, so later calls find the row.
    ''' </summary>
    Function Getversion()
        Dim mver As String = "Ver 1.1"

        Dim mkeydt As DataTable = GetDatatableOL("select * from serial where key_code like 'Version'", cnnConnect)
        If mkeydt.Rows.Count = 0 Then
            RunSQLcmdOL(cnnConnect, "insert into serial (key_code,key_value) values('Version','Ver 1.1')")
        Else
            mver = mkeydt.Rows(0)(1)
        End If
        Return mver

    End Function
    ''' <summary>
    ''' Rebuilds the parallel lists from the websites that the user's group may see, in sortorder.
    ''' Every row adds exactly one entry to each list, and a null banner adds Nothing, so the
    ''' indexes stay aligned.
    ''' </summary>
    Private Sub LoadPicUrls()
        vidurls.Clear()
        linkimages.Clear()
        linkurls.Clear()
        catids.Clear()
        IDList.Clear()
        descriptions.Clear()
        If Functions.Isempty(UserGroup) Then UserGroup = "1"
        Dim mstr As String = "Select * from " & MasterTable
        ' UserGroup is inserted as text. For example, "1,3" yields "group_id in (1,3)".
        mstr = mstr & " where website_id in (select web_id from group_items where group_id in  (" & UserGroup & ")) "
        mstr = mstr & " order by sortorder"
        ' Assigns the form-level ltable declared below, not a local, so GetImage works against the
        ' last query result.
        ltable = GetDatatableOL(mstr, cnnConnect)
        Dim mbytearray As Byte()
        Dim mstream As MemoryStream
        For Each lrow As DataRow In ltable.Rows
            'add image array
            If Not IsDBNull(lrow("banner_pic")) Then
                mbytearray = lrow("banner_pic")
                ' The stream is left open because an Image created by Image.FromStream needs its
                ' stream for as long as the image is used.
                mstream = New MemoryStream(mbytearray)
                linkimages.Add(Image.FromStream(mstream))
            Else
                linkimages.Add(Nothing)
            End If
            linkurls.Add(lrow("siteurl"))
            catids.Add(lrow("cat_id"))
            descriptions.Add(lrow("Description"))
            IDList.Add(lrow("website_id"))
        Next
        ltable.Dispose()
    End Sub
    Dim ltable As New DataTable
    Dim statrun As Boolean = False
    ''' <summary>
    ''' Rebuilds the banner panel from the cached lists. Three optional filters apply together:
    ''' favourites only, one category (0 means all), and a case-insensitive search over description
    ''' and URL. Layout is suspended while the boxes are added.
    ''' </summary>
    Private Sub LoadBanners(Optional ByVal CatID As Long = 0, Optional ByVal searchstr As String = "", Optional ByVal isFav As Boolean = False)
        FlowLayoutPanel1.SuspendLayout()
        FlowLayoutPanel1.Controls.Clear()
        Dim mpict As PictureBox
        searchstr = searchstr.ToLower
        ' Holds 17 slots. LoadHits fills at most 16 (indexes 0 to 15), and unused slots stay
        ' Nothing, which never equals an ID string.
        Dim tarray(16) As String
        If isFav Then LoadHits(tarray)
        Dim validpic As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To linkurls.Count - 1
            ' In favourites mode, a banner is kept only when its website_id is among the top IDs
            ' from favourites.xml.
            If isFav Then
                validpic = False
                For count As Integer = 0 To tarray.Count - 1
                    If tarray(count) = IDList(i).ToString Then validpic = True
                    If validpic Then Exit For
                Next
                If Not validpic Then Continue For
            End If
            If CatID > 0 Then
                If catids(i) <> CatID Then Continue For
            End If
            ' For example, the search "bank" keeps a site whose description is "Bank Portal" or
            ' whose URL contains "bank".
            If Isemptyol(searchstr) OrElse (descriptions(i).ToLower.Contains(searchstr) Or linkurls(i).ToLower.Contains(searchstr)) Then

                mpict = New PictureBox

                mpict.Parent = FlowLayoutPanel1
                mpict.SizeMode = PictureBoxSizeMode.StretchImage

                mpict.BackColor = Color.Aqua
                mpict.Width = 300
                mpict.Height = 175
                mpict.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
                Try

                    mpict.Image = linkimages(i)
                    Dim popbutton As New Button
                    popbutton.Width = 65
                    popbutton.Height = 23
                    popbutton.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
                    popbutton.Text = "More Info"
                    ' Placed from the configured offsets; with the defaults, the button sits at
                    ' (100,112) inside the 300x175 box.
                    popbutton.Top = infoTop
                    popbutton.Left = infoLeft
                    popbutton.FlatStyle = FlatStyle.Flat
                    ' The website_id carried here is what popbutton_Click passes to frmpopDet.
                    popbutton.Tag = IDList(i)
                    popbutton.Cursor = Cursors.Help
                    popbutton.BackColor = infocolour
                    mpict.Controls.Add(popbutton)
                    AddHandler popbutton.Click, AddressOf popbutton_Click

                    ' Admins also see each banner's website_id overlaid on it.
                    If ActiveUserOL.IsAdmin Then

                        Dim llabel As New Label
                        llabel.Text = IDList(i)
                        llabel.Left = 1
                        llabel.Top = 45
                        llabel.BackColor = Color.Transparent
                        llabel.ForeColor = Color.Goldenrod
                        mpict.Controls.Add(llabel)

                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                ' pict_Click reads this Tag to look up the URL and record the hit.
                mpict.Tag = IDList(i)
                mpict.Cursor = Cursors.Hand
                FlowLayoutPanel1.Controls.Add(mpict)
                AddHandler mpict.Click, AddressOf pict_Click
            End If
        Next
        FlowLayoutPanel1.ResumeLayout()
        Me.Cursor = Cursors.Default
        ' GetTotalMemory(True) forces a full collection first. If more than 24263808 bytes are
        ' still in use, a restart is flagged for the next banner click instead of happening
        ' mid-browse.
        If System.GC.GetTotalMemory(True) > 24263808 Then
            isRestartpending = True
        End If
    End Sub
    ''' <summary>
    ''' Decodes the banner of row mpos from ltable. It returns Nothing when the table is empty, the
    ''' position is past the last row, or the picture is null.
    ''' </summary>
    Private Function GetImage(ByVal mpos As Integer) As Image
        If ltable.Rows.Count = 0 Then Return Nothing
        If mpos > ltable.Rows.Count - 1 Then
            Exit Function
        End If
        Dim mdrow As DataRow = ltable.Rows(mpos)
        Dim mbytearray As Byte() = Nothing
        If Not IsDBNull(mdrow("banner_pic")) Then
            mbytearray = mdrow("banner_pic")
            Return Image.FromStream(New MemoryStream(mbytearray))
        Else
            Return Nothing
        End If
    End Function
    Private Sub vidbutton_Click(ByVal sender As Button, ByVal e As EventArgs)
        Try
            If Isemptyol(sender.Tag) Then
                MsgBox("Sorry, no videos available", MsgBoxStyle.Information)
            End If
            ' The URL is wrapped in quotes so that one containing spaces reaches xdg-open as a
            ' single argument.
            System.Diagnostics.Process.Start("xdg-open", """" & sender.Tag & """")

        Catch
            MsgBox("Please check the url :" & sender.Tag, MsgBoxStyle.Critical, "Invalid link")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail form for the website_id in the button's Tag. In demo mode, it counts
    ''' against the info limit first.
    ''' </summary>
    Private Sub popbutton_Click(ByVal sender As Button, ByVal e As EventArgs)
        Try
            If Isemptyol(sender.Tag) Then
                MsgBox("Sorry, no id available", MsgBoxStyle.Information)
            End If
            If isDemoMode Then
                If DemoInfoHits > MaxDemoInfoHits Then
                    MsgBox("Demo Hits over", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    DemoInfoHits += 1
                    SetDemoHitCount("InterInfo", DemoInfoHits.ToString)
                End If
            End If
            ' The default instance is closed and hidden so that webID is set before the form is
            ' shown again. Admins get it modally; others get it modeless.
            If frmpopDet.Visible Then frmpopDet.Close()
            frmpopDet.Hide()
            frmpopDet.webID = sender.Tag
            If ActiveUserOL.IsAdmin Then
                frmpopDet.ShowDialog()
            Else
                frmpopDet.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub
    ''' <summary>
    ''' Builds one square tile per category that contains at least one website visible to UserGroup.
    ''' Each tile is tagged with its Cat_id for pictc_Click.
    ''' </summary>
    Private Sub LoadCatList()
        FLPCAT.Controls.Clear()
        If Functions.Isempty(UserGroup) Then UserGroup = "1"
        Dim ltable As DataTable = GetDatatableOL("Select * from Category where cat_id in (select cat_id from websites where website_id in (select web_id from group_items where group_id in (" & UserGroup & "))  ) order by sortorder", cnnConnect)
        Dim mbytearray As Byte()
        Dim mstream As MemoryStream
        Dim mpict As PictureBox
        For Each lrow As DataRow In ltable.Rows
            mpict = New PictureBox

            mpict.Parent = FLPCAT
            mpict.SizeMode = PictureBoxSizeMode.StretchImage
            mpict.BackColor = Color.AntiqueWhite
            mpict.Width = FLPCAT.Width - 10
            mpict.Height = FLPCAT.Width - 10
            mpict.Margin = New System.Windows.Forms.Padding(4, 10, 4, 4)
            Try

                'add image array
                If Not IsDBNull(lrow("banner_pic")) Then
                    mbytearray = lrow("banner_pic")
                    mstream = New MemoryStream(mbytearray)
                    ' Copying into a new Bitmap detaches the image from the stream, which is why
                    ' the stream can be closed on the next line, unlike in LoadPicUrls.
                    Dim mimage As Image = New Bitmap(Image.FromStream(mstream))
                    mstream.Close()
                    mpict.Image = mimage
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            mpict.Tag = lrow("Cat_id")
            mpict.Cursor = Cursors.Hand
            FLPCAT.Controls.Add(mpict)
            AddHandler mpict.Click, AddressOf pictc_Click
        Next
    End Sub
    Private Sub btnListAll_Click(ByVal sender As Button, ByVal e As EventArgs)
        LoadBanners()
    End Sub
    Private Sub btnFav_Click(ByVal sender As Button, ByVal e As EventArgs)
        ' Favourites mode with no category and no search text.
        LoadBanners(, "", True)
    End Sub
    ''' <summary>
    ''' Checks the accounts counter only. It does not increase it; that happens only in
    ''' btnAcc_Click.
    ''' </summary>
    Private Sub btnLastDate_Click(ByVal sender As Button, ByVal e As EventArgs)
        If isDemoMode Then
            If DemoAccHits > MaxDemoAccHits Then
                MsgBox("Demo Hits over", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        frmLastDates.ShowDialog()
    End Sub
    ''' <summary>
    ''' Looks the URL up fresh by website_id and returns "" when no row matches.
    ''' </summary>
    Private Function geturl(ByVal webID As Integer) As String

        geturl = ""

        Dim ltable As DataTable = GetDatatableOL("select siteurl from Websites where website_id=" & webID.ToString, cnnConnect)
        If ltable.Rows.Count > 0 Then
            geturl = ltable.Rows(0)(0)
        End If
        ltable = Nothing
    End Function
    ''' <summary>
    ''' Opens the clicked banner's site and records a hit. Demo sessions count against the link
    ''' limit. Other sessions need either the "B" scheme or a billing login. If Process.Start fails,
    ''' no hit is recorded and the URL is shown in the error.
    ''' </summary>
    Private Sub pict_Click(ByVal sender As PictureBox, ByVal e As EventArgs)
        Dim murl As String = ""
        Try
            If isDemoMode Then
                If DemoLinkHits > MaxDemoLinkHits Then
                    MsgBox("Demo Hits over", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    DemoLinkHits += 1
                    SetDemoHitCount("InterLink", DemoLinkHits.ToString)
                End If
            Else
                If Not ActiveUserOL.Scheme.Equals("B") AndAlso Not billLoggedIn Then
                    MsgBox("Requires Login to Billing Module", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            murl = geturl(CType(sender.Tag, Integer))

            System.Diagnostics.Process.Start("xdg-open", """" & murl & """")
            UpdateHit(sender.Tag)
        Catch
            MsgBox("Please check the url: " & murl, MsgBoxStyle.Critical, "Invalid link")
        End Try

        ' Before a flagged restart, the current user ID is saved under the 'User' key in serial,
        ' updating the row if it exists and inserting it if not. Single quotes are doubled for the
        ' SQL literal, so "ab'c" becomes "ab''c".
        If isRestartpending Then
            If GetDatatableOL("select * from serial where key_code like 'User'", cnnConnect).Rows.Count = 0 Then
                RunSQLcmdOL(cnnConnect, "insert into serial (key_code,key_value) values('User','" & Replace(ActiveUserOL.userID, "'", "''") & "')")
            Else
                RunSQLcmdOL(cnnConnect, "update serial set key_value='" & Replace(ActiveUserOL.userID, "'", "''") & "' where key_code like 'User' ")
            End If
            Application.Restart()

        End If
    End Sub
    ''' <summary>
    ''' Clearing the search first fires txtsearch_TextChanged, which loads all banners. The category
    ''' load that follows then replaces that view.
    ''' </summary>
    Private Sub pictc_Click(ByVal sender As PictureBox, ByVal e As EventArgs)
        Try

            searchtxt.Text = ""
            LoadBanners(sender.Tag)
        Catch Ex As Exception
            MsgBox("Error:" & Ex.Message, MsgBoxStyle.Critical, "Invalid")
        End Try


    End Sub
    ''' <summary>
    ''' Empty text restores the full list. Searches of one or two characters leave the panel
    ''' unchanged; three or more filter it.
    ''' </summary>
    Private Sub txtsearch_TextChanged(sender As Object, e As EventArgs)
        If Isemptyol(searchtxt.Text) Then
            LoadBanners()
        Else
            If searchtxt.TextLength >= 3 Then LoadBanners(, searchtxt.Text)
        End If
    End Sub
    ''' <summary>
    ''' Sends usage figures as query-string values to runupdate.php and reads the licence state from
    ''' the reply. "OK" removes the stored expiry, and a reply containing "Error" shows NA. A reply
    ''' containing the product key carries an expiry date after the key. A reply containing
    ''' "Expired" marks the label red. It runs on the worker thread, once per session, and any
    ''' network failure is ignored. The "demo" user never reports.
    ''' </summary>
    Sub updstatWeb()
        If ActiveUserOL.userID = "demo" Then Exit Sub
        Dim isdebug As Boolean = System.Diagnostics.Debugger.IsAttached
        Dim mAppID As String = GetProdKey()
        Dim mAppName As String = ActiveUserOL.userID
        Dim myWebClient As New System.Net.WebClient
        Dim myQueryStringCollection As New System.Collections.Specialized.NameValueCollection()
        myQueryStringCollection.Add("App_id", mAppID)
        myQueryStringCollection.Add("App_Name", mAppName.ToString)
        myQueryStringCollection.Add("run_count", "-1")
        myQueryStringCollection.Add("sale_count", "0")
        myQueryStringCollection.Add("receipt_count", "0")
        myQueryStringCollection.Add("payment_count", "0")
        myQueryStringCollection.Add("order_count", "0")
        myQueryStringCollection.Add("prod_count", "0")

        myQueryStringCollection.Add("Co_Name", ActiveUserOL.user_Name)
        myQueryStringCollection.Add("pc_name", System.Net.Dns.GetHostName)

        myQueryStringCollection.Add("last_run_date", Format(Now, "yyyy-MM-dd HH:mm:ss"))
        myQueryStringCollection.Add("add1", " Ver:" & Getversion())
        myQueryStringCollection.Add("add2", "")
        myQueryStringCollection.Add("add3", "")
        myQueryStringCollection.Add("isRegd", "0")
        myWebClient.QueryString = myQueryStringCollection
        Try
            Dim mrespstr As String = myWebClient.DownloadString(webUrl & "/runupdate.php")

            If mrespstr.Trim.Equals("OK") Then
                RunSQLcmdOL(cnnConnect, "delete from serial where key_code like 'ExpDate' ")
                lblexp.Text = "Expiry : NA"
            ElseIf mrespstr.Contains("Error") Then
                lblexp.Text = "Expiry : NA"
            Else
                If mrespstr.Contains(mAppID) Then
                    Try
                        Dim mExpDatestr As String
                        ' Mid is 1-based, so with a 5-character product key the date text is read
                        ' from the 6th character onward and parsed with CDate.
                        mExpDatestr = Mid(mrespstr, mAppID.Length + 1)
                        If Not Functions.Isempty(mExpDatestr) Then
                            Dim mExpDate As Date = CDate(mExpDatestr)
                            Dim mkeydt As DataTable = GetDatatableOL("select key_value from serial where key_code like 'ExpDate'", cnnConnect)
                            ' The expiry is stored encrypted. The row is inserted if missing and
                            ' rewritten only when the encrypted value differs.
                            If mkeydt.Rows.Count = 0 Then
                                RunSQLcmdOL(cnnConnect, "insert into serial (key_code,key_value) values('ExpDate','" & Replace(Crypt_passOL(mExpDatestr), "'", "''") & "')")
                            ElseIf mkeydt.Rows(0)(0) <> Crypt_passOL(mExpDatestr) Then
                                RunSQLcmdOL(cnnConnect, "update serial set key_value='" & Replace(Crypt_passOL(mExpDatestr), "'", "''") & "' where key_code like 'ExpDate' ")
                            End If
                            mkeydt.Dispose()
                            ' Colour bands for expiry day X: after X is red, the 30 days up to and
                            ' including X are amber, and earlier dates are green.
                            If TodaysDt > mExpDate Then
                                lblexp.BackColor = Color.Red
                            ElseIf TodaysDt > DateAdd(DateInterval.Day, -30, mExpDate) Then
                                lblexp.BackColor = ColorTranslator.FromHtml("#FFAD5C")
                            Else
                                lblexp.BackColor = Color.Green
                            End If
                            lblexp.Text = "Exp:" & Format(mExpDate, "dd-MM-yyyy")
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCrLf & "Error updating R date, web response :" & mrespstr, MsgBoxStyle.Exclamation)
                    End Try

                ElseIf mrespstr.Contains("Expired") Then
                    MsgBox("Your Licence expired", MsgBoxStyle.Critical)
                    lblexp.Text = "Expired"
                    lblexp.BackColor = Color.Red

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds one hit for a website_id in favourites.xml beside the executable (with bin\Debug or
    ''' bin\Release stripped). On first use, the file is created from a two-column schema. Any error
    ''' jumps to label 1 and is reported.
    ''' </summary>
    Private Sub UpdateHit(ByVal mwebID As Integer)
        On Error GoTo 1
        ' A website_id of 0 is never recorded.
        If mwebID = 0 Then Exit Sub
        Dim filename As String = "favourites.xml"
        Dim dt As New DataTable("Favourites")
        Dim path As String = My.Application.Info.DirectoryPath
        path = path.Replace("\bin\Debug", "")
        path = path.Replace("\bin\Release", "")
        If Not My.Computer.FileSystem.FileExists(path & "\" & filename) Then
            dt.Columns.Add("website_id", Type.GetType("System.String"))
            dt.Columns.Add("Hits", Type.GetType("System.Int64"))
            dt.WriteXmlSchema(path & "\" & filename)
        Else
            dt.ReadXmlSchema(path & "\" & filename)
            dt.ReadXml(path & "\" & filename)
        End If
        ' website_id is a string column, so the filter value is quoted.
        Dim rows = dt.Select("website_id='" & mwebID.ToString & "'")
        If rows.Count > 0 Then
            If IsDBNull(rows(0)("Hits")) Then rows(0)("Hits") = 1 Else rows(0)("Hits") += 1
        Else
            Dim nr As DataRow = dt.NewRow
            nr("website_id") = mwebID.ToString
            nr("Hits") = 1
            dt.Rows.Add(nr)
        End If
        dt.AcceptChanges()
        dt.WriteXml(path & "\" & filename)
        Exit Sub
1:
        MsgBox("Error in hit update " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Returns in tarray up to 16 website_ids from favourites.xml, ordered by descending hit count.
    ''' A missing file leaves the array untouched.
    ''' </summary>
    Private Sub LoadHits(ByRef tarray() As String)
        Try
            Dim filename As String = "favourites.xml"
            Dim dt As New DataTable("Favourites")
            Dim path As String = My.Application.Info.DirectoryPath
            path = path.Replace("\bin\Debug", "")
            path = path.Replace("\bin\Release", "")
            If Not My.Computer.FileSystem.FileExists(path & "\" & filename) Then
                Exit Sub
            End If
            dt.ReadXmlSchema(path & "\" & filename)
            dt.ReadXml(path & "\" & filename)
            ' Values are copied into typed columns through Val, so sorting by Hits is numeric. For
            ' example, 10 ranks above 9, not below it as text would.
            Dim dtnew As New DataTable
            dtnew.Columns.Add("website_id", Type.GetType("System.Int32"))
            dtnew.Columns.Add("Hits", Type.GetType("System.Int64"))
            For Each mrow As DataRow In dt.Rows
                Dim nr As DataRow = dtnew.NewRow
                nr(0) = Val(mrow(0))
                nr(1) = Val(mrow(1))
                dtnew.Rows.Add(nr)
            Next
            dtnew.AcceptChanges()
            Dim myView As New DataView(dtnew)
            myView.Sort = "Hits Desc"
            Dim i As Integer = 0
            For i = 0 To myView.Count - 1
                tarray(i) = myView.Item(i).Row.Item(0).ToString
                ' Stops after index 15, so at most 16 IDs are written, which fits the 17-slot
                ' array from LoadBanners.
                If i >= 15 Then Exit For
            Next
            dtnew.Dispose()
            dt.Dispose()
            Exit Sub
        Catch
            MsgBox("Error in load hits " & Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Downloads the notification XML for the current user into dstempmess. DTDs are refused and no
    ''' external resolver is used. Unreadable XML leaves the dataset empty because its tables were
    ''' cleared first, and a network error's message goes to the marquee instead. The first run per
    ''' session also calls updstatWeb, and statrun stops later Timer2 refreshes from reporting
    ''' again.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim client As New Net.WebClient
            client.Encoding = System.Text.Encoding.UTF8
            Dim qstring As String = "userid=" & ActiveUserOL.userID.ToLower
            Try
                Dim respstr As String = client.DownloadString(webUrl & "/getnoti.php?" & qstring)
                dstempmess.Tables.Clear()
                Try
                    Dim sr As New StringReader(respstr)
                    Dim xsettings As New System.Xml.XmlReaderSettings()
                    xsettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                    xsettings.XmlResolver = Nothing
                    dstempmess.ReadXml(System.Xml.XmlReader.Create(sr, xsettings))
                Catch
                End Try

            Catch ex As Exception
                txtmarquee.Text = ex.Message
            End Try
            client.Dispose()
            Cursor = Cursors.Default
        Catch
        End Try
        If Not statrun Then updstatWeb()
        statrun = True
    End Sub

    ''' <summary>
    ''' Joins column 1 of each notification row with ".   " and appends 150 spaces as a gap before
    ''' the text repeats. The marquee timer restarts only when there is at least one message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        messagestring = ""
        Timer1.Enabled = False
        If dstempmess.Tables.Count = 0 Then Exit Sub
        If dstempmess.Tables(0).Rows.Count = 0 Then Exit Sub
        For Each streamrow As DataRow In dstempmess.Tables(0).Rows
            messagestring = messagestring & streamrow(1) & ".   "
        Next
        messagestring = messagestring & Space(150)
        messpos = 0
        messdowntime = Now
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tick shows part of messagestring ending near messpos and then advances it. Mid takes a
    ''' start and a length. At messpos 50, the start is 1 and 50 characters show. At messpos 150,
    ''' the start is 50 and the length is 150. Past the end, messpos returns to 0, and that tick
    ''' shows nothing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Dim startpos As Integer
            If messpos > messagestring.Length - 1 Then
                messpos = 0
            End If
            startpos = IIf(messpos > 100, messpos - 100, 1)
            txtmarquee.Text = Mid(messagestring, startpos, messpos)
            txtmarquee.Refresh()
            messpos += 1

        Catch
        End Try


    End Sub

    Private Sub btnclosemarq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclosemarq.Click
        Timer1.Enabled = False
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Refreshes the notifications periodically, but never while a fetch is still running.
    ''' Scrolling pauses until RunWorkerCompleted turns Timer1 back on.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If BackgroundWorker1.IsBusy Then Exit Sub
        Timer1.Enabled = False
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Reads a demo counter from HKCU\Software\SystemReflection, creating the subkey if needed. Val
    ''' turns the stored text into a number, with mdef used when the value is missing. On any error,
    ''' the message is shown and 0 is returned.
    ''' </summary>
    Public Function GetDemoHitCount(ByVal mkey As String, ByVal mdef As String) As Integer
        'mkey: key to search, mdef = default if not exists
        Dim rtnstr As Integer = 0
        Dim RKey As Microsoft.Win32.RegistryKey
        Dim Rpath As String = "Software"
        Dim Port_Append As String = "SystemReflection"

        Try
            RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Rpath & "\" & Port_Append, True)
            If RKey Is Nothing Then
                RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Rpath, True)
                RKey.CreateSubKey(Port_Append, Microsoft.Win32.RegistryKeyPermissionCheck.Default)
                RKey.Close()
                RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Rpath & "\" & Port_Append, True)
            End If
            rtnstr = Val(RKey.GetValue(mkey, mdef))
            RKey.Close()
        Catch ex As Exception
            MsgBox("Error : GetDemoHitCount =" & ex.Message, MsgBoxStyle.OkOnly)

        End Try
        Return rtnstr

    End Function
    ''' <summary>
    ''' Opens the subkey without creating it, so it relies on GetDemoHitCount having created it at
    ''' load in demo mode.
    ''' </summary>
    Public Sub SetDemoHitCount(ByVal mkey As String, ByVal mnewval As String)
        'sets / writes the entries in system registry for the application
        Dim RKey As Microsoft.Win32.RegistryKey
        Dim Port_Append As String = "SystemReflection"
        Dim RPath As String = "Software"

        RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RPath & "\" & Port_Append, True)
        RKey.SetValue(mkey, mnewval)
        RKey.Close()
    End Sub

    ''' <summary>
    ''' Users not on the "B" scheme get the billing window opened automatically once the main form
    ''' is visible.
    ''' </summary>
    Private Sub Frmmain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If ActiveUserOL.Scheme.Equals("B") Then
            Else
                openbillform()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.ToString, MsgBoxStyle.Critical, "Error form shown event")
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking pauses or resumes the scroll.
    ''' </summary>
    Private Sub txtmarquee_DoubleClick(sender As Object, e As EventArgs) Handles txtmarquee.DoubleClick
        Timer1.Enabled = Not Timer1.Enabled

    End Sub

    Private Sub txtmarquee_TextChanged(sender As Object, e As EventArgs) Handles txtmarquee.TextChanged

    End Sub

    Private Sub searchtxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles searchtxt.KeyPress
        ' Esc clears the search, and the resulting TextChanged reloads all banners.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            searchtxt.Text = ""
        End If
    End Sub

    Private Sub btnBill_Click(sender As Object, e As EventArgs) Handles btnBill.Click
        openbillform()
    End Sub
    ''' <summary>
    ''' Opens the billing MDI window. Demo sessions count against the billing limit, and the "B"
    ''' scheme is refused. When the accounts connection opens and no ADMIN user has is_updated set,
    ''' the admin must first create a password in frmusersetup. Exceptions from this sequence are
    ''' ignored.
    ''' </summary>
    Private Sub openbillform()
        If isDemoMode Then
            If DemoBillHits > MaxDemoBillHits Then
                MsgBox("Demo Hits over", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                DemoBillHits += 1
                SetDemoHitCount("InterBL", DemoBillHits.ToString)
            End If
        ElseIf ActiveUserOL.Scheme.Equals("B") Then
            MsgBox("Not Available in Basic Plan", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            If OpenConnection("") Then
                Dim mcount As Long = GetRecordCount("select * from users where user_id='ADMIN' and is_updated<>0  ")
                If mcount = 0 Then
                    frmusersetup.Hide()
                    frmusersetup.setUserType = 1
                    frmusersetup.lblhead.Text = "Create a new password to Login"
                    frmusersetup.ShowDialog()
                End If
            End If
            frmBillMDI.Show()
            frmBillMDI.BringToFront()
            frmBillMDI.Activate()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same gate and first-run admin password step as openbillform, but it counts against the
    ''' accounts limit, opens frmHome and has no exception handling.
    ''' </summary>
    Private Sub btnAcc_Click(sender As Object, e As EventArgs) Handles btnAcc.Click
        If isDemoMode Then
            If DemoAccHits > MaxDemoAccHits Then
                MsgBox("Demo Hits over", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                DemoAccHits += 1
                SetDemoHitCount("InterAc", DemoAccHits.ToString)
            End If
        ElseIf ActiveUserOL.Scheme.Equals("B") Then
            MsgBox("Not Available in Basic Plan", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If OpenConnection("") Then
            Dim mcount As Long = GetRecordCount("select * from users where user_id='ADMIN' and is_updated<>0  ")
            If mcount = 0 Then
                frmusersetup.Hide()
                frmusersetup.setUserType = 1
                frmusersetup.lblhead.Text = "Create a new password to Login"
                frmusersetup.ShowDialog()
            End If
        End If
        frmHome.Show()
        frmHome.BringToFront()

    End Sub
End Class
