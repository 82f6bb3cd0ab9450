''' <summary>
''' Login to the billing module against the users of the accounts database. frmBillMDI shows it
''' while BillUser is empty.
''' </summary>
Public Class frmBillLogin

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' OpenBillDB runs before the user lookup on every OK click.
        OpenBillDB()
        ' The user must pass UserCheck and the password must match. Both sides are lower-cased
        ' before the comparison, so "Abc" matches "aBC".
        If UserCheck(UsernameTextBox.Text, "E", True) AndAlso PasswordTextBox.Text.ToLower = UserDetails.Password.ToLower Then
            ActiveUserBill = UserDetails
            ' Setting BillUser lets frmBillMDI stop asking for a login, and frmBilling.SaveEntry
            ' refuses to save while BillUser is empty.
            frmBillMDI.BillUser = ActiveUserBill.userID
            RegisterLogin(ActiveUserBill.userID, True)
            Frmmain.billLoggedIn = True
            Me.Close()
        Else
            MsgBox("Incorrect USER ID Or Password......!", MsgBoxStyle.Exclamation, "Login Failed")
            UsernameTextBox.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub UsernameTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UsernameTextBox.KeyPress
        ' Enter in the user box moves to the password box; Handled stops the key from going on to
        ' the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        ' Enter in the password box submits the form as if OK had been clicked.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            OK.PerformClick()
        End If
    End Sub

    Private Sub frmBillLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        OK.BackColor = G_tbrbtncolor6
        Cancel.BackColor = G_tbrbtncolor6
        PasswordTextBox.Text = ""
    End Sub
End Class
