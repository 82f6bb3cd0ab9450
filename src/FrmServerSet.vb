''' <summary>
''' Lets the user choose between keeping the application's data locally and pointing it at a shared
''' folder on another machine. On load it checks for ServerPath.ini in the application folder; if
''' the file is there, it selects the network option and shows the stored path. Apply then either
''' deletes that file and makes sure a local Data\P01Accounts.mdb exists, or checks the chosen
''' folder and writes its path to ServerPath.ini. myAppPath is set in Load and read by Apply, so
''' Load has to run before Apply is clicked.
''' </summary>
Public Class FrmServerSet
    Dim myAppPath As String

    Private Sub btnbakcust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbakcust.Click
        If RadioButton1.Checked Then
            ' Deleting ServerPath.ini switches back to local mode, because Load treats the file's
            ' presence as a network setup.
            If My.Computer.FileSystem.FileExists(Me.myAppPath & "\ServerPath.ini") Then
                My.Computer.FileSystem.DeleteFile(Me.myAppPath & "\ServerPath.ini")
            End If
            If Not (My.Computer.FileSystem.DirectoryExists(G_AppFolder & "\Data")) Then
                My.Computer.FileSystem.CreateDirectory(G_AppFolder & "\Data")
            End If
            ' The database is copied from the AccStruct.mdb template only when it is missing, so
            ' existing local data is not replaced.
            If Not (My.Computer.FileSystem.FileExists(G_AppFolder & "\Data\P01Accounts.mdb")) Then
                If Not (My.Computer.FileSystem.FileExists(G_AppFolder & "\AccStruct.mdb")) Then
                    MsgBox("AccStruct.mdb missing", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                My.Computer.FileSystem.CopyFile(G_AppFolder & "\AccStruct.mdb", G_AppFolder & "\Data\P01Accounts.mdb")

            End If

            MsgBox("Configuration saved, please try restarting the application", MsgBoxStyle.Information)
            Me.Close()
        Else
            If Isempty(txtFolder.Text) Then
                MsgBox("Please select a valid network location", MsgBoxStyle.Information)
                Exit Sub
            End If

            txtFolder.Text = txtFolder.Text.Trim()
            ' One trailing backslash is removed so that appending "\Data" does not create a double
            ' separator. For example, "\\srv\App\ " is trimmed to "\\srv\App\" and then becomes
            ' "\\srv\App".
            If Mid(txtFolder.Text, txtFolder.TextLength, 1) = "\" Then
                txtFolder.Text = Mid(txtFolder.Text, 1, txtFolder.TextLength - 1)

            End If
            ' The folder is accepted only if both the Data subfolder and AccStruct.mdb exist
            ' there. Because this uses And rather than AndAlso, both checks always run.
            If Not (My.Computer.FileSystem.DirectoryExists(txtFolder.Text & "\Data") And My.Computer.FileSystem.FileExists(txtFolder.Text & "\AccStruct.mdb")) Then
                MsgBox("The selected folder seems to be Incorrect", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            'test write access
            Dim mystreamtest As System.IO.StreamWriter
            Try
                ' Creating test.txt in the shared folder checks write access before the path is
                ' saved.
                mystreamtest = New System.IO.StreamWriter(txtFolder.Text & "\test.txt")
                mystreamtest.Write("Write test")
                mystreamtest.Close()
            Catch ex As Exception
                MsgBox("You should have write permission on this folder, Share this with full permission on server system", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try


            Dim myStreamW As System.IO.StreamWriter = Nothing

            Try
                myStreamW = New System.IO.StreamWriter(Me.myAppPath & "\ServerPath.ini")
                ' Write adds no newline, so Load's ReadToEnd gets back exactly this path.
                myStreamW.Write(txtFolder.Text)
                myStreamW.Close()
                ' OK tells the caller that a network path was saved.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                MsgBox("Configuration saved, please try restarting the application", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Update failed ->" & ex.Message, MsgBoxStyle.Critical)

            End Try

            ' This second Close releases the file if writing failed after it was opened. If the
            ' StreamWriter was never created, myStreamW is Nothing and the resulting exception is
            ' ignored.
            Try
                myStreamW.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fb As New System.Windows.Forms.FolderBrowserDialog
        fb.Description = "Select the Shared folder containing Application on the server system "

        If fb.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = fb.SelectedPath
        End If
    End Sub


    Private Sub FrmServerSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Label1.Text = "Instructions for connecting to server:" & vbCrLf
        Label1.Text = Label1.Text & vbCrLf & "  1.On the Main computer, share the folder where this application is installed with full control permission including change/write over the network."
        Label1.Text = Label1.Text & vbCrLf & "  2.Select this shared folder from this computer by clicking the button below and click Appy"
        'check if already on a network setup
        Me.myAppPath = G_AppFolder
        If My.Computer.FileSystem.FileExists(Me.myAppPath & "\ServerPath.ini") Then
            Try
                Using myStreamR = New System.IO.StreamReader(Me.myAppPath & "\ServerPath.ini")
                    Me.txtFolder.Text = myStreamR.ReadToEnd()
                End Using
                ' A readable ServerPath.ini means a network setup exists, so the network option is
                ' selected.
                Me.RadioButton2.Checked = True
                Me.RadioButton1.Checked = False
            Catch ex As Exception
                MsgBox("The file could not be read:" & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub


    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        ' The folder controls are enabled only while the network option is chosen.
        Me.GroupBox1.Enabled = Me.RadioButton2.Checked
    End Sub
End Class
