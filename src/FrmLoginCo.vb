''' <summary>
''' Sign-in to the accounts company. frmHome shows it while no user is signed in; a good ID and
''' password from the Users table become ActiveUser, and the company details are loaded.
''' </summary>
Public Class FrmLoginCo

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        If Not UserCheck(UsernameTextBox.Text.Trim, "E") Then
            UsernameTextBox.Focus()
            Exit Sub
        End If
        If PasswordTextBox.Text <> UserDetails.Password Then
            MsgBox("Invalid Password", MsgBoxStyle.Exclamation)
            PasswordTextBox.Focus()
            Exit Sub
        End If
        ActiveUser = UserDetails
        frmHome.ToolStripStatusLabel4.Text = "User : " & ActiveUser.user_Name
        PasswordTextBox.Text = ""
        Me.Hide()
        LoadCoInfo()
        Me.Close()
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
        ' Without a user the accounts window has nothing to offer, so it closes too.
        If ActiveUser.userID = "" Then frmHome.Close()
    End Sub

    Private Sub FrmLoginCo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Me.ActiveControl Is PasswordTextBox Then OK.PerformClick() Else Me.ProcessTabKey(True)
        End If
    End Sub
End Class
