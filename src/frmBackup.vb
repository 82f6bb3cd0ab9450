' Shows the configured backup locations and starts backups either locally or on the database
' server. Local backups go through AutoBackup: Button1 passes an empty string, and btnbakcust
' passes the folder picked with Button2. The server backup runs only for SQL Server providers. It
' sends a BACKUP DATABASE statement over cnnAcc, and the target folder is a path on the server
' machine.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.IO

Public Class frmBackup
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AutoBackup("")
    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        ' Each location is read from the BACKUP settings section; only Folder1 has a non-empty
        ' default.
        lblLocalfolder.Text = "Location 1 : " & GetMySetting("BACKUP", "Folder1", "C:\Backup", "", True, "S", "Backup folder 1")
        lblLocalfolder.Text = lblLocalfolder.Text & vbCrLf & "Location 2 : " & GetMySetting("BACKUP", "Folder2", "", "", True, "S", "Backup folder 2")
        lblLocalfolder.Text = lblLocalfolder.Text & vbCrLf & "Location 3 : " & GetMySetting("BACKUP", "Folder3", "", "", True, "S", "Backup folder 3")

        ' The server group is disabled when G_IsJet is true; the server button acts only for SQL
        ' Server providers anyway.
        If G_IsJet Then grpServerBkp.Enabled = False

        txtserverfolder.Text = GetMySetting("BACKUP", "Server", "D:\Backup", "", True, "S", "Backup folder on Server machine")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim rfolder As New FolderBrowserDialog
        rfolder.Description = "Select a folder to backup to "
        If rfolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = rfolder.SelectedPath
        End If
    End Sub

    Private Sub btnbakcust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbakcust.Click
        ' With this check, AutoBackup is never called from here with an empty custom folder.
        If Isempty(txtFolder.Text) Then
            MsgBox("Please Select a location for Backup", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        AutoBackup(txtFolder.Text)

    End Sub

    Private Sub btnBkpServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBkpServer.Click
        If Isempty(txtserverfolder.Text) Then
            MsgBox("Please Enter folder Name on Server", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' For any other provider, the click does nothing after the folder check and shows no
        ' message.
        If G_ProviderType.Contains("SQLSERVER") Then
            Dim Cmd As OleDbCommand
            Dim strBackup As String

            Dim Str1 As String = Format(TodaysDt, "ddd-")
            Str1 = Str1 & "-" & AssemblyName & "-" & ActiveCompany.Name & "-MSQL.SQL"
            strBackup = "BACKUP DATABASE " & G_DbName & " TO " & "DISK = '"
            ' Single quotes in the path are doubled so the SQL string literal stays intact, so
            ' D:\It's becomes D:\It''s; G_DbName is inserted unquoted.
            strBackup = strBackup & (txtserverfolder.Text.Trim & "\" & Str1).Replace("'", "''") & "'"

            Try
                Cmd = cnnAcc.CreateCommand
                Cmd.CommandText = strBackup
                ' Success only means the server accepted the statement, because the file is
                ' written on the server's disk; hence the message asks the user to check it.
                Cmd.ExecuteNonQuery()
                MsgBox("Instruction for Backup sent to server successfully" & _
                                 vbCrLf + "Please verify if backup file is created(check file date and size) after some time ", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Backup Failed......!" & ex.Message & vbCrLf & ex.Source, MsgBoxStyle.Critical)
            End Try

        End If
        G_AppPath.Replace("\", "-").Replace(":", "-")
    End Sub

End Class
