' Main MDI window of the accounting program. On load it styles the MDI client area and the
' toolbar, clears the logged-in user and opens the database connection. It asks for a login
' whenever it is activated or shown without a user. Each toolbar button checks permission, through
' CheckUserAccess or the admin flag, and then shows a child form inside this window. Closing runs
' in two phases: FormClosing closes the dashboard and may back up the data while the connection is
' still open, then FormClosed clears the user state and releases the form.
Imports System.Windows
Imports System.Windows.Forms
Imports ADODB

Public Class frmHome
#Region " Form Events "
    ''' <summary>
    ''' Handles both Activated and Shown, so the login form is shown again each time this window
    ''' regains focus while userID is empty. With any non-empty ID, nothing happens.
    ''' </summary>
    Private Sub frmHome_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        If ActiveUser.userID = "" Then
            FrmLoginCo.Show()
        End If
    End Sub
    ''' <summary>
    ''' Resets the same three user fields that Load clears, so no identity outlives the window. It
    ''' then disposes the form and forces a garbage collection, waiting for pending finalizers
    ''' before returning.
    ''' </summary>
    Private Sub frmHome_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ActiveUser.userID = ""
        ActiveUser.user_Name = ""
        ActiveUser.IsAdmin = False
        Me.Dispose()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub


    ''' <summary>
    ''' Runs before FormClosed, while the connection can still be open. Nothing here sets e.Cancel,
    ''' so the window closes whatever the backup outcome.
    ''' </summary>
    Private Sub frmHome_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If frmDashBoard.Visible Then
            frmDashBoard.Close()
        End If
        ' Backup is skipped when the connection is not open or a debugger is attached, so closing
        ' during an IDE session never prompts or backs up.
        If cnnAcc.State = ConnectionState.Open And Debugger.IsAttached = False Then

            Try
                ' The setting defaults to "Yes". Because of ToUpper, "yes" in any letter case
                ' enables backup on exit, and any other value disables it.
                If GetMySetting("BACKUP", "AUTOBACKUP", "Yes", "Yes;No", True, "S", "Automatic Backup Enabled").ToUpper = "YES" Then
                    ' Hours is the whole hour of the clock. From 18:00 onward the backup runs
                    ' without asking; at 17:59 Hours is 17, so the user is asked instead.
                    If Now.TimeOfDay.Hours > 17 Then
                        AutoBackup("")
                        frmProgress.Close()
                    Else
                        PatchMsgBox({"Backup", "Exit"})
                        ' Answering No exits without a backup.
                        If MsgBox("Backup Data  before Exiting", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Backup") = MsgBoxResult.Yes Then
                            AutoBackup("")
                            frmProgress.Close()
                        End If

                    End If
                End If
            Catch ex As Exception
                ' A failure in the settings read or the backup is only reported, and the close
                ' goes on.
                MessageBox.Show("Error in backup" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK)
            End Try
        End If
    End Sub
    Private Sub frmHome_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The MDI client is the container that fills the form and hosts the child windows. Finding
        ' it by type among the form's controls is how its background is reached.
        For Each c As Control In Me.Controls
            If TypeOf c Is MdiClient Then
                Dim client As MdiClient = CType(c, MdiClient)
                client.BackgroundImage = My.Resources.accbkg
                client.BackgroundImageLayout = ImageLayout.Center
                client.BackColor = Color.FromArgb(1, 57, 150)
            End If
        Next
        ' Buttons are colored in four groups, each group sharing one G_tbrbtncolor value, so a
        ' group's color is changed in one place.
        tsReceipts.BackColor = G_tbrbtncolor1
        tsPayments.BackColor = G_tbrbtncolor1
        tsJournal.BackColor = G_tbrbtncolor1
        tsChequeClear.BackColor = G_tbrbtncolor1

        tsAccounts.BackColor = G_tbrbtncolor2

        tsgraph.BackColor = G_tbrbtncolor3
        tsbalrep.BackColor = G_tbrbtncolor3
        tsDB.BackColor = G_tbrbtncolor3
        tsDSum.BackColor = G_tbrbtncolor3
        tsRepRec.BackColor = G_tbrbtncolor3
        tsRepPay.BackColor = G_tbrbtncolor3

        tsBackup.BackColor = G_tbrbtncolor4
        tsUsers.BackColor = G_tbrbtncolor4
        tsSettings.BackColor = G_tbrbtncolor4

        ' Starts with no user, so the Activated/Shown handler brings up the login form.
        ActiveUser.userID = ""
        ActiveUser.user_Name = ""
        ActiveUser.IsAdmin = False
        ActiveCompany.MaxfreeEntryCount = 250
        G_AppPath = My.Application.Info.DirectoryPath
        ' Removes the build output folder so the path points at the project folder when run from
        ' the IDE. For example, "...\BriteVo\bin\x86\Debug" becomes "...\BriteVo". Replace is
        ' case-sensitive and matches anywhere in the path.
        G_AppPath = G_AppPath.Replace("\bin\Debug", "")
        G_AppPath = G_AppPath.Replace("\bin\Release", "")
        G_AppPath = G_AppPath.Replace("\bin\x86\Release", "")
        G_AppPath = G_AppPath.Replace("\bin\x86\Debug", "")
        ' Called last, once G_AppPath has its final value.
        OpenConnection("")
    End Sub
    ''' <summary>
    ''' Only admins get the dialog; clicks from other users are ignored silently.
    ''' </summary>
    Private Sub CompanyInfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If ActiveUser.IsAdmin Then
            frmmyinfo.ShowDialog()
        End If

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If ActiveUser.IsAdmin Then
            frmprintsetup.ShowDialog()
        End If
    End Sub

    Private Sub UsersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs the query on cnnAcc and returns the first column of the first row as a Long. An empty
    ''' result or a DBNull value gives 0, so a SUM over no rows, which yields NULL, returns 0
    ''' instead of failing the conversion.
    ''' </summary>
    Private Function GetRecCount(ByVal mQry As String) As Long
        Dim mDt As DataTable = GetDatatable(mQry, cnnAcc)
        GetRecCount = 0
        If mDt.Rows.Count > 0 Then
            GetRecCount = IIf(IsDBNull(mDt.Rows(0)(0)), 0, mDt.Rows(0)(0))
        End If
        mDt.Dispose()
    End Function

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmBackup.ShowDialog()
    End Sub

    Private Sub RemoveDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Equals is an ordinal, case-sensitive comparison, so only the exact ID "DEVUSER" opens
        ' the window; "devuser" does not.
        If ActiveUser.userID.Equals("DEVUSER") Then
            frmRemoveData.Show()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other buttons, this one builds a new frmReceipt on every click, so several
    ''' receipt windows can be open at once. The other buttons reuse one default instance each, and
    ''' a repeat click only brings that instance forward.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsReceipts.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Receipts", "View", False) = True Then
            Dim f As New frmReceipt
            ' Kept hidden while MdiParent is set, so the form becomes a child before it is ever
            ' shown, in the order the Payments handler explains.
            f.Hide()
            f.MdiParent = Me
            f.Show()
            f.BringToFront()
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPayments.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Payments", "View", False) = True Then
            ' Made a child here, before it shows: Mono keeps painting a window that was reparented
            ' in its own Load after that form is closed, and the error ends the whole program.
            frmPayment.MdiParent = Me
            frmPayment.Show()
            frmPayment.BringToFront()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAccounts.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Accounts", "View", False) = True Then
            frmAccounts.MdiParent = Me
            frmAccounts.Show()
            frmAccounts.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Each report button follows one pattern. The module name and TodaysDt go to CheckUserAccess
    ''' with the "View" right, and only a True result attaches the default form instance to this
    ''' window and shows it.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsLedger.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Ledger", "View", False) = True Then
            frmRepLedger.MdiParent = Me
            frmRepLedger.Show()
            frmRepLedger.BringToFront()
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPL.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Report-Profit", "View", False) = True Then
            FrmAccRepPL.MdiParent = Me
            FrmAccRepPL.Show()
            FrmAccRepPL.BringToFront()
        End If
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTB.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Report-TB", "View", False) = True Then
            FrmAccRepTB.MdiParent = Me
            FrmAccRepTB.Show()
            FrmAccRepTB.BringToFront()

        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsDB.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Daybook", "View", False) = True Then
            FrmRepDaybook.MdiParent = Me
            FrmRepDaybook.Show()
            FrmRepDaybook.BringToFront()
        End If
    End Sub


    Private Sub GeneralSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub tsJournal_Click(sender As Object, e As EventArgs) Handles tsJournal.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Journal", "View", False) = True Then
            frmJournal.MdiParent = Me
            frmJournal.Show()
            frmJournal.BringToFront()
        End If
    End Sub

    Private Sub tsChequeClear_Click(sender As Object, e As EventArgs) Handles tsChequeClear.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Cheque Clearing", "View", False) = True Then
            FrmChequeClear.MdiParent = Me
            FrmChequeClear.Show()
            FrmChequeClear.BringToFront()
        End If
    End Sub

    Private Sub tsRepPay_Click(sender As Object, e As EventArgs) Handles tsRepPay.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Payments", "View", False) = True Then
            frmRepPay.MdiParent = Me
            frmRepPay.Show()
            frmRepPay.BringToFront()
        End If

    End Sub
    Private Sub tsRepRec_Click(sender As Object, e As EventArgs) Handles tsRepRec.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Receipts", "View", False) = True Then
            frmRepRecs.MdiParent = Me
            frmRepRecs.Show()
            frmRepRecs.BringToFront()
        End If
    End Sub
    Private Sub tsDSum_Click(sender As Object, e As EventArgs) Handles tsDSum.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-DaySum", "View", False) = True Then
            FrmAccRepDaySum.MdiParent = Me
            FrmAccRepDaySum.Show()
            FrmAccRepDaySum.BringToFront()
        End If
    End Sub
    Private Sub tsBS_Click(sender As Object, e As EventArgs) Handles tsBS.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-BSheet", "View", False) = True Then
            FrmAccRepBS.MdiParent = Me
            FrmAccRepBS.Show()
            FrmAccRepBS.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Users and Settings are gated on the admin flag alone, not on CheckUserAccess.
    ''' </summary>
    Private Sub tsUsers_Click(sender As Object, e As EventArgs) Handles tsUsers.Click
        If ActiveUser.IsAdmin = True Then
            FrmUsersAcc.MdiParent = Me
            FrmUsersAcc.Show()
            FrmUsersAcc.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Opened modally and without any access check, the same as the Backup menu item.
    ''' </summary>
    Private Sub tsBackup_Click(sender As Object, e As EventArgs) Handles tsBackup.Click
        frmBackup.ShowDialog()
    End Sub

    Private Sub tsSettings_Click(sender As Object, e As EventArgs) Handles tsSettings.Click
        If ActiveUser.IsAdmin Then
            frmSettings.MdiParent = Me
            frmSettings.Show()
            frmSettings.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' The dashboard is not brought to front here. FormClosing closes it separately if it is still
    ''' visible when the main window exits.
    ''' </summary>
    Private Sub tsgraph_Click(sender As Object, e As EventArgs) Handles tsgraph.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Graph", "View", False) = True Then
            frmDashBoard.MdiParent = Me
            frmDashBoard.Show()
        End If
        
    End Sub

    Private Sub tsbalrep_Click(sender As Object, e As EventArgs) Handles tsbalrep.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Reports-Balance", "View", False) = True Then
            FrmAccRepBal.MdiParent = Me
            FrmAccRepBal.Show()
            FrmAccRepBal.BringToFront()
        End If
        
    End Sub

    ''' <summary>
    ''' Reassigns the background image and centered layout after every resize. The back color set in
    ''' Load is not touched here.
    ''' </summary>
    Private Sub frmHome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        For Each c As Control In Me.Controls
            If TypeOf c Is MdiClient Then
                Dim client As MdiClient = CType(c, MdiClient)
                client.BackgroundImage = My.Resources.accbkg
                client.BackgroundImageLayout = ImageLayout.Center
            End If
        Next
    End Sub

#End Region


End Class
