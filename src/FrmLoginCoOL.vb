Imports System.Web
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports Microsoft.Win32
Imports System.Net.NetworkInformation
Imports System.Net
Public Class FrmLoginCoOL

    Private LoginOk As Boolean = False
    Private Tempcode As String

#Region "Event handlers"
    ''' <summary>
    ''' Clicking OK runs the same login routine as pressing Enter in the password box and clicking
    ''' the login label.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        LoginProcess()
    End Sub
    ''' <summary>
    ''' Demo credentials are tested first and checked against the web demo service, so they never
    ''' reach the account lookup. Every other login goes through UserCheckOL, then a
    ''' case-insensitive password match, then the registry save, the plan label and the local expiry
    ''' check, and finally the main form is shown. A failed attempt leaves this form open with focus
    ''' on the field to retype.
    ''' </summary>
    Private Sub LoginProcess()
        Me.Cursor = Cursors.WaitCursor
        ' Both fields are lowercased, so "DEMO" or "Demo" also take this path; with And, both
        ' comparisons are always evaluated.
        If PasswordTextBox.Text.ToLower.Equals("demo") And UsernameTextBox.Text.ToLower.Equals("demo") Then
            frmmain.lblUser.Text = "Demo User"
            ' When demologin returns False it has already shown any message, so the routine just
            ' restores the cursor and leaves the form open.
            If demologin() Then
                Me.Cursor = Cursors.Default
                ActiveUserOL.user_Name = "demo"
                ActiveUserOL.userID = "demo"
                isDemoMode = True
                Me.LoginOk = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                frmmain.Show()
                ' Exit Sub stops execution from falling through to the normal account lookup after
                ' the form has closed.
                Me.Close()
                Exit Sub
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If


        If UserCheckOL(UsernameTextBox.Text, "E", True) Then
            ' UserDetails is read here only after UserCheckOL returned True; both passwords are
            ' lowercased, so the letter case of the password is ignored.
            If PasswordTextBox.Text.ToLower = UserDetails.Password.ToLower Then
                Me.LoginOk = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' ActiveUserOL is replaced before its Scheme is read for the plan label below.
                ActiveUserOL = UserDetails
                Me.Cursor = Cursors.WaitCursor
                Me.Cursor = Cursors.Default
                ' The form is hidden rather than closed, so the expiry messages below appear
                ' without it and FormClosed does not run until the main form is up.
                Me.Hide()
                Dim regk As RegistryKey, regk1 As RegistryKey
                regk = Registry.CurrentUser
                ' HKCU\Econnect is opened writable; if it is missing it is created along with
                ' "username" and "pwd" subkeys, then reopened so SetValue has a writable handle.
                regk1 = regk.OpenSubKey("Econnect", True)
                If regk1 Is Nothing Then
                    regk.CreateSubKey(("Econnect")).Close()
                    regk1 = regk.OpenSubKey("Econnect", True)
                    regk1.CreateSubKey("username").Close()
                    regk1.CreateSubKey("pwd").Close()
                End If
                ' When the box is checked, the username and the Crypt_passOL result are stored as
                ' values on Econnect. When it is unchecked, both are blanked, so frmLogin_Load
                ' finds a zero-length username and skips the prefill.
                If chksaveuser.Checked Then
                    regk1.SetValue("username", UsernameTextBox.Text)
                    regk1.SetValue("pwd", Crypt_passOL(PasswordTextBox.Text))
                Else
                    regk1.SetValue("username", "")
                    regk1.SetValue("pwd", "")
                End If
                regk1.Close()
                Dim pric As String
                ' Scheme letters map to plan names: "S" to STANDARD, "P" to PREMIUM and "D" to
                ' STANDARD-D. Any other value, including lowercase letters because Equals is
                ' case-sensitive, keeps BASIC. For example, user "abc" with Scheme "D" shows "abc
                ' - STANDARD-D".
                pric = "BASIC"
                If ActiveUserOL.Scheme.Equals("S") Then
                    pric = "STANDARD"
                ElseIf ActiveUserOL.Scheme.Equals("P") Then
                    pric = "PREMIUM"
                ElseIf ActiveUserOL.Scheme.Equals("D") Then
                    pric = "STANDARD-D"
                End If
                frmmain.lblUser.Text = ActiveUserOL.userID & " - " & pric
                Try
                    ' getLocalExpiryDays falls back to 100 when no expiry row exists or reading
                    ' fails, so missing data passes this check.
                    Dim localexpdays As Integer = getLocalExpiryDays()

                    ' The whole expiry check is skipped while a debugger is attached.
                    If Not System.Diagnostics.Debugger.IsAttached Then
                        ' At zero or fewer days, frmmain.updstatWeb is called once and the value
                        ' is read again; if it is still zero or less, End terminates the process.
                        ' From 1 to 29 days only a warning is shown: an expiry 10 days away gives
                        ' "expires In 10 days".
                        If localexpdays <= 0 Then
                            Me.Cursor = Cursors.WaitCursor
                            frmmain.updstatWeb()
                            localexpdays = getLocalExpiryDays()
                            Me.Cursor = Cursors.Default
                            If localexpdays <= 0 Then
                                MsgBox("Your licence Is expired Or Not renewed" & vbNewLine & "For Subscription Contact 55 55 555 555 ", MsgBoxStyle.Critical, "Desk Connect login Error")
                                End
                            End If
                        ElseIf localexpdays < 30 Then
                            MsgBox("Your licence expires In " & localexpdays.ToString & " days" & vbNewLine & "For Subscription Contact 55 55 555 555 ", MsgBoxStyle.Exclamation, "Desk Connect login Error")
                        End If
                    End If
                Catch ex As Exception

                End Try


                ' DialogResult is already OK, so frmLogin_FormClosed skips the End that would
                ' otherwise quit the application.
                frmmain.Show()
                Me.Close()

            Else
                MsgBox("Incorrect User ID Or password......!" & vbNewLine & "Contact 55 55 555 555 ", MsgBoxStyle.Exclamation, "Login Failed")
                ' Focusing the password box triggers PasswordTextBox_GotFocus, which selects the
                ' text so the retry replaces it.
                PasswordTextBox.Focus()
            End If
        Else
            MsgBox("Incorrect USER ID Or Password......!", MsgBoxStyle.Exclamation, "Login Failed")
            UsernameTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reads the first key_value row for key_code 'ExpDate', decrypts it with Decrypt_passOL,
    ''' parses it with CDate and returns the calendar days from today to that date. An expiry 5 days
    ''' ahead gives 5, and yesterday gives -1. No row, a decryption failure or a parse failure
    ''' leaves the default of 100.
    ''' </summary>
    Private Function getLocalExpiryDays() As Integer

        getLocalExpiryDays = 100
        Try

            Dim lclexpdt As Date
            Dim lcldt As DataTable = GetDatatableOL("Select key_value from serial where key_code Like 'ExpDate'", cnnConnect)
            If lcldt.Rows.Count > 0 Then
                lclexpdt = CDate(CStr(Decrypt_passOL(CStr(lcldt.Rows(0).Item(0)))))
                getLocalExpiryDays = DateDiff(DateInterval.Day, Now.Date, lclexpdt)
            End If
            lcldt.Dispose()
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Sends App_id, App_Name (the typed username), pc_name and start_date as a GET query to
    ''' democheck.php. The result is True when the trimmed reply equals appID followed by "OK", or
    ''' when appID is the literal compared below. A reply containing "Error" or "Expir" shows a
    ''' message and returns False. Any other reply, or a request exception, also yields False.
    ''' </summary>
    Private Function demologin() As Boolean
        ' Nothing converts to False, which is what the caller gets if the outer Catch runs before
        ' Return.
        demologin = Nothing
        Me.Cursor = Cursors.WaitCursor

        Dim demoflag As Boolean = False
        Try
            Dim appID As String = GetProdKey()
            Dim appNme As String = UsernameTextBox.Text
            Dim wc As New WebClient()
            Dim postData As New System.Collections.Specialized.NameValueCollection
            postData.Add("App_id", appID)
            postData.Add("App_Name", appNme.ToString)
            postData.Add("pc_name", Dns.GetHostName)
            postData.Add("start_date", Format(Now(), "yyyy-MM-dd HH:mm:ss"))


            ' Assigning QueryString sends these pairs as URL parameters on DownloadString, unlike
            ' webExpiryCheck, which posts a form body.
            wc.QueryString = postData

            Try
                Dim result As String = wc.DownloadString(webUrl + "/democheck.php")
                If result.Trim.Equals(appID & "OK") Then
                    demoflag = True

                ElseIf result.Contains("Error") Then
                    MsgBox("Error: Login failed , " & result & vbNewLine & "Contact 55 55 555 555 ", MsgBoxStyle.Exclamation)
                    demoflag = False

                ElseIf appID = "APP_ID_PLACEHOLDER" Then
                    demoflag = True
                ElseIf result.Contains("Expir") Then
                    MsgBox("Error: Login failed , " & result & vbNewLine & "For Subscription Contact 55 55 555 555 ", MsgBoxStyle.Exclamation)
                    demoflag = False

                End If

            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Exclamation, "Login for Demo Failed")
                demoflag = False

            End Try
            wc.Dispose()
            Me.Cursor = Cursors.Default
            ' Scheme is set to "P" whatever demoflag holds, as long as this point is reached.
            ActiveUserOL.Scheme = "P"
            Return demoflag
        Catch
            Me.Cursor = Cursors.Default
        End Try

    End Function
    ''' <summary>
    ''' The connection is closed before DialogResult is set to Cancel; frmLogin_FormClosed then ends
    ''' the application.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cnnConnect.State = ConnectionState.Open Then cnnConnect.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub
    Private Sub UsernameTextBox_KeyPress(ByVal sender As Object,
       ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UsernameTextBox.KeyPress
        ' Enter in the username box moves to the password box, and setting Handled suppresses the
        ' key's default handling.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            PasswordTextBox.Focus()
        End If

    End Sub
    Private Sub PasswordTextBox_GotFocus(ByVal sender As Object,
       ByVal e As System.EventArgs) Handles PasswordTextBox.GotFocus
        PasswordTextBox.SelectAll()
    End Sub
    Private Sub PasswordTextBox_KeyPress(ByVal sender As Object,
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            LoginProcess()
        End If
    End Sub
    ''' <summary>
    ''' Any close without DialogResult OK, whether from cancel, PictureBox1 or the window's close
    ''' button, closes the connection and End terminates the program.
    ''' </summary>
    Private Sub frmLogin_FormClosed(ByVal sender As Object,
       ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' if login failled and program quits
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            If cnnConnect.State = ConnectionState.Open Then cnnConnect.Close()

            End
        End If
        Try
            MyBase.Dispose()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These settings force TLS 1.2 and raise the connection limit for the WebClient calls
            ' made later from this form; failures are ignored.
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        Catch ex As Exception

        End Try

        CenterScreen(Me)
        Me.lblVer.Text = "App Ver: " & Application.ProductVersion.ToString & vbNewLine & "DB  " & frmmain.Getversion()

        ActiveUserOL.userID = ""
        Dim hklm As RegistryKey, usr As RegistryKey
        hklm = Registry.CurrentUser
        usr = hklm.OpenSubKey("Econnect", True)
        If Not usr Is Nothing Then
            usr.Close()
            usr = hklm.OpenSubKey("Econnect", True)
            ' A saved login is prefilled only when the Econnect key exists and its stored username
            ' is non-empty; the save box is checked again so the next login keeps it.
            If usr.GetValue("username").ToString.Length > 0 Then
                UsernameTextBox.Text = usr.GetValue("username").ToString
                PasswordTextBox.Text = CStr(Decrypt_passOL(CStr(usr.GetValue("pwd"))))
                Me.chksaveuser.Checked = True
            End If
            usr.Close()
        End If
        Try
            Dim hostEntries As IPAddress() = Dns.GetHostEntry(Dns.GetHostName()).AddressList
            If hostEntries.Count > 0 Then
                For i As Integer = 0 To hostEntries.Length - 1
                    If hostEntries(i).ToString().Length < 16 Then
                        Me.lblip.Text = "Your IP :" & hostEntries(i).ToString
                        Exit For
                    End If
                Next
            End If
            ' This sits in the same Try as the host lookup, so a lookup exception leaves the App
            ' ID label unset.
            Me.lblappID.Text = "App ID: " & GetProdKey()
        Catch ex As Exception
        End Try


    End Sub
#End Region

    Private Sub PasswordTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles PasswordTextBox.KeyUp

        ' Up arrow moves focus to the previous control in reverse tab order.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ProcessTabKey(False)
        End If
    End Sub



    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Posts the same four fields URL-form-encoded to expirycheck.php. It returns False only when
    ''' the reply contains "Expired"; any other reply returns True. A request exception also returns
    ''' True, so network trouble never blocks.
    ''' </summary>
    Private Function webExpiryCheck() As Boolean
        webExpiryCheck = Nothing
        Me.Cursor = Cursors.WaitCursor

        Dim demoflag As Boolean = False
        Try
            Dim appID As String = GetProdKey()
            Dim appNme As String = UsernameTextBox.Text

            Dim postData As String
            postData = "App_id=" + appID + "&App_Name=" + appNme.ToString + "&pc_name=" + Dns.GetHostName + "&start_date=" + Format(Now(), "yyyy-MM-dd HH:mm:ss")
            Dim wc As New WebClient()

            wc.Headers("content-type") = "application/x-www-form-urlencoded"
            Try
                Dim result As String = wc.UploadString(webUrl + "/expirycheck.php", postData)
                If result.Contains("Expired") Then
                    MsgBox("Error: Login failed , " & result & vbNewLine & "For Subscription Contact 55 55 555 555 ", MsgBoxStyle.Exclamation)
                    demoflag = False

                Else
                    demoflag = True
                End If

            Catch excp As Exception
                demoflag = True

            End Try
            wc.Dispose()
            Me.Cursor = Cursors.Default
            Return demoflag
        Catch
            Me.Cursor = Cursors.Default
        End Try

    End Function

    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btndemo_Click(sender As Object, e As EventArgs) Handles btndemo.Click
        ' Unchecking the save box and filling in demo credentials make LoginProcess take the demo
        ' path.
        chksaveuser.Checked = False
        UsernameTextBox.Text = "demo"
        PasswordTextBox.Text = "demo"
        LoginProcess()
    End Sub

    Private Sub Buttonreg_Click(sender As Object, e As EventArgs) Handles Buttonreg.Click
        ' Each external link is opened by starting xdg-open with the quoted address as a single
        ' argument.
        System.Diagnostics.Process.Start("xdg-open", """http://bit.ly/3FGqdhq""")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The login form is hidden while the update dialog runs modally, then shown again after it
        ' closes.
        Me.Visible = False
        frmupdData.ShowDialog()
        Me.Visible = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start("xdg-open", """https://www.deskvendor.example/pricing-details/""")
    End Sub

    Private Sub bloglbl_Click(sender As Object, e As EventArgs) Handles bloglbl.Click
        System.Diagnostics.Process.Start("xdg-open", """https://www.deskvendor.example/category/blog/""")
    End Sub

    Private Sub Supportlbl_Click(sender As Object, e As EventArgs) Handles Supportlbl.Click
        System.Diagnostics.Process.Start("xdg-open", """https://api.whatsapp.com/send/?phone=915555555555&text=K_Desk_Live_Support""")
    End Sub

    Private Sub Registerlbl_Click(sender As Object, e As EventArgs) Handles Registerlbl.Click
        System.Diagnostics.Process.Start("xdg-open", """https://forms.gle/9cEv3j5bu4J5oEnn7""")
    End Sub

    Private Sub websitelbl_Click(sender As Object, e As EventArgs) Handles websitelbl.Click
        System.Diagnostics.Process.Start("xdg-open", """https://britevo.deskvendor.example/""")
    End Sub

    Private Sub Demolbl_Click(sender As Object, e As EventArgs) Handles Demolbl.Click
        ' Same behaviour as btndemo_Click: the login runs with demo credentials.
        chksaveuser.Checked = False
        UsernameTextBox.Text = "demo"
        PasswordTextBox.Text = "demo"
        LoginProcess()
    End Sub

    Private Sub updatelbl_Click(sender As Object, e As EventArgs) Handles updatelbl.Click
        Me.Visible = False
        frmupdData.ShowDialog()
        Me.Visible = True
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Closing here leaves DialogResult unset, so frmLogin_FormClosed ends the application.
        Me.Close()
    End Sub

    Private Sub loginLbl_Click(sender As Object, e As EventArgs) Handles loginLbl.Click
        ' The label acts as a second login button.
        LoginProcess()
    End Sub

    Private Sub Label1_Click_1(sender As Object, e As EventArgs) Handles Label1.Click
        System.Diagnostics.Process.Start("xdg-open", """https://docs.google.com/forms/d/e/1FAIpQLSeqaoPF1vvvA2RHrtikcILuWCuQTTS4OX_kya8IZtjNGJNfug/viewform""")

    End Sub

End Class
