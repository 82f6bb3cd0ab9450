Public Class DataFilesTests
    <Fact>
    Public Sub AccountsFileOpensThroughControlDbAndAltersClean()
        TestData.NewAppFolder()
        Assert.True(TestData.OpenAccountsDb())
        Assert.Empty(MsgBoxes.Said)
        Assert.True(IO.File.Exists(G_AppFolder & "/Control.mdb"))
        Assert.Equal("1", GetMySetting("GENERAL", "DBVERSION", "0", "", True, "S", ""))
        Assert.True(ExistTableOLEDB("ToDo_Reminder"))
        Assert.Equal(1L, GetRecordCount("select * from users where user_id='ADMIN' and is_updated=0"))
    End Sub

    <Fact>
    Public Sub ShippedAdminLogsInOnTheBasicPlan()
        TestData.NewAppFolder()
        TestData.OpenConnectDb()
        MsgBoxes.Start()
        Assert.True(UserCheckOL("admin", "E", True))
        Assert.Equal("admin", UserDetails.Password.ToLower())
        Assert.Equal("B", UserDetails.Scheme)
        Assert.Empty(MsgBoxes.Said)
    End Sub
End Class
