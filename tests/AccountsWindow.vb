''' <summary>
''' Opens the accounts window as btnAcc_Click leaves it after the plan gate, and logs in through
''' FrmLoginCo.
''' </summary>
Public Module AccountsWindow
    ''' <summary>A fresh data folder opened as btnAcc_Click does; ADMIN's password set, then signed in through FrmLoginCo.</summary>
    Public Sub SignIn(Optional user As String = "ADMIN", Optional pw As String = "ADMIN1")
        TestData.NewAppFolder()
        For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
            fm.Close()
        Next
        TodaysDt = Now
        Assert.True(TestData.OpenAccountsDb(), String.Join("|", MsgBoxes.Said))
        MsgBoxes.Start()
        Dim setup = Global.BriteVo.My.MyProject.Forms.frmusersetup
        setup.setUserType = 1
        setup.Show()
        setup.txtPW1.Text = "ADMIN1"
        setup.txtPW2.Text = "ADMIN1"
        setup.btnSave.PerformClick()
        Global.BriteVo.My.MyProject.Forms.frmHome.Show()
        Login(user, pw)
    End Sub

    Public Sub Login(user As String, pw As String)
        Dim login = Global.BriteVo.My.MyProject.Forms.FrmLoginCo
        login.Show()
        login.UsernameTextBox.Text = user
        login.PasswordTextBox.Text = pw
        login.OK.PerformClick()
    End Sub
End Module
