Imports System.IO

''' <summary>
''' Gives each test a fresh copy of the data files shipped with the program and opens them as the
''' program does.
''' </summary>
Public Module TestData
    ''' <summary>The shipped files are made by the program's build, in its own output folder.</summary>
    Private Function ShippedFolder() As String
        Dim bin = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Return Path.GetFullPath(Path.Combine(bin, "..", "..", "..", "src", "bin", Path.GetFileName(bin)))
    End Function

    ''' <summary>A new application folder holding copies of the shipped data files; set as G_AppFolder and G_AppPath.</summary>
    Public Function NewAppFolder() As String
        If cnnConnect.State = ConnectionState.Open Then cnnConnect.Close()
        If cnnAcc.State = ConnectionState.Open Then cnnAcc.Close()
        Dim folder = Path.Combine(Path.GetTempPath(), "britevo-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each name In {"functions.dll", "Control-Struct.mdb", "AccStruct.mdb"}
            File.Copy(Path.Combine(ShippedFolder(), name), Path.Combine(folder, name))
        Next
        G_AppFolder = folder
        G_AppPath = folder
        Return folder
    End Function

    ''' <summary>Opens cnnConnect on functions.dll as Frmmain.Load does.</summary>
    Public Sub OpenConnectDb()
        cnnConnect.ConnectionString = ("Provider = MICROSOFT.JET.OLEDB.4.0;; jet oledb:database password='<DB_PASSWORD>'; data source = " & G_AppFolder & "\functions.dll")
        cnnConnect.Open()
    End Sub

    ''' <summary>
    ''' Lays Data\P01Accounts.mdb through the server setup's "This PC" choice, then opens it with
    ''' OpenConnection(""), which makes Control.mdb. The setup's own message is not kept in MsgBoxes.Said.
    ''' </summary>
    Public Function OpenAccountsDb() As Boolean
        MsgBoxes.Start()
        Dim setup = Global.BriteVo.My.MyProject.Forms.FrmServerSet
        setup.Show()
        setup.RadioButton1.Checked = True
        setup.btnbakcust.PerformClick()
        MsgBoxes.Said.Clear()
        Return OpenConnection("")
    End Function
End Module
