Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.Web
Public Class frmSubsExpiry
    Private mlastsyncedpcode As String
    Private reqLoaded As Boolean
    Dim dtRep As New DataTable
    Dim dtreqTemp As New DataTable
    Private isLoading As Boolean = False
    Dim mappID As String = GetProdKey()
    Dim WebCompID As Integer = 0
    Dim mwebcompcode As String = ""

    Private Sub frmSubsManage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    ''' <summary>
    ''' Centers the form and warns in the message box when webUrl is empty. It also forces TLS 1.2
    ''' for later web requests, and any exception from these settings is swallowed.
    ''' </summary>
    Private Sub frmReqSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Centerme(Me)
        CheckForIllegalCrossThreadCalls = False
        If Isempty(webUrl) Then
            rtxtmess.AppendText("Please update Url (web address) for synchronization")
        End If
        Try
            ' ServicePointManager settings are process-wide, so they also cover the WebClient
            ' request made later in DownloadList.
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Downloads subscription records as XML for muser and parses them into a DataSet. It then
    ''' reloads the local Users table into the grid and keeps only users with no record expiring
    ''' beyond the cutoff. Every early exit resets the cursor first.
    ''' </summary>
    Private Sub DownloadList(muser As String)
        If Isempty(webUrl) Then
            rtxtmess.AppendText("Please update Url (web address) for synchronization")
            Exit Sub
        End If
        rtxtmess.Text = "Connecting..."
        Cursor = Cursors.WaitCursor

        Dim wb As New WebClient
        Dim data As New System.Collections.Specialized.NameValueCollection
        data.Add("user_id", muser)

        ' The user id travels as a query-string parameter on the GET request.
        wb.QueryString = data
        Dim path As String
        Try
            path = wb.DownloadString(webUrl & "/pc_download_subs.php")
        Catch ex As Exception
            rtxtmess.AppendText("Error:" & ex.Message)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' An empty response ends the method with no message added.
        If Isempty(path) Then
            Cursor = Cursors.Default
            Exit Sub
        End If


        ' ReadXml infers the schema. The first table is expected to carry app_name and run_to_date
        ' columns.
        Dim source As New DataSet
        Try
            Dim reader As New StringReader(path)
            source.ReadXml(reader)
        Catch ex As Exception

            Cursor = Cursors.Default
            rtxtmess.AppendText("failed to parse data " & vbCr & ex.Message)
            Exit Sub
        End Try
        If source.Tables.Count = 0 Then
            Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If
        If source.Tables(0).Rows.Count = 0 Then
            Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If
        rtxtmess.AppendText("Processing...")
        ' Exp_Date is typed as Date so the Select filters below compare dates rather than text.
        source.Tables(0).Columns.Add("Exp_Date", GetType(Date))

        For Each dr1 As DataRow In source.Tables(0).Rows
            ' Rows with a null or empty run_to_date keep Exp_Date null, so they match neither
            ' filter below.
            If Not (IsDBNull(dr1("run_to_date")) Or Isempty(dr1("run_to_date"))) Then
                dr1("Exp_Date") = DateTime.ParseExact(dr1("run_to_date"), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

            End If


        Next
        isLoading = True
        dtreqTemp.Rows.Clear()
        dtreqTemp.DefaultView.RowFilter = ""
        ' The aliases rename the Notes columns for display. pkey is kept so a grid click can find
        ' its row in dtRep.
        dtRep = GetDatatableOL("Select User_ID,Notes2 as AgencyID ,User_NAME,Mobile,Scheme,PC_Count,Amount,Notes1 as PayInfo ,Notes3 as OtherInfo,pkey from Users  ", cnnConnect)
        dtRep.Columns.Add("Expiry", GetType(DateTime))
        ' Cutoff example: a server time of 1 March gives 16 March.
        Dim minexpdate As Date = DateAdd(DateInterval.Day, 15, GetServerDateTime)
        ' The loop walks backwards so that removing row r1 does not shift rows still to be
        ' visited.
        For r1 As Integer = dtRep.Rows.Count - 1 To 0 Step -1
            Dim dr1 As DataRow = dtRep.Rows(r1)
            ' A user with any record expiring after the cutoff is dropped, even if other records
            ' expire sooner. Example: records ending 10 March and 30 June, with a 16 March cutoff,
            ' remove the user.
            If source.Tables(0).Select("app_name='" & dr1("User_ID") & "' and Exp_Date > " & DateStr(minexpdate)).Length > 0 Then
                dtRep.Rows.Remove(dr1)
            Else
                Dim gotdatarows As DataRow()
                ' Otherwise Expiry takes the earliest run_to_date before the cutoff. Example: 5
                ' and 12 March give 5 March. Users with no such record stay with a null Expiry,
                ' and a date exactly equal to the cutoff matches neither filter.
                gotdatarows = source.Tables(0).Select("app_name='" & dr1("User_ID") & "' and Exp_Date < " & DateStr(minexpdate))
                For Each seldatarow In gotdatarows
                    If IsDBNull(dr1("Expiry")) Then
                        dr1("Expiry") = DateTime.ParseExact(seldatarow("run_to_date"), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                    Else
                        If dr1("Expiry") > DateTime.ParseExact(seldatarow("run_to_date"), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) Then
                            dr1("Expiry") = DateTime.ParseExact(seldatarow("run_to_date"), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                        End If
                    End If
                Next
            End If
        Next
        ' Clearing the columns before rebinding keeps generated columns and the button column from
        ' piling up across reloads.
        dgreq.Columns.Clear()
        dgreq.DataSource = dtRep
        dgreq.Columns("pkey").Visible = False
        dgreq.Columns("Amount").Width = 60
        dgreq.Columns("PC_Count").Width = 50
        'Whats app column 
        Dim btnWA As New DataGridViewImageColumn
        btnWA.HeaderText = "WhatsApp"
        btnWA.Name = "btnWA"
        btnWA.Image = My.Resources.Resources.wa1
        ' Index 10 puts the button between the pkey column and the added Expiry column.
        dgreq.Columns.Insert(10, btnWA)
        btnWA.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


        rtxtmess.AppendText("Finished...")

        isLoading = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Header cells have negative indices and are ignored. A click in the WhatsApp column builds a
    ''' reminder from that row's data.
    ''' </summary>
    Private Sub dgreq_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgreq.CellClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        If dgreq.Columns(e.ColumnIndex).Name = "btnWA" Then
            ' DataGridView column-name lookup ignores case, so "pKey" finds the pkey column.
            Dim mkey As String = dgreq.Rows(e.RowIndex).Cells("pKey").Value.ToString
            If Isempty(mkey) Then
                Exit Sub
            End If

            Dim dr1 As DataRow()
            ' The key is placed in the filter unquoted, so this assumes a numeric pkey.
            dr1 = dtRep.Select("pkey =" & mkey)
            If dr1.Length > 0 Then

                Dim printmess As String
                ' The message template holds the placeholders <name>, <UserID>, <expirydate> and
                ' <Amount>, which are replaced below.
                printmess = "സോഫ്റ്റ്‌വെയർ ഉപയോഗം സംബന്ധിച്ച് കാലാവധി മുന്നറിയിപ്പ്:- " + vbCrLf + "പ്രിയപ്പെട്ട  <name> " +
                "താങ്കളുടെ കണക്ട് സോഫ്റ്റ്‌വെയർ സബ്സ്ക്രിപ്‌ഷൻ  (User ID : <UserID>) " +
                "കാലാവധി <expirydate> അവസാനിക്കുകയാണ്. ആയതിനാൽ " +
                "വാർഷിക സബ്സ്ക്രിപ്‌ഷൻ തുകയായ  ₹ <Amount> ഉടൻ 9000000000 എന്ന നമ്പറിലേക്ക്" +
                " UPI ആയോ അല്ലെങ്കിൽ ഞങ്ങളുടെ ബാങ്ക് അക്കൗന്റിൽ ട്രാൻസ്ഫർ ചെയ്ത് സ്ക്രീൻ ഷോട്ട് " +
                "ഈ നമ്പറിൽ അയച്ച് തരേണ്ടതാണ്." +
                "സബ്സ്ക്രിപ്ഷൻ പുതുക്കാത്ത പക്ഷം താങ്കൾക്കുള്ള സോഫ്റ്റ്‌വെയർ " +
                "&സപ്പോർട്ട് സേവനങ്ങൾ ലഭ്യമാവുന്നതല്ല .കൂടുതൽ വിവരങ്ങൾക്ക്  താഴെ  നൽകിയ " +
                " ഓഫീസുമായോ    വാട്ട്സ്ആപ്പ്   നമ്പറിലോ  ബന്ധപ്പെടുക:-" & vbCrLf
                printmess = printmess.Replace("<name>", dr1(0)("User_NAME"))
                printmess = printmess.Replace("<UserID>", dr1(0)("User_ID"))
                ' A user with no matching record shows dashes instead of a date.
                If IsDBNull(dr1(0)("Expiry")) Then
                    printmess = printmess.Replace("<expirydate>", "----")
                Else
                    printmess = printmess.Replace("<expirydate>", Format(dr1(0)("Expiry"), DateFormat))
                End If
                printmess = printmess.Replace("<Amount>", Format(dr1(0)("Amount"), Amountformat))
                ' The contact footer is appended only after every placeholder has been replaced.
                printmess = printmess & "SAMPLE SERVICE CENTRE (UNDER CSC-GOVT.OF INDIA)" + vbCrLf
                printmess = printmess & "OPP.BUS STAND,MAIN ROAD,SAMPLETOWN" & vbCrLf
                printmess = printmess & "9000000000|support@service-centre.example|service-centre.example"
                ' The URL-encoded copy feeds the text parameter, while the plain copy goes to the
                ' clipboard for pasting.
                Dim encryptedText As String = HttpUtility.UrlEncode(printmess)
                Clipboard.SetData(DataFormats.Text, printmess)
                Process.Start("xdg-open", """whatsapp://send?phone=91" & dr1(0)("Mobile").ToString.Trim & """")
                Process.Start("xdg-open", """whatsapp://send?phone=91" & dr1(0)("Mobile").ToString.Trim & "&text=" & encryptedText & """")


            End If

        End If
    End Sub

    ''' <summary>
    ''' Colors the Expiry cell red when the date is before today and yellow otherwise, and leaves
    ''' null dates unstyled. It compares against local Now, whereas the list cutoff used server
    ''' time.
    ''' </summary>
    Private Sub dgReq_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgreq.CellFormatting
        If dgreq.Columns(e.ColumnIndex).Name.ToLower = "expiry" Then


            If Not IsDBNull(dgreq.Rows(e.RowIndex).Cells("Expiry").Value) Then
                If dgreq.Rows(e.RowIndex).Cells("Expiry").Value < Now.Date Then
                    e.CellStyle.BackColor = Color.Red
                Else
                    e.CellStyle.BackColor = Color.Yellow

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes an empty user id to the download request.
    ''' </summary>
    Private Sub btnall_Click(sender As Object, e As EventArgs) Handles btnall.Click
        DownloadList("")
    End Sub

    ''' <summary>
    ''' The image column is hidden during the export and shown again afterwards.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim hasWA As Boolean = dgreq.Columns.Contains("btnWA")
        If hasWA Then dgreq.Columns("btnWA").Visible = False
        ExporttoExcelDG("Expiry List - Subscriptions", dgreq, 0)
        If hasWA Then dgreq.Columns("btnWA").Visible = True
    End Sub

End Class
