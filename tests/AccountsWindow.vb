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

    ''' <summary>The company name typed on the company info editor that the first login opens.</summary>
    Public Const Company As String = "SRI RAM AGENCIES"

    ''' <summary>Signs in through FrmLoginCo; when the login opens the company info editor, it is filled in and saved.</summary>
    Public Sub Login(user As String, pw As String)
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim info = Application.OpenForms.OfType(Of frmcompInfo).FirstOrDefault(Function(x) x.Visible)
                                If info Is Nothing Then Exit Sub
                                tm.Stop()
                                info.compnametxt.Text = Company
                                info.cmbCountry.SelectedIndex = 0
                                info.cmbtaxsystem.SelectedIndex = 0
                                info.btnsave.PerformClick()
                            End Sub
        tm.Start()
        Dim login = Global.BriteVo.My.MyProject.Forms.FrmLoginCo
        login.Show()
        login.UsernameTextBox.Text = user
        login.PasswordTextBox.Text = pw
        login.OK.PerformClick()
        tm.Stop()
    End Sub
End Module
