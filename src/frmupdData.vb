Imports System.IO
Imports System.Net


Public Class frmupdData

    ''' <summary>
    ''' Cancel button: reports Cancel to the code that opened this form as a dialog, then closes the
    ''' form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Downloads eskdata.zip from webUrl &amp; "/data/" into tempupd\newdata.zip, extracts it,
    ''' installs functions.dll and records today as the last update date.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim downUrl = webUrl & "/data/"
        Dim txt = "eskdata.zip"

        Dim uri As String
        Dim client As New WebClient
        Dim file1 As String
        uri = downUrl & txt
        file1 = G_AppFolder & "\tempupd\" & "newdata.zip"
        If My.Computer.FileSystem.DirectoryExists(G_AppFolder & "\tempupd\") = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(G_AppFolder & "\tempupd\")
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Error creating temp directory", MsgBoxStyle.Exclamation)
            End Try
        End If
        ' A leftover archive from an earlier run is removed first; if that fails, the update stops
        ' here.
        If My.Computer.FileSystem.FileExists(file1) = True Then
            Try
                My.Computer.FileSystem.DeleteFile(file1)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Error deleting old file ", MsgBoxStyle.Exclamation)
                client.Dispose()
                Exit Sub
            End Try
        End If
        Try
            ' DownloadFile blocks the UI thread, so the label and form are repainted before the
            ' download starts.
            Label1.Text = "Downloading , please wait..."
            Label1.Refresh()
            Me.Refresh()
            client.DownloadFile(uri, file1)
            If My.Computer.FileSystem.FileExists(file1) = True Then
                UnZipNCopy(file1)
            End If
            ' Saved as an eight-digit year, month, day string.
            SetRegistryKeyOL("lastupddate", Format(Now(), "yyyyMMdd"))
            Me.Close()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Any failure in the download, extraction or copy ends here, leaving the form open for
            ' another try.
            Me.Cursor = Cursors.Default
            Label1.Text = "Error in download"
            MsgBox("Error:" & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            client.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Extracts every zip item into tempupd through the Windows Shell, waits until functions.dll is
    ''' readable, then overwrites G_AppFolder\functions.dll with it.
    ''' </summary>
    Sub UnZipNCopy(ByVal inputZip As String)
        Dim objShell
        objShell = CreateObject("Shell.Application")
        Dim Folder As String = G_AppFolder & "\tempupd"
        System.IO.Directory.CreateDirectory(Folder)
        Dim src = objShell.NameSpace(Folder)
        Dim dst = objShell.NameSpace(inputZip)
        Dim rfile = Folder & "\functions.dll"
        ' Removing the previously extracted copy lets the wait loop below see only the newly
        ' extracted file.
        If My.Computer.FileSystem.FileExists(rfile) = True Then My.Computer.FileSystem.DeleteFile(rfile)
        ' The shell may return before the files are written, hence the polling below; flag 4 hides
        ' the progress dialog.
        src.CopyHere(dst.Items, 4)
        Dim waited = 0
        ' Checks every 100 ms, up to 600 times (about 60 seconds).
        Do While waited < 600
            Try
                If File.Exists(rfile) Then
                    ' An exclusive open succeeds only once no other process holds the file; an
                    ' IOException means check again.
                    Using fs = File.Open(rfile, FileMode.Open, FileAccess.Read, FileShare.None)
                    End Using
                    Exit Do
                End If
            Catch ex As IOException
            End Try
            Threading.Thread.Sleep(100)
            waited += 1
        Loop
        Dim dfile = G_AppFolder & "\functions.dll"
        Try
            My.Computer.FileSystem.CopyFile(rfile, dfile, True)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Error copying downloaded to file to applicaiton folder : " & ex.Message)
            ' Rethrown so Button1_Click reports the error and skips saving the update date.
            Throw
        End Try
    End Sub

    Private Sub frmupdData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Forces TLS 1.2 for the download; errors are ignored so the form still loads.
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        Catch ex As Exception

        End Try
    End Sub
End Class
