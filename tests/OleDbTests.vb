Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>Jet SQL as the program writes it, run through its own helpers on a database in a temp folder.</summary>
Public Class OleDbTests
    Private Shared Function NewDb() As Object
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "oledb-" & Guid.NewGuid().ToString("N"), "t.mdb")
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Module1.CreateMDB(path)
        cnnAcc.Close()
        cnnAcc.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path.Replace("/", "\") & ";Jet OLEDB:Database Password='x'"
        cnnAcc.Open()
        Return cnnAcc
    End Function

    <Fact>
    Public Sub DateLiteralsTopAndBooleansSelectTheRightRows()
        MsgBoxes.Start()
        Dim cnn = NewDb()
        Assert.True(RunSQLcmdOL(cnn, "create table user_logins  ( user_id varchar(10) ,pKey AUTOINCREMENT PRIMARY KEY , log_date datetime, login_time datetime, active yesno);"))
        Dim saved = Thread.CurrentThread.CurrentCulture
        Try
            For Each culture In {"en-US", "de-DE"}
                Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
                RunSQLcmdOL(cnn, "delete from user_logins")
                RunSQLcmdOL(cnn, "insert into user_logins (user_id,log_date,login_time,active) values ('a'," & DateStr(#12/15/2026#) & ",now(),true)")
                RunSQLcmdOL(cnn, "insert into user_logins (user_id,log_date,active) values ('b'," & DateStr(#12/16/2026#) & ",false)")
                Dim cmd = cnnAcc.CreateCommand()
                cmd.CommandText = "insert into user_logins (user_id,log_date,active) values (?,?,?)"
                cmd.Parameters.AddWithValue("?", "c")
                cmd.Parameters.AddWithValue("?", #12/14/2026 10:30:00 AM#)
                cmd.Parameters.AddWithValue("?", True)
                cmd.ExecuteNonQuery()
                Assert.Equal("a", GetDatatable("select * from user_logins where log_date=" & DateStr(#12/15/2026#), cnn).Rows(0)("user_id"))
                Dim dt = GetDatatable("select user_id,log_date,active from user_logins where log_date between " & DateStr(#12/14/2026#) & " and " & DateStr(#12/15/2026#) & " and active=true order by log_date", cnn)
                Assert.Equal("c,a", String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("user_id"))))
                Assert.Equal(GetType(Date), dt.Columns("log_date").DataType)
                Assert.Equal(GetType(Boolean), dt.Columns("active").DataType)
                Assert.Equal(#12/14/2026 10:30:00 AM#, dt.Rows(0)("log_date"))
                Dim fn = GetDatatable("select str(month(log_date)) as m, iif(active,'Y','') as y from user_logins where user_id='a'", cnn).Rows(0)
                Assert.Equal(" 12Y", fn("m") & fn("y"))
                Dim top = GetDatatable("select top 1 user_id from user_logins order by log_date desc", cnn)
                Assert.Equal(1, top.Rows.Count)
                Assert.Equal("b", top.Rows(0)(0))
            Next
        Finally
            Thread.CurrentThread.CurrentCulture = saved
        End Try
        Assert.Empty(MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub MultiColumnAlterAndCaseInsensitiveText()
        MsgBoxes.Start()
        Dim cnn = NewDb()
        RunSQLcmdOL(cnn, "create table bills (entry_no long, party_name text(50))")
        RunSQLcmdOL(cnn, "insert into bills values (1,'Admin')")
        Assert.True(RunSQLcmdOL(cnn, "alter table bills add edited_by varchar(10),edit_time datetime,add_time datetime "))
        Assert.True(ExistFieldOL("edit_time", "bills", cnn) AndAlso ExistFieldOL("add_time", "bills", cnn))
        Assert.True(RunSQLcmdOL(cnn, "update bills set edited_by='Clerk'"))
        Assert.True(RunSQLcmdOL(cnn, "alter table bills alter edited_by varchar(30)"))
        Assert.Equal(1, GetDatatable("select * from bills where party_name='ADMIN' and edited_by='clerk'", cnn).Rows.Count)
        Assert.True(ExistTableOLEDBOL("bills", cnn))
        Assert.Empty(MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub CommandBuilderUpdatesARowAndRollbackUndoesAnInsert()
        MsgBoxes.Start()
        Dim cnn = NewDb()
        RunSQLcmdOL(cnn, "create table Appsettings (pkey AUTOINCREMENT PRIMARY KEY, set_category text(50), set_name text(50), set_value text(255), set_options text(255), Editable yesno, val_type text(10), Description text(100))")
        Assert.Equal("Yes", GetMySetting("BACKUP", "AUTOBACKUP", "Yes", "Yes;No", True, "S", "Backup on exit"))
        SetMySetting("backup", "autobackup", "No")
        Assert.Equal("No", GetMySetting("BACKUP", "AUTOBACKUP", "Yes", "Yes;No", True, "S", "Backup on exit"))

        Dim tr = cnn.BeginTransaction()
        Dim cmd = cnnAcc.CreateCommand()
        cmd.CommandText = "insert into Appsettings (set_category,set_name) values ('A','B')"
        cmd.Transaction = tr
        cmd.ExecuteNonQuery()
        tr.Rollback()
        Assert.Equal(1, GetDatatable("select * from Appsettings", cnn).Rows.Count)
        Assert.Empty(MsgBoxes.Said)
    End Sub

    <Fact>
    Public Sub SerialAndTokenNumbersThroughADODB()
        MsgBoxes.Start()
        Dim cnn = NewDb()
        RunSQLcmdOL(cnn, "create table SERIAL (SL_NAME text(20), SL_No long, sl_Reset_value long, Entry_No long, Vchr_len integer, Description text(50), PREFIX text(10), SUFFIX text(10), dummyval integer)")
        RunSQLcmdOL(cnn, "insert into SERIAL (SL_NAME,SL_No,Entry_No,Vchr_len,PREFIX) values ('REC_NO',1,1,4,'R')")
        RunSQLcmdOL(cnn, "create table Token_Serial (Token_Type short, Token_date datetime, Token_No long)")
        G_ProviderType = "ACCESS"
        Dim t1 As Long, t2 As Long
        Assert.Equal("R0001", SerialGetUpd("SERIAL", "REC_NO", True, 1, t1))
        Assert.Equal("R0002", SerialGetUpd("SERIAL", "rec_no", True, 1, t2))
        Assert.Equal(2, t2)
        SerialReset("SERIAL", "REC_NO", t2)
        Assert.Equal("R0002", SerialGetUpd("SERIAL", "REC_NO", False))
        Assert.Equal(1, GetNextToken(#12/15/2026#, 1))
        Assert.Equal(2, GetNextToken(#12/15/2026#, 1))
        Assert.Equal(1, GetNextToken(#12/16/2026#, 1))
        Assert.Empty(MsgBoxes.Said)
    End Sub
End Class
