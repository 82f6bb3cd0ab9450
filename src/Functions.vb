Imports System.IO
Imports System.Management
Imports System.Text
Imports System.Threading
Imports System.Web
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports ADODB
Imports Microsoft.Reporting.WinForms
Module Functions
#Region "Declare Section"

    Public cnnStr As String
    Public LogoUriPath As System.Uri
    Public G_AppPath As String
    Public G_IsSQL As Boolean
    Public G_ConnString As String
    Sub Sleep(ByVal dwMilliseconds As Int32)
        Threading.Thread.Sleep(dwMilliseconds)
    End Sub
    Public G_Provider As String = "Microsoft.Jet.OLEDB.4.0;"
    Public G_TaxSystem As String = "OFF"
    Public G_isTaxExtra As Boolean = True
    Public G_DefVATRate As Single = 5.0
    Public DateFormat As String = "dd/MMM/yyyy"
    Public Rateformat As String = "###,##0.00"
    Public Amountformat As String = "#,###,##0.00;(#,###,##0.00)"
    Public G_DbName As String = "P01Accounts.mdb"
    Public G_DBPass As String = "<DB_PASSWORD>"
    Public G_DBPath As String = ""
    Public G_ConfigDB As String = "ConfigPOS.mdb"
    Public G_ConfigPass As String = "<DB_PASSWORD>"
    Public TodaysDt As Date = Date.Now
    Public G_ProviderType As String = "ACCESS"
    Public G_IsJet As Boolean = True

    Public G_KeyInput As String = ""
    Public G_Currency As String = "BD"
    Public G_CoinName As String = "fils"
    Public AssemblyName As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name

    Public G_conftablexml = "DBConn.xml"

    Public Structure LCompany
        Dim Code As String
        Dim Name As String
        Dim Add1 As String
        Dim Add2 As String
        Dim Phone As String
        Dim RegNO As String
        Dim RunCount As Long
        Dim countryID As Integer
        Dim UpiID As String

        Dim MCode As String
        Dim BalRunDays As Long
        Dim BalRunDaysWeb As Long
        Dim IsRegistered As Boolean
        Dim MaxClientCount As Integer
        Dim LicExpDate As Date
        Dim MaxfreeEntryCount As Integer
    End Structure

    Public ActiveCompany As LCompany

    Public G_BackColor As Color = Color.DarkBlue
    Public G_FontColor As Color = Color.White
    Public G_ButtonColor As Color = Color.DeepSkyBlue
    Public G_AccBackColor As Color = Color.DarkBlue
    Public G_ConnBackColor As Color = Color.DarkBlue
    Public G_tbrbtncolor1 As Color = Color.SkyBlue
    Public G_tbrbtncolor2 As Color = Color.SkyBlue
    Public G_tbrbtncolor3 As Color = Color.SkyBlue
    Public G_tbrbtncolor4 As Color = Color.SkyBlue
    Public G_tbrbtncolor5 As Color = Color.Blue
    Public G_tbrbtncolor6 As Color = Color.Green
    Public HelpSelectStr As String
    Public HelpSelectStr2 As String = ""
    Public newAccAdded As Boolean = False
    Public BackupPathAuto(3) As String
