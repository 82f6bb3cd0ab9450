''' <summary>
''' Opens the billing window as openbillform leaves it after the plan gate, and logs in through
''' frmBillLogin.
''' </summary>
Public Module BillingWindow
    ''' <summary>Closes the billing window an earlier test left open with its screens.</summary>
    Public Sub CloseBilling()
        For Each frm In Application.OpenForms.OfType(Of frmBillMDI).ToList()
            frm.Close()
        Next
    End Sub

    ''' <summary>Lays fresh data, opens the billing window and logs in as ADMIN.</summary>
    Public Sub OpenBilling()
        CloseBilling()
        TestData.NewAppFolder()
        Assert.True(TestData.OpenAccountsDb())
        MsgBoxes.Start(DialogResult.Yes)
        Global.BriteVo.My.MyProject.Forms.frmBillMDI.Show()
        LogIn("")
        Assert.Equal("ADMIN", Global.BriteVo.My.MyProject.Forms.frmBillMDI.BillUser)
    End Sub

    ''' <summary>Types the ADMIN user and a password on the billing login and presses OK.</summary>
    Public Sub LogIn(password As String)
        Dim login = Global.BriteVo.My.MyProject.Forms.frmBillLogin
        login.Show()
        login.UsernameTextBox.Text = "ADMIN"
        login.PasswordTextBox.Text = password
        login.OK.PerformClick()
    End Sub
End Module
