''' <summary>
''' Sets the password of the built-in ADMIN user before its first login. The caller sets
''' setUserType (the user_type stored with it) and the heading in lblhead.
''' </summary>
Public Class frmusersetup
    Public setUserType As Integer

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Trim$(txtPW1.Text).Length < 3 Then
            MsgBox("Password should have at least 3 characters", MsgBoxStyle.Exclamation)
            txtPW1.Focus()
            Exit Sub
        End If
        If txtPW1.Text <> txtPW2.Text Then
            MsgBox("Passwords do not match", MsgBoxStyle.Exclamation)
            txtPW2.Focus()
            Exit Sub
        End If
        Using cmd = cnnAcc.CreateCommand()
            cmd.CommandText = "update Users set user_Pass=?, user_type=?, is_updated=1 where user_id='ADMIN'"
            cmd.Parameters.AddWithValue("@pass", Crypt_pass(Trim$(txtPW1.Text)))
            cmd.Parameters.AddWithValue("@type", setUserType)
            cmd.ExecuteNonQuery()
        End Using
        MsgBox("Password saved, Login as ADMIN with the new password", MsgBoxStyle.Information)
        txtPW1.Text = ""
        txtPW2.Text = ""
        Me.Close()
    End Sub

    Private Sub frmusersetup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso TypeOf Me.ActiveControl Is TextBox Then
            e.SuppressKeyPress = True
            Me.ProcessTabKey(True)
        End If
    End Sub
End Class