#End Region

    Public Function OpenConnection(YearCode As String) As Boolean
        If cnnAcc.State = ConnectionState.Open Then Return True ' already open
        If Isempty(G_Provider) Then
            G_Provider = "Microsoft.Jet.OLEDB.4.0;"
        End If
        G_DbName = "P01Accounts.mdb"
        frmHome.Cursor = Cursors.WaitCursor
        Dim ServerPath = G_AppFolder
        If My.Computer.FileSystem.FileExists(G_AppFolder & "\ServerPath.ini") Then
            Try
                Using sr As StreamReader = New StreamReader(G_AppFolder & "\ServerPath.ini")
                    ServerPath = sr.ReadToEnd()
                End Using
            Catch ex As Exception
                MsgBox("The file ServerPath.ini could not be read:" & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
        Dim dtDBInfo As New DataTable("Dbconn")

        cnnStr = "Provider = " & G_Provider & "  data source=" & ServerPath & "\Data\" & G_DbName & "; jet oledb:database password='" & G_DBPass & "'"
        If Not (My.Computer.FileSystem.FileExists(ServerPath & "\" & G_ControlDB)) _
            AndAlso My.Computer.FileSystem.FileExists(ServerPath & "\Control-Struct.mdb") Then
            Try
                My.Computer.FileSystem.CopyFile(ServerPath & "\Control-Struct.mdb", (ServerPath & "\Control.mdb"))
            Catch ex As Exception
            End Try
        End If

        If My.Computer.FileSystem.FileExists(ServerPath & "\" & G_ControlDB) Then 'control db exists try connecting
            Try
                Dim cnnOL As New OleDb.OleDbConnection
                If OpenConfigDB(cnnOL) Then
                    dtDBInfo = GetDatatableByConn("select * from Financial_Periods ", cnnOL)
                    Dim foundRows() As DataRow
                    foundRows = dtDBInfo.Select("active=1")
                    If foundRows.Length = 0 Then
                        frmHome.Cursor = Cursors.Default
                        MsgBox("No active period in Financial_Periods", MsgBoxStyle.Critical)
                        End
                    End If
                    G_DbName = foundRows(0).Item("DataFile")
                    LatestDBName = foundRows(0).Item("DataFile")
                    Dim periodyear As String = " (From : " & Format(foundRows(0).Item("BeginDate"), DateFormat) & ")"
                    If Not Isempty(YearCode) Then
                        foundRows = dtDBInfo.Select("YearCode='" & YearCode & "'")
                        If foundRows.Length = 0 Then
                            frmHome.Cursor = Cursors.Default
                            MsgBox("selected period not found in Financial_Periods", MsgBoxStyle.Critical)
                            End
                        End If
                        G_DbName = foundRows(0).Item("DataFile")
                        periodyear = " (From : " & Format(foundRows(0).Item("BeginDate"), DateFormat) & ")"
                    End If
                    dtDBInfo = GetDatatableByConn("select * from DATAPROVIDER", cnnOL)
                    If dtDBInfo.Rows.Count = 0 Then
                        frmHome.Cursor = Cursors.Default
                        MsgBox("No active provider in DATAPROVIDER", MsgBoxStyle.Critical)
                        End
                    End If
                    foundRows = dtDBInfo.Select("active=1")
                    If foundRows.Count = 1 Then
                        If foundRows(0)("connect_info").ToString.Contains("MICROSOFT.JET") Then
                            frmHome.StatusStrip1.Items("lblconn").Text = "Connected to : " & ServerPath & "\Data\" & G_DbName
                            cnnStr = foundRows(0).Item("connect_info") & "  data source=" & ServerPath & "\Data\" & G_DbName & "; jet oledb:database password='" & foundRows(0).Item("pwd") & "'"
                        Else
                            cnnStr = foundRows(0).Item("connect_info") & "  data source=" & foundRows(0).Item("server_name") & ";Initial Catalog=" & G_DbName
                            frmHome.StatusStrip1.Items("lblconn").Text = "Connected to : " & G_DbName & " on " & foundRows(0).Item("server_name")
                            G_ProviderType = "SQLSERVER"
                        End If
                        If LatestDBName.Equals(G_DbName) Then
                            frmHome.StatusStrip1.Items("lblconn").BackColor = frmHome.StatusStrip1.Items(0).BackColor
                        Else
                            frmHome.StatusStrip1.Items("lblconn").BackColor = Color.Yellow
                            frmHome.StatusStrip1.Items("lblconn").Text = frmHome.StatusStrip1.Items("lblconn").Text & " (Previous Year)"
                        End If
                    Else
                        frmHome.Cursor = Cursors.Default
                        MsgBox("No active period in DATAPROVIDER", MsgBoxStyle.Critical)
                        End
                    End If
                End If
                cnnOL.Close()
            Catch ex As Exception
                frmHome.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error getting cotrol conn string")
                End
            End Try
        End If
        cnnAcc.ConnectionString = cnnStr
        Try
            cnnAcc.Open()
            Altertables()
            frmHome.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            frmHome.Cursor = Cursors.Default
            MessageBox.Show("Database Connection Error :" & ex.Message, "DB Open Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Function GetDatatableByConn(ByVal mQry As String, ByVal cnnOLEDB As OleDb.OleDbConnection) As DataTable            'Returns a datatable with data based on input query
        Dim cmODBC As OleDb.OleDbCommand = cnnOLEDB.CreateCommand
        Dim daODBC As New OleDb.OleDbDataAdapter(cmODBC)
        Dim dtODODC As New DataTable
        cmODBC.CommandText = mQry
        daODBC.SelectCommand = cmODBC
        Try
            daODBC.Fill(dtODODC)
        Catch ex As Exception
            MsgBox(ex.Message)                'MAKE SURE IF well formed query is passed
        End Try
        cmODBC.Dispose()
        daODBC.Dispose()
        Dim RetDT As DataTable
        RetDT = dtODODC.Copy
        dtODODC = Nothing
        Return RetDT
    End Function
    Public Function OpenConfigDB(ByRef CnnYr As OleDb.OleDbConnection) As Boolean
        On Error GoTo L0
        If CnnYr.State = ConnectionState.Open Then
            CnnYr.Close()
        End If
        CnnYr.ConnectionString = "provider=Microsoft.Jet.OLEDB.4.0; data source=" & G_AppFolder & "\" & G_ControlDB & "; jet oledb:database password='<DB_PASSWORD>'"
        CnnYr.Open()
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Function


    Public Function ImageFromFile(ByVal mFile As String) As System.Drawing.Image
        If My.Computer.FileSystem.FileExists(mFile) Then
            Dim FileStream = New FileStream(mFile, FileMode.Open, FileAccess.Read)
            ImageFromFile = Image.FromStream(FileStream)
            FileStream.Close()
        Else
            Return Nothing
        End If
    End Function
    Public Function Crypt_pass(ByVal mstring As String)
        Dim T1 As String = ""
        Dim t2 As String
        Dim i As Short
        Dim cnt As Short
        Dim ct1 As Short
        Dim slen As Short
        Dim sAsc As Short
        If Isempty(mstring) Then
            mstring = ""
        End If

        If Len(mstring) = 0 Then
            Return ""
        End If

        slen = Len(mstring)
        mstring = Trim(mstring)
        'Counts the length of the string
        cnt = Len(mstring)
        ' Calc Starting with first alphabet's ASCII.
        sAsc = Asc(Left(mstring, 1)) + 1
        For i = 1 To cnt
            T1 = T1 & Chr(CInt(Asc(Mid(mstring, i, 1))) + sAsc)
        Next
        ct1 = cnt
        If Len(T1) = slen Then Return T1
        t2 = Chr(13)
        For i = cnt + 2 To slen
            t2 = t2 & Chr(CInt(Asc(Mid(T1, ct1, 1))) + i)
            ct1 = ct1 - 1
            If ct1 = 0 Then ct1 = cnt
        Next i
        T1 = T1 & t2
        Return T1
    End Function
    Public Function Decrypt_pass(ByVal mstring As String)
        Dim dPass As String = ""
        Dim cnt As Short
        Dim ct1 As Short
        Dim slen As Short
        Dim sAsc As Short
        If String.IsNullOrEmpty(mstring) Then Return dPass
        If IsDBNull(mstring) Then mstring = ""
        slen = Len(mstring)
        sAsc = CInt((Asc(Left(mstring, 1)) - 1) / 2 + 1)
        For i As Short = 1 To slen
            ct1 = CInt(Asc(Mid(mstring, i, 1))) - sAsc
            If ct1 + sAsc = 13 Then Exit For
            dPass = dPass & Chr(ct1)
        Next
        Return dPass
    End Function
    Public Sub calc()
        On Error GoTo L0
        Static W
        If Isempty(W) Then
            W = Shell("calc.exe", vbMinimizedFocus)
        Else
            AppActivate(W)
        End If
        Exit Sub
L0:
        If Err.Number() = 5 Then
            W = Shell("calc.exe", vbMinimizedFocus)
        Else
            MsgBox(Err.Description)
        End If
    End Sub
    Public Function Isempty(ByVal stext As Object) As Boolean
        If IsDBNull(stext) Then stext = ""
        stext = Trim(stext)

        If Not String.IsNullOrEmpty(stext) Then Return False

        If stext = "" Then
            Return True
        ElseIf stext = vbNull Then
            Return True
        ElseIf stext = vbNullChar Then
            Return True
        ElseIf stext = Nothing Then
            Return True
        ElseIf stext = " " Then
            Return True
        End If

        Return False
    End Function

    Public Function GetMySetting(ByVal SetCategory, ByVal SetName, ByVal DefValue, ByVal OtherOptsifNew, ByVal IsEditable, ByVal Valtype, ByVal Description) As String
        Dim P1Cmd As OleDb.OleDbCommand
        Dim rsAcc As DataTable
        Dim Ad1 As OleDb.OleDbDataAdapter

        Dim dr1 As DataRow
        Dim CB1 As OleDb.OleDbCommandBuilder
        P1Cmd = cnnAcc.CreateCommand
        Ad1 = New OleDb.OleDbDataAdapter(P1Cmd)
        rsAcc = New DataTable
        CB1 = New OleDb.OleDbCommandBuilder(Ad1)
        P1Cmd.CommandText = "Select * from Appsettings where set_category ='" & Replace(SetCategory, "'", "''") & "' and set_name='" & Replace(SetName, "'", "''") & "'"
        Ad1.SelectCommand = P1Cmd
        Ad1.Fill(rsAcc)
        GetMySetting = DefValue
        If rsAcc.Rows.Count > 0 Then
            If IsDBNull(rsAcc.Rows(0).Item("Set_value")) Then
                GetMySetting = DefValue
            ElseIf Isempty(rsAcc.Rows(0).Item("Set_value")) Then
                GetMySetting = DefValue
            Else
                GetMySetting = rsAcc.Rows(0).Item("Set_value")
            End If
        Else
            'create entry
            Try
                dr1 = rsAcc.NewRow
                dr1.Item("set_category") = SetCategory
                dr1.Item("set_name") = SetName
                dr1.Item("set_value") = DefValue
                dr1.Item("Editable") = IsEditable
                dr1.Item("set_options") = OtherOptsifNew
                dr1.Item("val_type") = Valtype
                dr1.Item("Description") = Description
                rsAcc.Rows.Add(dr1)
                CB1.DataAdapter = Ad1
                Ad1.Update(rsAcc)
                CB1.Dispose()
            Catch ex As Exception
                MsgBox("Error in get/update settings:" & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        If Isempty(GetMySetting) Then GetMySetting = DefValue
        P1Cmd.Dispose()
        rsAcc.Dispose()
        Ad1.Dispose()

    End Function

    Public Sub SetMySetting(ByVal SetCategory, ByVal SetName, ByVal DefValue)
        Dim P1Cmd As OleDb.OleDbCommand
        Dim rsAcc As DataTable
        Dim Ad1 As OleDb.OleDbDataAdapter

        Dim CB1 As OleDb.OleDbCommandBuilder
        P1Cmd = cnnAcc.CreateCommand
        Ad1 = New OleDb.OleDbDataAdapter(P1Cmd)
        rsAcc = New DataTable
        CB1 = New OleDb.OleDbCommandBuilder(Ad1)
        Try
            P1Cmd.CommandText = "Select set_value,pkey from Appsettings where set_category ='" & Replace(SetCategory, "'", "''") & "' and set_name='" & Replace(SetName, "'", "''") & "'"
            Ad1.SelectCommand = P1Cmd
            Ad1.Fill(rsAcc)
            If rsAcc.Rows.Count > 0 Then
                rsAcc.Rows(0).Item("set_value") = DefValue
                CB1.DataAdapter = Ad1
                Ad1.Update(rsAcc)
                CB1.Dispose()
            End If
        Catch ex As Exception
            MsgBox("Failed to update setting:" & ex.Message)
        End Try

        P1Cmd.Dispose()
        rsAcc.Dispose()
        Ad1.Dispose()
    End Sub
    Public Function ExistTableOLEDB(ByRef MtableName As String) As Boolean
        ExistTableOLEDB = False
        Dim sTable As String()
        Dim dt As New DataTable
        ReDim sTable(3)

        sTable(3) = "Table"
        If G_IsSQL Then
            dt = GetDatatable("SELECT * FROM sys.tables WHERE name = '" & Replace(MtableName, "'", "''") & "' AND type = 'U'", cnnAcc)
            If dt.Rows.Count > 0 Then
                ExistTableOLEDB = True
            End If
        Else
            dt = cnnAcc.GetSchema("Tables", sTable)
            If dt.Select("table_name='" & MtableName & "'").Count > 0 Then ExistTableOLEDB = True
        End If


        dt.Dispose()
    End Function
    Function GetDatatable(ByVal mQry As String, ByVal cnnOLEDB As OleDb.OleDbConnection, ByVal ParamArray mValues() As Object) As DataTable            'Returns a datatable with data based on input query; mValues are bound in order to its ? marks
        Dim cmODBC As OleDb.OleDbCommand = cnnOLEDB.CreateCommand
        Dim daODBC As New OleDb.OleDbDataAdapter(cmODBC)
        Dim dtODODC As New DataTable
        cmODBC.CommandText = mQry
        For Each mValue As Object In mValues
            cmODBC.Parameters.AddWithValue("?", mValue)
        Next
        daODBC.SelectCommand = cmODBC
        Try
            daODBC.Fill(dtODODC)
        Catch ex As Exception
            MsgBox(ex.Message)                'MAKE SURE IF well formed query is passed
        End Try
        cmODBC.Dispose()
        daODBC.Dispose()
        Dim RetDT As DataTable
        RetDT = dtODODC.Copy
        dtODODC = Nothing
        Return RetDT
    End Function
    Public Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Public Function GetRecordCount(ByVal mQry As String) As Long
        Dim CmdOLE As OleDb.OleDbCommand
        Dim Ad1 As OleDb.OleDbDataAdapter
        CmdOLE = cnnAcc.CreateCommand
        Ad1 = New OleDb.OleDbDataAdapter(CmdOLE)
        CmdOLE.CommandText = mQry
        Ad1.SelectCommand = CmdOLE
        Dim Dt1 As New DataTable
        GetRecordCount = 0
        Try
            Ad1.Fill(Dt1)
        Catch ex As Exception
            MsgBox(ex.Message)                'MAKE SURE IF well formed query is passed
        End Try

        GetRecordCount = Dt1.Rows.Count
        CmdOLE.Dispose()
        Ad1.Dispose()
        Dt1.Dispose()
    End Function
    Public Function GetNavigNo(ByVal mqry As Object, ByVal ParamArray mValues() As Object) As Long
        Dim dt1 As DataTable

        dt1 = Functions.GetDatatable(mqry, cnnAcc, mValues)
        GetNavigNo = 0
        Try
            If dt1.Rows.Count > 0 Then
                GetNavigNo = IIf(IsDBNull(dt1.Rows(0).Item(0)), 0, dt1.Rows(0).Item(0))
            End If
            dt1 = Nothing
        Catch ex As Exception
            MsgBox("Error Getting Navigation No " & ex.Message)
        End Try

    End Function

    Public Function SerialGetUpd(mTable As String, mField As String, IsUpd As Boolean, Optional IncValue As Int16 = 1, Optional ByRef TransNo As Long = 0, Optional isVchrUpd As Boolean = True) As String
        Dim RecData As Recordset
        Dim rsNew As DataTable
        Dim Ccmd As OleDb.OleDbCommand
        Dim Cad As OleDb.OleDbDataAdapter
        Dim Dstemp As DataSet
        Dim cb As OleDb.OleDbCommandBuilder
        Dim tempStr As String
        Dim RetStr As String = ""
        Dim mDate1 As Date
        Dim Prefix As String, Suffix As String
        Dim Dr As DataRow
        Dim mlen As String = "000"
        Dim strFmt As String
        Dim t1 As OleDb.OleDbTransaction
        If G_ProviderType = "ACCESS" Then  'ACCESS or other lock 
            Dim cnnADODB As Connection
            cnnADODB = New Connection
            cnnADODB.ConnectionString = cnnAcc.ConnectionString
            cnnADODB.Open()
            RecData = New Recordset()
            Try
                RecData.Open("Select * from " & mTable & " where sl_name='" & Replace(Trim(mField), "'", "''") & "'", cnnADODB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                If RecData.EOF Then
                    RecData.AddNew()
                    RecData.Fields("SL_NAME").Value = mField
                    RecData.Fields("SL_No").Value = 1
                    RecData.Fields("sl_Reset_value").Value = 1
                    RecData.Fields("Entry_No").Value = 1
                    RecData.Fields("Vchr_len").Value = 4
                    RecData.Fields("Description").Value = mField
                    RecData.Update()
                    MsgBox("new Field ", MsgBoxStyle.Information, "new Serial: " & mTable & "->" & mField)
                    RecData.Requery()
                End If

                mlen = New String("0", RecData.Fields("vchr_len").Value)
                RetStr = Format(RecData.Fields("SL_NO").Value, mlen)
                Prefix = IIf(IsDBNull(RecData.Fields("PREFIX").Value), "", RecData.Fields("PREFIX").Value)
                Suffix = IIf(IsDBNull(RecData.Fields("SUFFIX").Value), "", RecData.Fields("SUFFIX").Value)

                If IsUpd Then
                    RecData.Fields("dummyval").Value = 0
                    RetStr = Format(RecData.Fields("SL_NO").Value, mlen)
                    TransNo = RecData.Fields("Entry_no").Value()
                    If isVchrUpd Then RecData.Fields("SL_NO").Value = RecData.Fields("SL_NO").Value + IncValue
                    RecData.Fields("Entry_NO").Value = RecData.Fields("Entry_NO").Value + 1

                    RecData.Update()
                End If
                RecData.Close()
                RecData = Nothing
                cnnADODB.Close()
                Return Prefix & RetStr & Suffix
            Catch ex As Exception
                MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                TransNo = 0
                RetStr = ""
            End Try
            cnnADODB.Close()
        Else 'other Provider
            Ccmd = cnnAcc.CreateCommand
            Cad = New OleDb.OleDbDataAdapter(Ccmd)
            Dim dtemp As DataTable
            cb = New OleDb.OleDbCommandBuilder(Cad)
            Dstemp = New DataSet

            cb.ConflictOption = ConflictOption.OverwriteChanges
            Dstemp.Tables.Clear()
            If G_ProviderType.Contains("SQLSERVER") Then
                tempStr = "Select * from " & mTable & " WITH (UPDLOCK)  where sl_name='" & Replace(Trim(mField), "'", "''") & "'"
            ElseIf G_ProviderType.Contains("MYSQL") Then
                tempStr = "Select * from " & mTable & "  where sl_name='" & Replace(Trim(mField), "'", "''") & "' for update"
            Else
                tempStr = "Select * from " & mTable & " where sl_name='" & Replace(Trim(mField), "'", "''") & "'"
            End If

            Try
                Ccmd.CommandText = tempStr
                Cad.SelectCommand = Ccmd
                Cad.Fill(Dstemp)
            Catch ex As Exception
                If t1 IsNot Nothing Then t1.Rollback()
                MsgBox(ex.Message & vbNewLine & ex.Source, MsgBoxStyle.Critical, "Please Try Again")
                Return ""
            End Try

            If Dstemp.Tables(0).Rows.Count = 0 Then
                Dim dr1 As DataRow
                dr1 = Dstemp.Tables(0).NewRow
                dr1.Item("SL_NAME") = mField
                dr1.Item("SL_No") = 1
                dr1.Item("sl_Reset_value") = 1
                dr1.Item("Entry_No") = 1
                dr1.Item("Vchr_len") = 4
                dr1.Item("Description") = mField
                MsgBox("New Field ", MsgBoxStyle.Critical, "new  Serial: " & mTable & "->" & mField)
                Dstemp.Tables(0).Rows.Add(dr1)
                Try
                    t1 = cnnAcc.BeginTransaction
                    Ccmd.Transaction = t1
                    cb.DataAdapter = Cad
                    Cad.Update(Dstemp)
                    t1.Commit()
                Catch ex As Exception
                    If t1 IsNot Nothing Then t1.Rollback()
                    MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                    Return (" ")
                End Try
                Dstemp.Tables.Clear()
                Ccmd.CommandText = tempStr
                Cad.SelectCommand = Ccmd
                Cad.Fill(Dstemp)
            End If
            Dr = Dstemp.Tables(0).Rows(0)

            mlen = New String("0", Dr("vchr_len"))
            RetStr = Format(Dr("SL_NO"), mlen)
            Prefix = IIf(IsDBNull(Dr("PREFIX")), "", Dr("PREFIX"))
            Suffix = IIf(IsDBNull(Dr("SUFFIX")), "", Dr("SUFFIX"))
            If IsUpd Then
                Dr.Item("dummyval") = 0
                RetStr = Format(Dr("SL_NO"), mlen)
                TransNo = Dr.Item("Entry_no")
                If isVchrUpd Then Dr("SL_NO") = Dr("SL_NO") + IncValue
                Dr("Entry_NO") = Dr("Entry_NO") + 1
                Try
                    t1 = cnnAcc.BeginTransaction
                    Ccmd.Transaction = t1
                    cb.DataAdapter = Cad
                    Cad.Update(Dstemp)
                    t1.Commit()
                Catch ex As Exception
                    If t1 IsNot Nothing Then t1.Rollback()
                    MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                    TransNo = 0
                    RetStr = ""
                End Try

            End If
            Dstemp.Tables.Clear()
            Return Prefix & RetStr & Suffix

        End If
err_hand:
        MsgBox(Err.Description)
        ReopenConnection()
    End Function
    Sub ReopenConnection()
        If Isempty(ActiveUser.userID) Then
            MsgBox("No company is Open", MsgBoxStyle.Exclamation)
            Return
        End If
        On Error Resume Next
        If cnnAcc.State = ConnectionState.Open Then Exit Sub ' already open
        On Error GoTo L0
        cnnAcc.Open()
        MsgBox("Connection Succesfull", MsgBoxStyle.Information)
        Exit Sub
L0:
        MsgBox("Connection failed " & vbCr & Err.Description, MsgBoxStyle.Critical)
    End Sub
    Public Sub SerialReset(mTable As String, mField As String, TransNo As Long)
        Dim RecData As Recordset
        Dim rsNew As DataTable
        Dim Ccmd As OleDb.OleDbCommand
        Dim Cad As OleDb.OleDbDataAdapter
        Dim Dstemp As DataSet
        Dim cb As OleDb.OleDbCommandBuilder
        Dim tempStr As String
        Dim Dr As DataRow
        Dim t1 As OleDb.OleDbTransaction

        If G_ProviderType = "ACCESS" Then  'ACCESS or other lock 
            Dim cnnADODB As Connection
            cnnADODB = New Connection
            cnnADODB.ConnectionString = cnnAcc.ConnectionString
            cnnADODB.Open()
            RecData = New Recordset()
            Try
                RecData.Open("Select * from " & mTable & " where sl_name='" & Replace(Trim(mField), "'", "''") & "'", cnnADODB, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
                If RecData.EOF Then
                    MsgBox("Field Not found", MsgBoxStyle.Critical, "Error Resetting serial No: " & mTable & "->" & mField)
                    RecData.Close()
                    cnnADODB.Close()
                    Return
                End If
                If RecData.Fields("Entry_no").Value = TransNo + 1 Then   'check if the current transction is the last 
                    RecData.Fields("dummyval").Value = 0
                    RecData.Fields("SL_NO").Value = RecData.Fields("SL_NO").Value - 1
                    RecData.Fields("Entry_NO").Value = RecData.Fields("Entry_NO").Value - 1
                    RecData.Update()
                End If
                RecData.Close()
                RecData = Nothing
            Catch ex As Exception
                MsgBox("Error Resetting Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
            End Try
            cnnADODB.Close()
        Else 'other Providers
            Ccmd = cnnAcc.CreateCommand
            Cad = New OleDb.OleDbDataAdapter(Ccmd)
            Dim dtemp As DataTable
            cb = New OleDb.OleDbCommandBuilder(Cad)
            Dstemp = New DataSet
            Dstemp.Tables.Clear()
            cb.ConflictOption = ConflictOption.OverwriteChanges

            If G_ProviderType.Contains("SQLSERVER") Then
                tempStr = "Select * from " & mTable & " WITH (UPDLOCK) where sl_name='" & Replace(Trim(mField), "'", "''") & "'"
            ElseIf G_ProviderType.Contains("MYSQL") Then
                tempStr = "Select * from " & mTable & "  where sl_name='" & Replace(Trim(mField), "'", "''") & "' for update"
            Else
                tempStr = "Select * from " & mTable & " where sl_name='" & Replace(Trim(mField), "'", "''") & "'"
            End If

            Try
                Ccmd.CommandText = tempStr
                Cad.SelectCommand = Ccmd
                Cad.Fill(Dstemp)

            Catch ex As Exception
                If t1 IsNot Nothing Then t1.Rollback()
                MsgBox(ex.Message & vbNewLine & ex.Source, MsgBoxStyle.Critical, "Serial Number Reset Failed")
                Return
            End Try

            If Dstemp.Tables(0).Rows.Count = 0 Then
                MsgBox("Field Not found", MsgBoxStyle.Critical, "Error Updating status: " & mTable & "->" & mField)
                Dstemp.Tables.Clear()
                Return
            End If
            Dr = Dstemp.Tables(0).Rows(0)
            Dr.Item("dummyval") = 0
            If Dr.Item("Entry_no") = TransNo + 1 Then   'check if the current transction is the last 
                t1 = cnnAcc.BeginTransaction()
                Ccmd.Transaction = t1
                Dr.Item("SL_NO") = Dr.Item("SL_NO") - 1
                Dr.Item("Entry_NO") = Dr.Item("Entry_NO") - 1
            End If
            Try
                cb.DataAdapter = Cad
                Cad.Update(Dstemp)
                If t1 IsNot Nothing Then t1.Commit()
            Catch ex As Exception
                If t1 IsNot Nothing Then t1.Rollback()
                MsgBox("Error Resetting Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
            End Try
            Dstemp.Tables.Clear()
        End If
    End Sub

    Public Sub CopyRows(DtSource As DataTable, ByRef dtDest As DataTable)
        Dim dr1 As DataRow
        Dim dr2 As DataRow

        For Each dr1 In DtSource.Rows
            dr2 = dtDest.NewRow
            For i = 0 To DtSource.Columns.Count - 1
                dr2(i) = dr1(i)
            Next
            dtDest.Rows.Add(dr2)
        Next
        dtDest.AcceptChanges()
        dr1 = Nothing
        dr2 = Nothing
    End Sub

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Function GetSystemMetrics(ByVal smIndex As Int32) As Int32
    End Function
    Private Const SM_MAXIMUMTOUCHES As Int32 = 95
    Public Function HasTouchscreen() As Boolean
        Return (GetSystemMetrics(SM_MAXIMUMTOUCHES) > 0)
    End Function
    Public Const isTouchScreen = False

    Public Sub ExporttoExcelDG(ByVal Title As String, ByVal DG1 As DataGridView, Optional ByVal NoofColstoDisp As Int16 = 0)
        Dim excelobj As Object
        Dim exbook As Object
        Dim exsheet As Object
        Dim rowid As Int32
        Dim NewFile As String
        Dim colid As Integer
        Dim exPath As String
        On Error GoTo Err_h
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        excelobj = CreateObject("Excel.Application")
        If excelobj Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        exbook = excelobj.Workbooks.Add
        exsheet = exbook.Worksheets.Item(1)

        Dim StartRow, StartCol As Integer
        If Not Isempty(Title) Then
            StartRow = 2
        Else
            StartRow = 1
        End If
        StartCol = 1
        Dim Ncols As Int32
        If NoofColstoDisp = 0 Then
            NoofColstoDisp = DG1.ColumnCount
        Else
            If NoofColstoDisp > DG1.ColumnCount Then
                NoofColstoDisp = DG1.ColumnCount
            End If
        End If

        For Ncols = 0 To NoofColstoDisp - 1
            If DG1.Columns(Ncols).Visible = True Then    'add headers
                exsheet.cells(StartRow, DG1.Columns(Ncols).DisplayIndex + 1) = DG1.Columns(Ncols).HeaderText
                StartCol = StartCol + 1
            End If
        Next Ncols
        StartCol = 1
        StartRow = StartRow + 1
        Dim i As Int32
        Dim j As Int32
        For i = 0 To DG1.RowCount - 1
            StartCol = 1
            For j = 0 To NoofColstoDisp - 1
                If DG1.Columns(j).Visible = True Then
                    If DG1.Columns(j).HeaderText.Contains("Policy_No") Then
                        exsheet.cells(StartRow, DG1.Columns(j).DisplayIndex + 1) = "'" & DG1(j, i).Value
                    Else
                        exsheet.cells(StartRow, DG1.Columns(j).DisplayIndex + 1) = DG1(j, i).Value
                    End If

                    StartCol = StartCol + 1
                End If
            Next j
            StartRow = StartRow + 1
        Next i

        exsheet.columns.autofit()
        If Not Isempty(Title) Then
            exsheet.Cells(1, 1) = Title
        End If
        excelobj.visible = True
        NewFile = GetTempfileName() & ".xls" & IIf(excelobj.version > 8, "x", "")
        exbook.saveas(NewFile)
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Exit Sub
Err_h:
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Unable to Export, Excel may not be available")
    End Sub
    Public Function GetTempfileName() As String
        Dim sTempFolder As String = System.IO.Path.GetTempPath()
        Dim sTemp As String = System.Guid.NewGuid().ToString()
        Dim sTempFileName As String = sTempFolder + sTemp
        Return sTempFileName
    End Function
    Public Function StrDBNotEmpty(ByVal Mstr) As String
        If IsDBNull(Mstr) Then Return ""
        Return Mstr
    End Function

    Public Sub HelpProducts(ByVal Searchstring As String, ByVal Callform As Windows.Forms.Form, Optional ByVal Mleft As Integer = 0, Optional ByVal mTop As Integer = 0)
        Dim HcapL1(4) As String
        Dim Hwidth1(4) As Int32
        Dim HcapL2(5) As String
        Dim Hwidth2(5) As Int32
        Dim SQLstr As String
        Dim SearchStr As String
        Searchstring = Replace(Searchstring, "'", "''")
        SearchStr = IIf(Isempty(Searchstring), "", " WHERE PROD_CODE LIKE '%" & Searchstring & "%' OR PROD_NAME LIKE '%" & Searchstring & "%' ")
        HcapL1(0) = "Prod.Code"
        HcapL1(1) = "Description"
        HcapL1(2) = "Quantity"
        HcapL1(3) = "Unit"
        HcapL1(4) = "Price"

        Hwidth1(0) = 75
        Hwidth1(1) = 380
        Hwidth1(2) = 100
        Hwidth1(3) = 60
        Hwidth1(4) = 80

        HcapL2(0) = "Prod.Code"
        HcapL2(1) = "Description"
        HcapL2(2) = "Arabic"
        HcapL2(3) = "Quantity"
        HcapL2(4) = "Unit"

        Hwidth2(0) = 75
        Hwidth2(1) = 250
        Hwidth2(2) = 150
        Hwidth2(3) = 100
        Hwidth2(4) = 60
        SQLstr = "SELECT PROD_CODE ,PROD_NAME,op_Qty+quantity as QUANTITY,UNIT,Price FROM PRODUCTS " & SearchStr & " order by PROD_NAME "
        ' 1 and 2 are unique Ids
        frmHelp.LoadHelp(SQLstr, 1, HcapL1, Hwidth1, "Search..", "", Callform, Mleft, mTop)
        frmHelp.ShowDialog()
        Callform.BringToFront()
        Callform.Focus()

    End Sub
    Public Sub HelpMembers(ByVal Searchstring As String, ByVal Callform As Windows.Forms.Form, Optional ByVal Mleft As Integer = 0, Optional ByVal mTop As Integer = 0)
        Dim HcapL1(3) As String
        Dim Hwidth1(3) As Int32
        Dim HcapL2(3) As String
        Dim Hwidth2(3) As Int32
        Dim SQLstr As String
        Dim SearchStr As String
        Searchstring = Replace(Searchstring, "'", "''")
        SearchStr = IIf(Isempty(Searchstring), "", " WHERE mah_house_No LIKE '%" & Searchstring & "%' OR mem_NAME LIKE '%" & Searchstring & "%'  OR house_NAME LIKE '%" & Searchstring & "%' ")
        HcapL1(0) = "MEM ID"
        HcapL1(1) = "MAH NO"
        HcapL1(2) = "NAME"
        HcapL1(3) = "HOUSE NAME"

        Hwidth1(0) = 75
        Hwidth1(1) = 75
        Hwidth1(2) = 300
        Hwidth1(3) = 300

        HcapL2(0) = "Prod.Code"
        HcapL2(1) = "Description"
        HcapL2(2) = "Arabic"
        HcapL2(3) = "Quantity"

        Hwidth2(0) = 75
        Hwidth2(1) = 250
        Hwidth2(2) = 150
        Hwidth2(3) = 100
        SQLstr = "SELECT MEM_id,MAH_HOUSE_NO ,MEM_NAME,HOUSE_NAME FROM HOUSE_MEMBERS INNER JOIN HOUSE_MASTER ON HOUSE_MEMBERS.ENTRYNO=HOUSE_MASTER.ENTRY_NO  " & SearchStr & " order by MEM_NAME "
        ' 1 and 2 are unique Ids
        frmHelp.LoadHelp(SQLstr, 1, HcapL1, Hwidth1, "Search..", "", Callform, Mleft, mTop)
        frmHelp.ShowDialog()
        Callform.BringToFront()
        Callform.Focus()

    End Sub
    Public Sub HelpAccounts(ByVal Searchstring As String, ByVal Callform As Windows.Forms.Form, Optional ByVal Mleft As Integer = 0, Optional ByVal mTop As Integer = 0)
        Dim HcapL1(2) As String
        Dim Hwidth1(2) As Int32
        Dim SQLstr As String
        Dim SearchStr As String
        Searchstring = Replace(Searchstring, "'", "''")
        SearchStr = IIf(Isempty(Searchstring), "", " AND acc_name LIKE '%" & Searchstring & "%' ")
        HcapL1(0) = "Acc No"
        HcapL1(1) = "Acc Name"
        HcapL1(2) = "Group"

        Hwidth1(0) = 75
        Hwidth1(1) = 300
        Hwidth1(2) = 300
        SQLstr = "SELECT ACC_NO ,ACC_NAME,GRP_NAME FROM ACCOUNTS WHERE ISVISIBLE=TRUE " & SearchStr & " order by ACC_NAME "
        ' 1 and 2 are unique Ids
        frmHelp.LoadHelp(SQLstr, 0, HcapL1, Hwidth1, "Search..", "", Callform, Mleft, mTop)
        frmHelp.isCust = False
        frmHelp.ShowDialog()
        Callform.BringToFront()
        Callform.Focus()

    End Sub
    Public Sub HelpCustomer(ByVal Searchstring As String, ByVal Callform As Windows.Forms.Form, Optional ByVal Mleft As Integer = 0, Optional ByVal mTop As Integer = 0)
        Dim HcapL1(3) As String
        Dim Hwidth1(3) As Int32
        Dim SQLstr As String
        Dim SearchStr As String
        Searchstring = Replace(Searchstring, "'", "''")
        SearchStr = IIf(Isempty(Searchstring), "", " AND acc_name LIKE '%" & Searchstring & "%'  ")
        HcapL1(0) = "Acc No"
        HcapL1(1) = "Customer Name"
        HcapL1(2) = "Mobile"
        HcapL1(3) = "Address"

        Hwidth1(0) = 75
        Hwidth1(1) = 300
        Hwidth1(2) = 100
        Hwidth1(3) = 300
        SQLstr = "SELECT ACC_NO ,ACC_NAME,Phone,Address FROM ACCOUNTS WHERE ISVISIBLE=TRUE and grp_code=15 " & SearchStr & " order by ACC_NAME "
        ' 1 and 2 are unique Ids
        frmHelp.isCust = True
        frmHelp.LoadHelp(SQLstr, 1, HcapL1, Hwidth1, "Search..", "", Callform, Mleft, mTop)
        frmHelp.ShowDialog()
        Callform.BringToFront()
        Callform.Focus()

    End Sub
    Public Sub HelpServSlip(ByVal Searchstring As String, ByVal Callform As Windows.Forms.Form, Optional ByVal Mleft As Integer = 0, Optional ByVal mTop As Integer = 0)
        Dim HcapL1(5) As String
        Dim Hwidth1(5) As Int32
        Dim SQLstr As String
        Dim SearchStr As String
        Searchstring = Replace(Searchstring, "'", "''")
        SearchStr = IIf(Isempty(Searchstring), "", " and ( party_name LIKE '%" & Searchstring & "%' or phone_no LIKE '%" & Searchstring & "%') ")
        HcapL1(0) = "Slip No"
        HcapL1(1) = "Date"
        HcapL1(2) = "Party Name"
        HcapL1(3) = "Phone"
        HcapL1(4) = "Token_No"
        HcapL1(5) = "Status"
        Hwidth1(0) = 75
        Hwidth1(1) = 100
        Hwidth1(2) = 300
        Hwidth1(2) = 100
        Hwidth1(3) = 100
        Hwidth1(4) = 50
        Hwidth1(5) = 80
        SQLstr = "SELECT VchrNo,Entry_Date,PARTY_NAME,Phone_NO,Token_No,Status_Mess FROM Service_Slip where status < 2 " & SearchStr & " order by Entry_No desc "
        ' 1 and 2 are unique Ids
        frmHelp.isCust = False
        frmHelp.LoadHelp(SQLstr, 1, HcapL1, Hwidth1, "Search Slip..", "", Callform, Mleft, mTop)
        frmHelp.ShowDialog()
        Callform.BringToFront()
        Callform.Focus()

    End Sub
    Public Function RunSQLcmd(ByVal mcmd As String, ByVal ParamArray mValues() As Object) As Boolean    'mValues are bound in order to the ? marks of the command
        Dim cmX As OleDb.OleDbCommand = cnnAcc.CreateCommand
        cmX.CommandText = mcmd
        For Each mValue As Object In mValues
            cmX.Parameters.AddWithValue("?", mValue)
        Next
        cmX.CommandType = CommandType.Text
        Try
            cmX.ExecuteNonQuery()
            RunSQLcmd = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error in SQL Command")
            RunSQLcmd = False
        End Try

        cmX.Dispose()
    End Function
    Function GetProdName(ByVal pcode As String, Optional ByVal mUnit As String = "") As String
        Dim DT As DataTable
        GetProdName = "******" & pcode & "*********"
        DT = GetDatatable("Select prod_name from products where prod_code='" & Replace(pcode, "'", "''") & "'", cnnAcc)
        If DT.Rows.Count > 0 Then GetProdName = StrDBNotEmpty(DT(0)("prod_name"))
        DT.Dispose()
    End Function
    Public Function NoInWords(ByVal mNumber As Decimal, Optional ByVal CurrName As String = "", Optional ByVal CoinName As String = "") As String
        Dim Amtstr As String

        If ActiveCompany.countryID = 0 Then
            Dim mUnit As Decimal = mNumber - Math.Truncate(mNumber)
            Amtstr = NoinWordsIndia(mNumber - mUnit)
            mUnit = mUnit * 100
            If mUnit > 0 Then
                Amtstr = Amtstr & " and " & NoinWordsIndia(mUnit) & " " & CoinName 'get the coinname
            End If
            Return CurrName & " " & Amtstr & " Only"
        Else
            Return AmtInWordsMillion(mNumber, CurrName, "")
        End If
    End Function
    Private Function NoinWordsIndia(ByVal OrigNum As Double) As String
        Dim CroreNum As Long
        Dim RoundVal As Long
        CroreNum = Int(OrigNum / 10000000)
        RoundVal = CLng(OrigNum Mod 10000000)
        NoinWordsIndia = HundredsToWords(CroreNum) & IIf(CroreNum <> 0, " Crore", "")
        If RoundVal > 99 Then
            NoinWordsIndia = NoinWordsIndia & IIf(RoundVal <> 0 And CroreNum <> 0, " ", "") & millionstowords(RoundVal)
        Else
            NoinWordsIndia = NoinWordsIndia & IIf(RoundVal <> 0 And CroreNum <> 0, " and ", "") & millionstowords(RoundVal)
        End If

    End Function
    Private Function millionstowords(ByVal millionnumber As Long)
        Dim LacNum As Int64
        Dim RoundVal As Int64
        LacNum = Int(millionnumber / 100000)
        RoundVal = millionnumber Mod 100000
        millionstowords = HundredsToWords(LacNum) & IIf(LacNum <> 0, " Lac", "")
        If RoundVal > 99 Then
            millionstowords = millionstowords & IIf(RoundVal <> 0 And LacNum <> 0, " ", "") & thousandstowords(RoundVal)
        Else
            millionstowords = millionstowords & IIf(RoundVal <> 0 And LacNum <> 0, " and ", "") & thousandstowords(RoundVal)
        End If
    End Function

    Private Function thousandstowords(ByVal thousandnumber As Long) As String
        Dim ThousandNum As Long
        Dim RoundVal As Long
        RoundVal = thousandnumber Mod 1000
        ThousandNum = Int(thousandnumber / 1000)
        thousandstowords = HundredsToWords(ThousandNum) & IIf(ThousandNum <> 0, " thousand", "")
        If RoundVal > 99 Then
            thousandstowords = thousandstowords & IIf(RoundVal <> 0 And ThousandNum <> 0, " ", "") & HundredsToWords(RoundVal)
        Else
            thousandstowords = thousandstowords & IIf(RoundVal <> 0 And ThousandNum <> 0, " and ", "") & HundredsToWords(RoundVal)
        End If

    End Function

    Private Function HundredsToWords(ByVal HundredNumber As Long) As String
        Dim Rval As Long
        Dim hVal As Long
        Rval = HundredNumber Mod 100
        hVal = Int(HundredNumber / 100)
        If hVal = 0 Then    'no hundred
            Return TensToWords(Rval)
        Else
            Return SingleToWord(hVal) & " Hundred" & IIf(Rval <> 0, " and ", "") & TensToWords(Rval)
        End If
    End Function
    Private Function TensToWords(ByVal TensNumber As Long) As String
        Dim SingleVal As Long
        Dim TensVal As Long
        SingleVal = TensNumber Mod 10
        TensVal = Int(TensNumber / 10)
        Select Case TensVal
            Case 0
                Return SingleToWord(SingleVal)
            Case 1
                Return teens(TensNumber)
            Case 2
                Return "Twenty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 3
                Return "Thirty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 4
                Return "Fourty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 5
                Return "Fifty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 6
                Return "Sixty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 7
                Return "Seventy" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 8
                Return "Eighty" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
            Case 9
                Return "Ninety" & IIf(SingleVal <> 0, " ", "") & SingleToWord(SingleVal)
        End Select
    End Function
    Private Function SingleToWord(ByVal SingleDigit As Long) As String
        Dim [Single] As Long
        [Single] = SingleDigit
        Select Case [Single]
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case 0
                Return ""
        End Select
    End Function
    Private Function teens(ByVal TeenNumber As Long) As String
        Dim Teen As Long
        Teen = TeenNumber
        Select Case Teen
            Case 10
                Return "Ten"
            Case 11
                Return "Eleven"
            Case 12
                Return "Twelve"
            Case 13
                Return "Thirteen"
            Case 14
                Return "Fourteen"
            Case 15
                Return "Fifteen"
            Case 16
                Return "Sixteen"
            Case 17
                Return "Seventeen"
            Case 18
                Return "Eighteen"
            Case 19
                Return "Nineteen"
        End Select

    End Function
    Function AmtInWordsMillion(ByVal mNumber As Decimal, Optional ByVal strCurName As String = "", Optional ByVal strCoinName As String = "Fils") As String
        Dim sNumber, sCent, sTemp As String
        Dim iLen, iDeci As Short
        Dim Cnt, iGroup As Short
        Dim Digit As String
        Dim Ary(19) As String
        Dim Ary1(7) As String
        Dim Ary2(10) As String
        Dim AftDeci As String
        Dim i As Short
        Dim mLength As Short
        If Isempty(strCurName) Then strCurName = G_Currency
        If Isempty(strCoinName) Then strCoinName = G_CoinName
        sNumber = Format(mNumber, "#0.00")
        'Initialize the Array.
        Ary(0) = "Zero "
        Ary(1) = "One "
        Ary(2) = "Two "
        Ary(3) = "Three "
        Ary(4) = "Four "
        Ary(5) = "Five "
        Ary(6) = "Six "
        Ary(7) = "Seven "
        Ary(8) = "Eight "
        Ary(9) = "Nine "
        Ary(10) = "Ten "
        Ary(11) = "Eleven "
        Ary(12) = "Twelve "
        Ary(13) = "Thirteen "
        Ary(14) = "Fourteen "
        Ary(15) = "Fifteen "
        Ary(16) = "Sixteen "
        Ary(17) = "Seventeen "
        Ary(18) = "Eighteen "
        Ary(19) = "Nineteen "
        Ary1(0) = "Twenty "
        Ary1(1) = "Thirty "
        Ary1(2) = "Forty "
        Ary1(3) = "Fifty "
        Ary1(4) = "Sixty "
        Ary1(5) = "Seventy "
        Ary1(6) = "Eighty "
        Ary1(7) = "Ninety "
        Ary2(0) = ""
        Ary2(1) = ""
        Ary2(2) = ""
        Ary2(3) = "Hundred "
        Ary2(4) = "Thousand "
        Ary2(5) = "Thousand "
        Ary2(6) = "Thousand "
        Ary2(7) = "Million "
        Ary2(8) = "Million "
        Ary2(9) = "Million "
        Ary2(10) = "Billion "
        If IsNothing(strCurName) Then
            strCurName = ""
        End If
        iLen = Len(sNumber)
        iDeci = InStr(sNumber, ".")
        If iDeci > 0 Then
            sTemp = Val(Microsoft.VisualBasic.Left$(sNumber, iDeci - 1))
            sCent = Val(Mid$(sNumber, iDeci + 1))
        Else
            sTemp = Val(sNumber)
            sCent = "0"
        End If
        AftDeci = ""
        iLen = Len(sTemp)
        While iLen > 0
            Select Case iLen
                Case 3, 6, 9, 12
                    Digit = Microsoft.VisualBasic.Left$(sTemp, 1)
                    Cnt = Val(Digit)
                    If Cnt <> 0 Then
                        AftDeci += Ary(Cnt)
                        AftDeci += "Hundred "
                    End If
                    sTemp = Mid$(sTemp, 2)
                    If iLen = 12 Then
                        If Val(sTemp) <= 0 Then
                            AftDeci += "Billion "
                        End If
                    End If
                    iLen = Len(sTemp)
                Case Else
                    If iLen = 1 Then
                        iGroup = 0
                    ElseIf iLen = 2 Then
                        iGroup = 1
                    ElseIf iLen > 10 Then
                        iGroup = iLen Mod 2
                        If iGroup > 0 Then
                            iGroup = 0
                        Else
                            iGroup = 1
                        End If
                    Else
                        iGroup = iLen Mod 2
                    End If
                    If iGroup > 0 Then
                        Digit = Microsoft.VisualBasic.Left$(sTemp, 2)
                        Cnt = Val(Digit)
                        If Cnt <> 0 Then
                            If Cnt < 20 Then
                                AftDeci += Ary(Cnt)
                            Else
                                Cnt = Val(Microsoft.VisualBasic.Left$(Digit, 1))
                                AftDeci += Ary1(Cnt - 2)
                                Cnt = Val(Microsoft.VisualBasic.Right$(Digit, 1))
                                If Cnt Then
                                    AftDeci += Ary(Cnt)
                                End If
                            End If
                            If iLen > 10 Then
                                AftDeci += Ary2(iLen - 7)
                            Else
                                AftDeci += Ary2(iLen)
                            End If
                        End If
                        sTemp = Mid$(sTemp, 3)
                    Else
                        Digit = Microsoft.VisualBasic.Left$(sTemp, 1)
                        Cnt = Val(Digit)
                        If Cnt <> 0 Then
                            AftDeci += Ary(Cnt)
                            If iLen > 10 Then
                                AftDeci += Ary2(iLen - 7)
                            Else
                                AftDeci += Ary2(iLen)
                            End If
                        End If
                        sTemp = Mid$(sTemp, 2)
                    End If
                    iLen = Len(sTemp)
            End Select
        End While
        If Len(AftDeci) Then
            AftDeci = strCurName & " " & AftDeci
        End If
        If Val(sCent) Then
            If Len(AftDeci) Then
                AftDeci += "And "
            End If
            If Val(sCent) < 20 Then
                AftDeci += strCoinName & " " & Ary(Val(sCent))
            Else
                Cnt = Val(Microsoft.VisualBasic.Left$(sCent, 1))
                AftDeci += strCoinName & " " & Ary1(Cnt - 2)
                Cnt = Val(Microsoft.VisualBasic.Right$(sCent, 1))
                If Cnt Then
                    AftDeci += Ary(Cnt)
                End If
            End If
        End If
        AftDeci += "Only"
        AmtInWordsMillion = AftDeci
    End Function

    Function RegSoft(ByVal MNo As Short, Optional RegKey As String = "") As Boolean
        Dim strSQL As String
        Dim cnnADODB As Connection
        If MNo = 0 Then MNo = 1
        On Error GoTo ErrExit
        cnnADODB = New Connection
        Dim BioReg As String = GetBiosSerial() 'id for reg
        Dim Regdate2 As DateTime = DateAdd(DateInterval.Year, 7, GetServerDateTime())
        cnnADODB.Execute("update regdet set reg_value=space(1) where reg_value is null")
        Dim mkey As String
        Dim RSAdodb As Recordset
        RSAdodb = New Recordset()
        RSAdodb.Open("select * from RegDet where reg_code='" & Replace(BioReg, "'", "''") & "'", cnnADODB, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        If RSAdodb.EOF = False Then
            mkey = Crypt_pass(Format(Regdate2, "dd-MMM-yyyy") & RSAdodb.Fields("Reg_code").Value) : RSAdodb.Fields("Reg_Value").Value = mkey
            RSAdodb.Fields("Run_to_Date").Value = Crypt_pass(GetRegistrationKey(GetProdKey) & Format(Regdate2, "dd-MMM-yyyy"))
            RSAdodb.Update()
            RegSoft = True
            MNo = MNo - 1
        End If
        RSAdodb.Close()
        If MNo > 0 Then
            RSAdodb.Open("select * from RegDet", cnnADODB, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            While RSAdodb.EOF = False
                mkey = Crypt_pass(Format(Regdate2, "dd-MMM-yyyy") & RSAdodb.Fields("Reg_code").Value)
                If RSAdodb.Fields("Reg_Value").Value <> mkey Then
                    RSAdodb.Fields("Reg_Value").Value = mkey
                    RSAdodb.Fields("Run_to_Date").Value = Crypt_pass(GetRegistrationKey(GetProdKey) & Format(Regdate2, "dd-MMM-yyyy"))
                    RSAdodb.Update()
                    MNo = MNo - 1 'decrement reg count
                    If MNo <= 0 Then
                        Exit While
                    End If
                End If
                RSAdodb.MoveNext()
            End While
            RSAdodb.Close()
        End If
        cnnADODB.Close()
        Exit Function

ErrExit:
        MsgBox(Err.Description)
        Exit Function

    End Function
    Function GetRegistrationKey(ByVal prodKey) As String
        Dim i As Short
        Dim sLen As Short
        Dim sKey As String = prodKey
        Dim REGNO As String = ""
        sLen = Len(prodKey)
        If sLen > 12 Then
            sKey = Mid(prodKey, 5, CInt(sLen - 9))
        End If
        sLen = sKey.Length
        For i = 1 To sLen
            REGNO = REGNO + (Asc(Mid(sKey, i, 1)) + 18 + i).ToString
        Next
        Return REGNO
    End Function
    Function formatProdKey(ByVal skey As String, ByVal IsAdd As Boolean) As String
        Dim i As Int16 = 0
        Dim newKey As String = ""
        If IsAdd Then
            For j = 1 To skey.Length
                i = i + 1
                If i <= 4 Then
                    newKey = newKey & Mid(skey, j, 1)
                Else
                    i = 0
                    newKey = newKey & "-" & Mid(skey, j, 1)
                End If
            Next
        Else
            For j = 1 To skey.Length
                If Mid(skey, j, 1) <> "-" Then
                    newKey = newKey & Mid(skey, j, 1)
                End If
            Next
        End If
        Return newKey
    End Function
    Function GetLicenced_Days() As Long
        Dim LicExipireDate As String
        Dim cnnADODB As New Connection
        Dim BioReg As String = GetBiosSerial() 'id for reg
        Dim Rs1 As New Recordset
        Dim prodKey As String = GetRegistrationKey(CStr(GetProdKey))
        Dim IsRegistered As Boolean = False
        Dim RegisterRem As Short
        Dim WebRegisterRem As Short
        ActiveCompany.BalRunDaysWeb = 0
        ActiveCompany.IsRegistered = False
        ActiveCompany.LicExpDate = TodaysDt
        If cnnAcc.State = ConnectionState.Open Then
            Try
                Dim Da1 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
                Dim cmd1 As OleDb.OleDbCommand = cnnAcc.CreateCommand
                Dim Ds1 As New DataSet                               'to store data temporarily 
                Dim cb1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder    'command builder to update data

                cb1.ConflictOption = ConflictOption.OverwriteChanges
                Dim sqlStr = "Select * from PC_Register where prod_Key like '" & Replace(BioReg, "'", "''") & "'"
                cmd1.CommandText = sqlStr
                Da1.SelectCommand = cmd1
                Da1.Fill(Ds1)
                Dim Dr1 As DataRow
                If Ds1.Tables(0).Rows.Count = 0 Then        'No entry
                    Dr1 = Ds1.Tables(0).NewRow
                    Dr1.Item("prod_Key") = GetBiosSerial()
                    Dr1.Item("Reg_Key") = ""    'blank
                    Dr1.Item("Remark") = Crypt_pass(Format(GetServerDateTime(), "dd/MMM/yyyy")) '' record of erliest  run date(based on  server)
                    Dim mTDate As Date
                    mTDate = DateAdd(DateInterval.Day, 45, GetServerDateTime())
                    Dr1.Item("run_to_date") = Crypt_pass(Format(mTDate, "dd-MMM-yyyy"))
                    Ds1.Tables(0).Rows.Add(Dr1)
                    RegisterRem = 44 'assume only 45 days of use
                    GetLicenced_Days = RegisterRem

                    Try
                        cb1.DataAdapter = Da1
                        Da1.Update(Ds1)

                    Catch ex As Exception
                        MsgBox("Push PC Reg update Error:" & ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                ElseIf Ds1.Tables(0).Rows.Count > 0 Then 'record exists
                    Dr1 = Ds1.Tables(0).Rows(0)
                    Dim psstr = Trim(Dr1.Item("prod_Key"))
                    If Decrypt_pass(StrDBNotEmpty(Dr1.Item("Reg_Key"))) = psstr Then 'registered date is ok
                        Dim mTDate As Date
                        mTDate = DateAdd(DateInterval.Year, 7, CDate(Decrypt_pass(Dr1.Item("Remark"))))    '' record of erliest  run date(based on  server)
                        RegisterRem = DateDiff(DateInterval.Day, GetServerDateTime(), mTDate)
                        ActiveCompany.LicExpDate = mTDate
                        GetLicenced_Days = RegisterRem
                        ActiveCompany.IsRegistered = True
                    Else
                        Dim mTDate As Date
                        mTDate = CDate(Decrypt_pass(Dr1.Item("run_to_date")))
                        RegisterRem = DateDiff(DateInterval.Day, GetServerDateTime(), mTDate) 'maximum 45days from the date of issue
                        GetLicenced_Days = RegisterRem
                    End If
                    Try
                        Dim WebLicEndDate As String = StrDBNotEmpty(Dr1.Item("web_run_to_date"))
                        If WebLicEndDate.Length > 10 Then
                            WebLicEndDate = Decrypt_pass(WebLicEndDate)
                            If WebLicEndDate.Contains(prodKey) Then WebLicEndDate = Mid(WebLicEndDate, prodKey.Length + 1)
                            ActiveCompany.LicExpDate = CDate(WebLicEndDate)
                            WebRegisterRem = DateDiff(DateInterval.Day, GetServerDateTime(), CDate(WebLicEndDate))
                            ActiveCompany.BalRunDaysWeb = WebRegisterRem
                            GetLicenced_Days = WebRegisterRem
                        End If
                    Catch ex As Exception
                    End Try
                End If
                Ds1.Dispose()
                cmd1.Dispose()
                Da1.Dispose()
                cb1.Dispose()
            Catch ex As Exception
                MsgBox("PC Reg Error:" & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        RegisterRem = 101
        If RegisterRem <= 0 Then
            MsgBox("Client registration failed or system protection error," & vbCrLf & "Please contact your program vendor", MsgBoxStyle.Exclamation)
        ElseIf RegisterRem <= 10 Then
            MsgBox("Client registration failed or system protection error," & vbCrLf & "Application may stop working in " & RegisterRem.ToString & " Days. Please contact your program vendor", MsgBoxStyle.Exclamation)
        End If
    End Function

    Public Function GetVoucherName(vcode As String) As String
        Select Case vcode
            Case "SLS"
                Return "Sales"
            Case "SRT"
                Return "Sales Return"
            Case "PUR"
                Return "Purchase"
            Case "PRT"
                Return "Purchase Return"
            Case "MTI"
                Return "Material Issue"
            Case "MTR"
                Return "Material Return"
            Case "ADJ"
                Return "Stock Adjust"
            Case "PAY"
                Return "Payment"
            Case "REC"
                Return "Receipt"
            Case "JRN"
                Return "Journal"
            Case "BIL"
                Return "Service Bill"
            Case Else
                Return "**" & vcode & "**"
        End Select
    End Function
    Public Function GetTB(FromDate As Date, ToDate As Date, Optional IsNetOnly As Boolean = False, Optional isPL As Boolean = False) As DataTable
        On Error GoTo L0
        Dim retTable As DataTable = New DataTable("TB")
        With retTable
            .Columns.Add("Acc_No", Type.GetType("System.Int16"))
            .Columns.Add("Acc_Name", Type.GetType("System.String"))
            .Columns.Add("Debit", Type.GetType("System.Double"))
            .Columns.Add("Credit", Type.GetType("System.Double"))
            .Columns.Add("Grp_Code", Type.GetType("System.Int16"))
            .Columns.Add("Grp_Name", Type.GetType("System.String"))
            .Columns.Add("RGrp_Code", Type.GetType("System.Int16"))
            .Columns.Add("RGrp_Name", Type.GetType("System.String"))
            .Columns.Add("Sub_Code", Type.GetType("System.String"))
            .Columns.Add("Subs_Type", Type.GetType("System.String"))
        End With
        Dim dr As DataRow
        Dim ACDt As DataTable
        ACDt = GetDatatable("Select * from Accounts order by grp_name,grp_code", cnnAcc)
        For Each ACRow In ACDt.Rows
            dr = retTable.NewRow
            dr("Acc_No") = ACRow("Acc_No")
            dr("Acc_Name") = ACRow("Acc_Name")
            dr("Debit") = 0
            dr("Credit") = 0
            dr("Grp_Code") = ACRow("Grp_Code")
            dr("Grp_Name") = ACRow("Grp_Name")
            dr("RGrp_Code") = ACRow("RGrp_Code")
            dr("RGrp_Name") = ACRow("RGrp_Name")
            dr("Subs_Type") = StrDBNotEmpty(ACRow("Subs_Type"))
            dr("Sub_Code") = StrDBNotEmpty(ACRow("Sub_code"))
            If Not IsDBNull(ACRow("OP_Balance")) And Not IsNetOnly Then
                If ACRow("OP_bal_type").ToString.ToUpper = "DR" Then     'debit account
                    dr("Debit") = Math.Abs(ACRow("op_balance"))
                Else
                    dr("Credit") = Math.Abs(ACRow("op_balance"))
                End If
            End If
            retTable.Rows.Add(dr)
        Next
        ACDt = Nothing
        Dim Dv As DataView
        Dv = New DataView(retTable)
        Dv.Sort = "Acc_No"
        PrepareTB("ACC_TRANS", retTable, FromDate, ToDate, IsNetOnly)

        retTable.DefaultView.RowFilter = "" 'turn off filter
        Dv.Dispose()
        Dim amt As Double = 0
        Dim Dt2 As DataTable
        If isPL Then  'P/L account so filter out the blank accounts
            retTable.Columns.Add("Balance", Type.GetType("System.Double"))
            For i = retTable.Rows.Count - 1 To 0 Step -1  'filter out blank accounts 15/10/2015
                Dim dr1 As DataRow = retTable.Rows(i)
                amt = CDbl(Math.Round(dr1("Debit") - dr1("Credit"), 2))
                If amt <> 0 Then
                    dr1("Balance") = amt
                Else
                    dr1.Delete()
                End If
            Next
            retTable.AcceptChanges()
            Return retTable
        Else
            Dt2 = retTable.Clone  'new temp dt
            For Each dr1 As DataRow In retTable.Rows
                amt = CDbl(Math.Round(dr1("Debit") - dr1("Credit"), 2))
                If amt <> 0 Then   'filter out blank accounts
                    dr = Dt2.NewRow
                    For i = 0 To Dt2.Columns.Count - 1
                        dr(i) = dr1(i)
                    Next
                    dr("Credit") = DBNull.Value
                    dr("Debit") = DBNull.Value
                    If amt > 0 Then
                        dr("Debit") = amt
                    ElseIf amt < 0 Then
                        dr("Credit") = Math.Abs(amt)
                    End If
                    Dt2.Rows.Add(dr)
                End If
            Next
            retTable.Dispose()
            Dt2.AcceptChanges()
            Return Dt2
        End If
L0:
        MsgBox(Err.Description)
        On Error Resume Next
        Return Nothing
    End Function
    Private Sub PrepareTB(ByVal MtableName As String, ByRef TempRs As DataTable, ByVal StartDate As Date, ByVal EndDate As Date, ByVal IsnetOnly As Boolean)
        Dim mQry As String
        Dim foundRows() As DataRow
        Dim DtA As DataTable
        mQry = "Select dracc_no, sum(amount) as Total from " & MtableName & " where amount is not Null "
        If IsnetOnly Then
            mQry = mQry & " and trans_date between " & DateStr(StartDate) & " and " & DateStr(EndDate)
        Else
            mQry = mQry & " and trans_date <= " & DateStr(EndDate)
        End If
        mQry = mQry & " group by dracc_No"
        DtA = GetDatatable(mQry, cnnAcc)
        For Each dr1 In DtA.Rows
            ' Use the Select method
            foundRows = TempRs.Select("Acc_No=" & dr1("drAcc_NO"))
            If foundRows.Count > 0 Then
                Dim dr2 As DataRow = foundRows(0)
                dr2("Debit") += dr1("Total")
            Else
                MsgBox("Invalid Account Number found:" & dr1("DrAcc_NO"), MsgBoxStyle.Critical, MtableName)
            End If
        Next
        mQry = "Select cracc_no, sum(amount) as Total from " & MtableName & " where amount is not Null "
        If IsnetOnly Then
            mQry = mQry & " and trans_date between " & DateStr(StartDate) & " and " & DateStr(EndDate)
        Else
            mQry = mQry & " and trans_date <= " & DateStr(EndDate)
        End If
        mQry = mQry & " group by cracc_No"
        DtA = GetDatatable(mQry, cnnAcc)
        For Each dr1 In DtA.Rows
            ' Use the Select method
            foundRows = TempRs.Select("Acc_No=" & dr1("crAcc_NO"))
            If foundRows.Count > 0 Then
                Dim dr2 As DataRow = foundRows(0)
                dr2("Credit") += dr1("Total")
            Else
                MsgBox("Invalid Account Number found:" & dr1("crAcc_NO"), MsgBoxStyle.Critical, MtableName)
            End If
        Next
        DtA.Dispose()

    End Sub

    Public Function AutoBackup(Optional ByVal BkpFolder As String = "") As Boolean
        Dim BackupFile As String
        Dim dbfile As String
        Dim sqlStr As String
        Dim cnnADODB As Connection
        Dim MProvider As String, mDbPass As String

        If Isempty(BkpFolder) Then
            BackupPathAuto(0) = GetMySetting("BACKUP", "Folder1", "D:\Backup", "", True, "S", "Backup folder 1")
            BackupPathAuto(1) = GetMySetting("BACKUP", "Folder2", "", "", True, "S", "Backup folder 2")
            BackupPathAuto(2) = GetMySetting("BACKUP", "Folder3", "", "", True, "S", "Backup folder 3")
        Else
            BackupPathAuto(0) = BkpFolder
        End If

        If cnnAcc.State <> ConnectionState.Open Then
            MsgBox("Database not Connected, Backup Failed..! ", MsgBoxStyle.Exclamation, "Backup Error")
            Exit Function
        End If

        If Not My.Computer.FileSystem.DirectoryExists(BackupPathAuto(0)) Then
            Try
                My.Computer.FileSystem.CreateDirectory(BackupPathAuto(0))
            Catch ex As Exception
                MsgBox("Unable to Create Folder for Backup :" & BackupPathAuto(0) & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
                Exit Function
            End Try
        End If

        Dim BackupName As String
        Dim applicationPath As String = G_AppPath.Replace("\", "-").Replace("/", "-")
        applicationPath = applicationPath.Replace(":", "-")
        Dim DayFolder As String = Format(TodaysDt, "ddd-") & applicationPath

        BackupFile = "\" & G_DbName & "-" & DayFolder & ".bkpmdb" ' use no space in date format in filename
        BackupName = BackupFile
        BackupFile = BackupPathAuto(0) & BackupFile
        If My.Computer.FileSystem.FileExists(BackupFile) Then
            Try
                My.Computer.FileSystem.DeleteFile(BackupFile)
            Catch ex As Exception
                MsgBox("Unable to Delete old  Backup file :" & BackupFile & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
                Exit Function
            End Try
        End If
        Dim RetVal As Boolean
        RetVal = CreateMDB(BackupFile)
        If RetVal = False Then Exit Function

        Dim mtableRS As DataTable
        Dim myOLEDBCmd = cnnAcc.CreateCommand
        Dim strTname As String
        Dim Restriction(3) As String
        Restriction(3) = "TABLE"
        cnnADODB = New Connection
        mDbPass = "<DB_PASSWORD>"
        cnnADODB.ConnectionString = "Provider=" & "Microsoft.Jet.OLEDB.4.0" & ";Jet Oledb:Database Password='" & mDbPass & "';Data Source=" & BackupFile
        cnnADODB.Open()
        mtableRS = cnnAcc.GetSchema("Tables")
        frmProgress.Show()
        frmProgress.Text = "Local Backup(Active FY) in progress, please wait"
        frmProgress.lblhead.Text = "Backup file:" & BackupFile
        frmProgress.Refresh()
        frmProgress.ProgressBar1.Minimum = 0
        frmProgress.ProgressBar1.Maximum = mtableRS.Rows.Count
        For n As Int32 = 0 To mtableRS.Rows.Count - 1
            frmProgress.ProgressBar1.Value = n
            If mtableRS.Rows(n).Item("Table_Type") = "TABLE" Or mtableRS.Rows(n).Item("Table_Type") = "BASE TABLE" Then
                strTname = mtableRS.Rows(n).Item(2).ToString
                frmProgress.Text = "Local Backup(Active FY) in progress, please wait : " & strTname
                CreateNCopyTable(cnnAcc, cnnADODB, strTname)
            End If
        Next
        cnnADODB.Close()
        If Not Isempty(BackupPathAuto(1)) Then
            If Not My.Computer.FileSystem.DirectoryExists(BackupPathAuto(1)) Then
                Try
                    My.Computer.FileSystem.CreateDirectory(BackupPathAuto(1))
                Catch ex As Exception
                    MsgBox("Unable to Create Folder for Backup :" & BackupPathAuto(1) & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
                    frmProgress.Close()
                    Exit Function
                End Try
            End If
            Try
                My.Computer.FileSystem.CopyFile(BackupFile, BackupPathAuto(1) & "\" & BackupName, True)
            Catch ex As Exception
                MsgBox("Unable create copy of  Backup file to :" & BackupPathAuto(1) & "\" & BackupName & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
            End Try
        End If

        If Not Isempty(BackupPathAuto(2)) Then
            If Not My.Computer.FileSystem.DirectoryExists(BackupPathAuto(2)) Then
                Try
                    My.Computer.FileSystem.CreateDirectory(BackupPathAuto(2))
                Catch ex As Exception
                    MsgBox("Unable to Create Folder for Backup :" & BackupPathAuto(2) & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
                    frmProgress.Close()
                    Exit Function
                End Try
            End If
            Try
                My.Computer.FileSystem.CopyFile(BackupFile, BackupPathAuto(2) & "\" & BackupName, True)
            Catch ex As Exception
                MsgBox("Unable to create copy of  Backup file to :" & BackupPathAuto(2) & "\" & BackupName & "  - " & ex.Message & vbCr & ex.Source, MsgBoxStyle.Critical, "Terminating Backup")
            End Try
        End If

        AutoBackup = True
        frmProgress.Close()
    End Function
    Public Sub CreateNCopyTable(ByRef cnnSource As OleDb.OleDbConnection, ByRef CnnNew As Object, ByRef MtableName As Object)
        Dim rs1 As Recordset
        Dim DtSrc As DataTable
        Dim DaSrc As OleDb.OleDbDataAdapter
        Dim myOLEDBCmd As OleDb.OleDbCommand
        Dim sqlStr As String
        Dim i As Int16 = 0
        Dim rec As Int64
        Dim n As Int16
        Dim nRows As Integer
        If MtableName.contains("Paste Errors") Then Exit Sub
        rs1 = New Recordset()
        myOLEDBCmd = cnnSource.CreateCommand
        DaSrc = New OleDb.OleDbDataAdapter
        DtSrc = New DataTable
        sqlStr = "Select * from " & MtableName
        myOLEDBCmd.CommandText = sqlStr
        DaSrc.SelectCommand = myOLEDBCmd

        DaSrc.FillSchema(DtSrc, SchemaType.Mapped)
        sqlStr = "Create table " & MtableName & " ( "

        For Each Dcol As DataColumn In DtSrc.Columns
            sqlStr = sqlStr & "[" & Dcol.ColumnName & "] "
            If Dcol.ColumnName.ToUpper = "PKEY" Then ' -- Check If the Coulumn Is "Pkey".
                sqlStr = sqlStr & " AUTOINCREMENT PRIMARY KEY "
            ElseIf Dcol.DataType Is Type.GetType("System.Char") Then    'A String
                sqlStr = sqlStr & " Varchar(" & Dcol.MaxLength.ToString & ") "    ' as char
            ElseIf Dcol.DataType Is Type.GetType("System.String") Then    'A String
                sqlStr = sqlStr & " Varchar(" & Dcol.MaxLength.ToString & ") "    ' a varchar
            ElseIf Dcol.DataType Is Type.GetType("System.Boolean") Then    'A bool
                sqlStr = sqlStr & "  yesno default 0 "
            ElseIf Dcol.DataType Is Type.GetType("System.UInt64") Then    '64 bit bool
                sqlStr = sqlStr & "  yesno default 0 "
            ElseIf Dcol.DataType Is Type.GetType("System.Byte") Then
                sqlStr = sqlStr & "   BYTE "
            ElseIf Dcol.DataType Is Type.GetType("System.SByte") Then
                sqlStr = sqlStr & "  BYTE "
            ElseIf Dcol.DataType Is Type.GetType("System.Byte[]") Then
                sqlStr = sqlStr & " LONGBINARY "
            ElseIf Dcol.DataType Is Type.GetType("System.Int16") Then
                sqlStr = sqlStr & "  SHORT "
            ElseIf Dcol.DataType Is Type.GetType("System.Int32") Then
                sqlStr = sqlStr & "  Long "
            ElseIf Dcol.DataType Is Type.GetType("System.Int64") Then   'A bigint 
                MsgBox(Dcol.ColumnName & ":" & MtableName)
                sqlStr = sqlStr & "  Long "
            ElseIf Dcol.DataType Is Type.GetType("System.Double") Then
                sqlStr = sqlStr & " Double default 0 "
            ElseIf Dcol.DataType Is Type.GetType("System.Single") Then  'single
                sqlStr = sqlStr & " Single default 0 "
            ElseIf Dcol.DataType Is Type.GetType("System.Decimal") Then
                sqlStr = sqlStr & " Currency default 0 "
            ElseIf Dcol.DataType Is Type.GetType("System.DateTime") Then   'A Date or DateTime.
                sqlStr = sqlStr & " Datetime "
            Else
                MsgBox("Unknown type " & MtableName & Dcol.ColumnName & " - " & Dcol.DataType.ToString)
            End If
            If i <> DtSrc.Columns.Count - 1 Then
                sqlStr = sqlStr & ","
            End If                           ' Add a comma between column identifiers. 
            i = i + 1
        Next
        sqlStr = sqlStr & ")"

        Try ' Create the table.
            CnnNew.Execute(sqlStr)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & sqlStr, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        DtSrc = Nothing
        DtSrc = New DataTable
        DaSrc.Fill(DtSrc)

        rec = 0
        frmProgress.ProgressBar2.Value = 0
        frmProgress.ProgressBar2.Minimum = 0
        frmProgress.ProgressBar2.Maximum = DtSrc.Rows.Count
        rs1.Open("Select * from " & MtableName, CnnNew, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        For Each Drow As DataRow In DtSrc.Rows
            rs1.AddNew()
            For n = 0 To rs1.Fields.Count - 1
                If rs1.Fields(n).Name.ToUpper <> "PKEY" And Not IsDBNull(Drow.Item(n)) Then
                    rs1.Fields(n).Value = Drow.Item(n)
                End If
            Next

            rs1.Update()
            frmProgress.ProgressBar2.Value += 1
            rec = rec + 1
            If rec > 1000 Then
                Sleep(1000)
                rec = 0
            End If
        Next
        rs1.Close()
        rs1 = Nothing
        DtSrc.Dispose()
        DaSrc.Dispose()
        myOLEDBCmd.Dispose()
    End Sub
    Public Function CreateMDB(ByRef filename As Object) As Boolean
        Try
            Dim cat As New ADOX.Catalog
            Dim mDbPass As String = "<DB_PASSWORD>"
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filename & ";Jet Oledb:Database Password='" & mDbPass & "'")
            Return True
        Catch ex As Exception
            If Not CreateMDBDao(filename) Then
                MsgBox("Database creation failed: " & ex.Message, MsgBoxStyle.Critical)
                Return False
            End If
        End Try
    End Function
    Public Function CreateMDBDao(ByVal filename As Object) As Boolean
        Dim dbeng As DAO.Workspace = New DAO.DBEngine().Workspaces(0)
        Try
            dbeng.CreateDatabase(filename, ";LANGID=0x0409;CP=1252;COUNTRY=0")
            If My.Computer.FileSystem.FileExists(filename) Then
                Return True
            Else
                MsgBox("Unable to create data base", MsgBoxStyle.Critical, "Database Creation failed")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.Source, MsgBoxStyle.Critical, "Database Creation failed")
        End Try
    End Function
    Function OpenJetDB(ByRef Cnn As ADODB.Connection, ByVal mDbName As String, Optional ByRef mPwd As String = "<DB_PASSWORD>") As Boolean
        Try
            Cnn.ConnectionString = "provider=" & G_Provider & " ; data source=" & mDbName & "; jet oledb:database password='" & mPwd & "'"
            Cnn.Open()
            Return True
        Catch ex As Exception
            MsgBox("Failed to open DB:" & mDbName & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    Public Function Valid_Code_Charectors(ByVal code As String) As String
        code = UCase(Trim(code))
        code = code.Replace("'", "")
        code = code.Replace("%", "")
        code = code.Replace("*", "")
        Return code
    End Function
    Public Function ExistField(ByVal fldName, ByVal tblName, ByRef Cnn) As Boolean
        Dim rstTempY As DataTable
        ExistField = False
        rstTempY = GetDatatable("Select * from " & tblName & " Where 2=1", cnnAcc)
        For i As Int32 = 0 To rstTempY.Columns.Count - 1
            If rstTempY.Columns.Item(i).ColumnName.ToUpper = fldName.ToString.ToUpper Then
                ExistField = True
                Exit For
            End If
        Next
        rstTempY.Dispose()
    End Function
    Public Sub ThemeSet(ByVal Mcont, ByVal mBackcolor, ByVal mFontColor)
        Mcont.BackColor = mBackcolor
        Mcont.forecolor = mFontColor
        For Each ctl As Control In Mcont.Controls
            If TypeOf ctl Is DataGridView Then
                Dim GV As DataGridView = DirectCast(ctl, DataGridView)
                With GV
                    .BackgroundColor = mBackcolor
                    .RowHeadersDefaultCellStyle.BackColor = mBackcolor
                    .RowHeadersDefaultCellStyle.ForeColor = mFontColor
                    .DefaultCellStyle.BackColor = mBackcolor
                    .DefaultCellStyle.ForeColor = mFontColor
                    .GridColor = Color.PaleGreen
                    .AlternatingRowsDefaultCellStyle.BackColor = mBackcolor
                    .AlternatingRowsDefaultCellStyle.ForeColor = mFontColor
                End With
            ElseIf TypeOf ctl Is ListView Then
                Dim LV As ListView = DirectCast(ctl, ListView)
                With LV
                    .BackColor = mBackcolor
                    .ForeColor = G_FontColor
                End With

            Else
                If ctl.HasChildren Then
                    ctl.ForeColor = mFontColor
                    ThemeSet(ctl, mBackcolor, mFontColor)
                Else
                    If TypeOf ctl Is DateTimePicker Then
                    ElseIf TypeOf ctl Is ComboBox Then
                    ElseIf TypeOf ctl Is CheckBox Then
                        ctl.ForeColor = mFontColor
                        ctl.BackColor = mBackcolor
                    ElseIf TypeOf ctl Is TabControl Then
                        Dim tabC As TabControl = DirectCast(ctl, TabControl)

                        For Each Tbse As TabPage In tabC.TabPages
                            Tbse.BackColor = mBackcolor
                            Tbse.ForeColor = mFontColor
                            ctl.ForeColor = mFontColor
                            For Each ctl3 As Control In tabC.Controls
                                ThemeSet(ctl3, mBackcolor, mFontColor)
                            Next
                        Next
                    ElseIf TypeOf ctl Is TextBox Then
                    ElseIf TypeOf ctl Is Button Then
                        Dim Btn As Button = DirectCast(ctl, Button)
                        Btn.ForeColor = mFontColor
                        Btn.FlatStyle = FlatStyle.Flat
                        Btn.BackColor = G_ButtonColor
                    Else
                        ctl.BackColor = mBackcolor
                        ctl.ForeColor = mFontColor
                    End If
                End If
            End If
        Next
    End Sub
    Public Function SortDataTable(ByRef dTable As DataTable, FldName As String) As DataTable
        Dim Dv As DataView
        Dim NewTable As DataTable
        Dim dr1 As DataRow
        Dv = New DataView(dTable)
        NewTable = dTable.Clone  'new temp dt
        Dv.Sort = FldName

        For lnO As Long = 0 To Dv.Count - 1
            dr1 = NewTable.NewRow
            For lnF As Integer = 0 To dTable.Columns.Count - 1
                dr1(lnF) = Dv(lnO)(lnF)
            Next
            NewTable.Rows.Add(dr1)
        Next

        dTable.Clear()
        Return NewTable
    End Function
    Public Sub OpenDoc(strTransNo As String)
        Dim mVCode As String = Microsoft.VisualBasic.Left$(strTransNo, 3)
        Dim mvch As Long = Val(Microsoft.VisualBasic.Mid$(strTransNo, 5))
        Select Case mVCode
            Case "BIL"
                Dim F1 As New frmBilling
                F1.Hide()
                F1.MdiParent = frmHome
                F1.Show()
                F1.CheckNload(mvch, True)
                F1.BringToFront()
            Case "REC"
                Dim F1 As New frmReceipt
                F1.Show()
                F1.CheckNload(mvch, "")
                F1.BringToFront()
            Case "PAY"
                Dim F1 As New frmPayment
                F1.Show()
                F1.CheckNload(mvch, "")
                F1.BringToFront()
            Case "JRN"
                Dim F1 As New frmJournal
                F1.Show()
                F1.CheckNload(mvch, "")
                F1.BringToFront()
            Case "SLS"
                Dim F1 As New frmsales
                F1.Show()
                F1.CheckNload(mvch)
                F1.BringToFront()
            Case "SRT"
                Dim F1 As New frmSalesRet
                F1.Show()
                F1.CheckNload(mvch)
                F1.BringToFront()
            Case "PUR"
                Dim F1 As New frmpurchase
                F1.Show()
                F1.CheckNload(mvch)
                F1.BringToFront()
            Case "PRT"
                Dim F1 As New frmpurchret
                F1.Show()
                F1.CheckNload(mvch)
                F1.BringToFront()
        End Select
    End Sub

    Public Function CompactMDBjet4(ByRef Sourcefile As String, DestFile As String, ByVal OldPWd As String, Optional NewPWd As String = "", Optional isSilent As Boolean = False) As Boolean
        Dim JE As Object
        JE = CreateObject("JRO.JetEngine")
        Dim pstr1 As String
        Dim pstr2 As String
        Dim pstar = OldPWd
        If Isempty(NewPWd) Then NewPWd = pstar
        pstr1 = "provider=microsoft.jet.oledb.4.0; data source=" & DestFile & IIf(Isempty(pstar), ";", "; jet OLEDB:Database password=" & NewPWd)
        pstr2 = "provider=microsoft.jet.oledb.4.0; data source=" & Sourcefile & IIf(Isempty(pstar), ";", "; jet OLEDB:Database password=" & pstar)
        Try
            JE.CompactDatabase(pstr2, pstr1)
            CompactMDBjet4 = True
            If isSilent = False Then
                MsgBox("Database Successfully Compacted", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Compact db Failed, :" & ex.Message, MsgBoxStyle.Information)
        End Try
        JE = Nothing
    End Function
    Public Sub ExporttoExcelDT(ByVal Title As String, ByVal dt1 As DataTable, Optional ByVal NoofColstoDisp As Int16 = 0)
        Dim excelobj As Object
        Dim exbook As Object
        Dim exsheet As Object
        Dim rowid As Int32
        Dim colid As Integer
        On Error GoTo Err_h
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        excelobj = CreateObject("Excel.Application")
        If excelobj Is Nothing Then
            MsgBox("This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        exbook = excelobj.Workbooks.Add
        exsheet = exbook.Worksheets.Item(1)

        Dim StartRow, StartCol As Integer
        StartRow = 3
        StartCol = 1
        Dim Ncols As Int32
        If NoofColstoDisp = 0 Then
            NoofColstoDisp = dt1.Columns.Count
        Else
            If NoofColstoDisp > dt1.Columns.Count Then
                NoofColstoDisp = dt1.Columns.Count
            End If
        End If

        For Ncols = 0 To NoofColstoDisp - 1
            exsheet.cells(StartRow, Ncols + 1) = dt1.Columns.Item(Ncols).ColumnName
            StartCol = StartCol + 1
        Next Ncols
        StartCol = 1
        StartRow = StartRow + 1
        Dim i As Int32
        Dim j As Int32
        For i = 0 To dt1.Rows.Count - 1
            StartCol = 1
            For j = 0 To NoofColstoDisp - 1
                exsheet.cells(StartRow, j + 1) = dt1.Rows(i).Item(j)
                StartCol = StartCol + 1
            Next j
            StartRow = StartRow + 1
        Next i

        exsheet.columns.autofit()
        exsheet.Cells(1, 1) = Title
        excelobj.visible = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
        excelobj = Nothing
        exsheet = Nothing
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Exit Sub
Err_h:
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Unable to Export, Excel may not be installed")
    End Sub

    Public Sub Altertables()
        Dim mTmp As String
        Dim DBversion As Integer = 1
        Dim CDBversion As Integer = Val(GetMySetting("GENERAL", "DBVERSION", "0", "", True, "S", "DB Version for Table Alter"))
        If CDBversion = DBversion Then Exit Sub
        mTmp = "Vehicle_Master"
        If Not ExistTableOLEDB(mTmp) Then
            RunSQLcmd("Create table Vehicle_Master (Veh_ID Integer, Mobile text(15), Cust_name text(50),Address text(50),VehReg_No text(15),Veh_type short,Veh_model text(40),Inactive YesNo,pKey AUTOINCREMENT PRIMARY KEY )")
        End If
        mTmp = "Vehicle_Insurance"
        If Not ExistTableOLEDB(mTmp) Then
            RunSQLcmd("Create table Vehicle_Insurance (VehID Integer, Insurer text(40),policy_no text(25),policy_type short ,ncb_rate single,OD_amt single,TP_amt single,GST_amt single,Total_amt single,policy_Date datetime,start_date datetime,expiry_date datetime,remind_date datetime,commission single,point single,status short,notes varchar(100),latest yesno,back_colour long ,pKey AUTOINCREMENT PRIMARY KEY )")
        End If
        If Not ExistField("Remarks", "Vehicle_Insurance", cnnAcc) Then
            RunSQLcmd("alter table Vehicle_Insurance add Remarks text(20)")
            RunSQLcmd("update Vehicle_Insurance set Remarks=''")
        End If
        If Not ExistField("policy_type_Str", "Vehicle_Insurance", cnnAcc) Then
            RunSQLcmd("alter table Vehicle_Insurance add policy_type_Str text(30)")
            RunSQLcmd("update Vehicle_Insurance set policy_type_Str=''")
        End If
        If Not ExistField("Veh_type_str", "Vehicle_Master", cnnAcc) Then
            RunSQLcmd("alter table Vehicle_Master add Veh_type_str text(30)")
            RunSQLcmd("update Vehicle_Master set Veh_type_str=''")
        End If

        mTmp = "DocImages"
        If Not ExistTableOLEDB(mTmp) Then
            RunSQLcmd("Create table DocImages (pkey AUTOINCREMENT PRIMARY KEY,ID_STR VARCHAR(30),DocFileName text(50),SL_No short ,DocImage OLEObject)")
        End If
        If Not ExistField("Folder_path", "Vehicle_Master", cnnAcc) Then
            RunSQLcmd("alter table Vehicle_Master add Folder_path text(100)")
            RunSQLcmd("update Vehicle_Master set Folder_path=''")
        End If

        If Not ExistField("op_cost", "products", cnnAcc) Then
            RunSQLcmd("alter table products add op_cost single default 0")
            RunSQLcmd("update products set op_cost=cost")
        End If

        mTmp = "AEPS"
        If Not ExistTableOLEDB(mTmp) Then
            RunSQLcmd("Create table AEPS (Entry_No Long,Entry_Date datetime, voucher_no varchar(10),fromAcc_No integer,Rec_AccNo integer,Amount single,charge single,Notes varchar(100),Cust_Name varchar(50),Mobile varchar(25),Pkey AUTOINCREMENT PRIMARY KEY)")
        End If
        If GetRecordCount("select * from accounts where acc_no=86") = 0 Then
            RunSQLcmd("insert into accounts (Grp_Code,Grp_Name,Acc_Name,Acc_No,RGRP_Name,RGRP_Code,op_Balance,op_bal_type,subs_type,isVisible) " &
"values (23,'OTHER LIABILITIES','AEPS',86,'ASSET',1,0,'CR','G',1)")
        End If
        mTmp = "Service_Slip"
        If Not ExistTableOLEDBOL(mTmp, cnnAcc) Then
            RunSQLcmdOL(cnnAcc, "create table Service_Slip  ( Entry_No Long ,pKey AUTOINCREMENT PRIMARY KEY , Entry_date datetime,VchrNo text(15),Phone_no varchar(25)," &
                        "item_id long,user_id text(15),add_time datetime,edit_time datetime,edited_by text(15),party_name varchar(50)," &
                        "notes varchar(100),login_id varchar(50),login_info varchar(50)  )")
        End If
        If Not ExistField("Status", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add Status short default 2")
            RunSQLcmd("update Service_Slip set Status=2")
        End If
        If Not ExistField("Status_mess", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add Status_mess text(10)")
            RunSQLcmd("update Service_Slip set Status_mess='Completed'")
        End If

        If Not ExistField("Add1", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add Add1 text(50)")
            RunSQLcmd("update Service_Slip set Add1=''")
        End If
        If Not ExistField("Remarks", "bills", cnnAcc) Then
            RunSQLcmd("alter table bills add Remarks text(100)")
            RunSQLcmd("update bills set Remarks=''")
        End If
        If Not ExistField("Service_Name", "AEPS", cnnAcc) Then
            RunSQLcmd("alter table AEPS add Service_Name text(30)")
            RunSQLcmd("update AEPS set Service_Name='AEPS'")
        End If
        If Not ExistField("Token_No", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add Token_No Integer")
            RunSQLcmd("update Service_Slip set Token_No=0")
        End If
        If Not ExistField("need_WAM", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add need_WAM YesNo")
            RunSQLcmd("update Service_Slip set need_WAM=false")
        End If
        If Not ExistField("done_WAM", "Service_Slip", cnnAcc) Then
            RunSQLcmd("alter table Service_Slip add done_WAM YesNo")
            RunSQLcmd("update Service_Slip set done_WAM=false")
        End If



        mTmp = "Token_Serial"
        If Not ExistTableOLEDBOL(mTmp, cnnAcc) Then
            RunSQLcmdOL(cnnAcc, "create table Token_Serial  (Token_Type short,Token_date datetime, Token_No Integer ,pKey AUTOINCREMENT PRIMARY KEY)")
        End If


        mTmp = "ToDo_Reminder"
        If Not ExistTableOLEDBOL(mTmp, cnnAcc) Then
            RunSQLcmdOL(cnnAcc, "create table ToDo_Reminder  ( Entry_No Long,Entry_Date DateTime ,pKey AUTOINCREMENT PRIMARY KEY , Due_date datetime,Description text(100)," &
                        "add_time datetime,edit_time datetime,edited_by text(15),party_name varchar(100),notes varchar(100),is_Done YesNo )")
        End If

        If Not ExistField("User_ID", "ToDo_Reminder", cnnAcc) Then
            RunSQLcmd("alter table ToDo_Reminder add User_ID text(15)")
        End If
        If Not ExistField("Message", "ToDo_Reminder", cnnAcc) Then
            RunSQLcmd("alter table ToDo_Reminder add Message text(250)")
        End If
        If Not ExistField("Phone", "ToDo_Reminder", cnnAcc) Then
            RunSQLcmd("alter table ToDo_Reminder add Phone text(25)")
        End If
        If Not ExistField("Doc_Type", "ToDo_Reminder", cnnAcc) Then
            RunSQLcmd("alter table ToDo_Reminder add Doc_Type Short default 0")
            RunSQLcmd("update ToDo_Reminder set Doc_Type =0")
        End If
        If Not ExistField("Exp_Date", "ToDo_Reminder", cnnAcc) Then
            RunSQLcmd("alter table ToDo_Reminder add Exp_Date DateTime")
        End If
        If Not ExistField("user_id", "AEPS", cnnAcc) Then
            RunSQLcmd("alter table aeps add user_id text(15),add_time datetime,edit_time datetime,edited_by text(15)")
        End If

        If CDBversion < 1 Then
            RunSQLcmd("alter table users alter user_pass varchar(30)")
        End If
        SetMySetting("GENERAL", "DBVERSION", DBversion.ToString)
    End Sub

    ''' <summary>
    ''' Makes user text literal inside a RowFilter LIKE pattern. Wildcards and brackets are wrapped
    ''' in brackets and a quote is doubled, so "50%" becomes "50[%]" and "O'Neil" becomes "O''Neil".
    ''' </summary>
    Public Function EscapeFilterText(ByVal mtext As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In mtext
            If c = "*"c Or c = "%"c Or c = "["c Or c = "]"c Then
                sb.Append("[").Append(c).Append("]")
            ElseIf c = "'"c Then
                sb.Append("''")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

End Module
