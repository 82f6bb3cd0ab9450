Imports System.Data.OleDb
Imports System.IO
Imports System.Management
Imports System.Net.NetworkInformation

''' <summary>
''' Shared helpers for a Windows Forms app that keeps its data in Access (Jet) databases through OLE
''' DB, ADO and DAO. Two module-level connections carry the data work: cnnConnect serves user
''' lookups and record counts, and cnnAcc serves the billing database, whose schema OpenBillDB
''' extends, along with the serial-number, token and login-log routines. UserCheckOL loads one user
''' row into UserDetails and decrypts its password with Decrypt_passOL, which reverses Crypt_passOL.
''' GetProdKey builds a 15-character machine key from the MAC address, the BIOS serial or the drive
''' serial, and formatProdKey adds or strips dashes in it. Many routines show errors in a message
''' box instead of throwing, and then return a default value.
''' </summary>
Module Module1
    'Global Data Access Objects
    Public cnnConnect As New OleDbConnection
    ''' <summary>
    ''' Billing database connection, opened through OpenBillDB; SerialGetUpdOL and GetNextToken copy
    ''' its connection string into their own ADODB connections.
    ''' </summary>
    Public cnnAcc As New OleDbConnection
    Public isDemoMode As Boolean = False
    Public webUrl As String = My.Settings.webUrl
    Public LatestDBName As String = ""
    ''' <summary>
    ''' Module-wide reader reused by UserCheckOL, so only one lookup can hold it open at a time.
    ''' </summary>
    Dim DRS As OleDbDataReader

    Public G_AppFolder As String
    Public G_CompCode As String = "C001"
    Public G_ControlDB As String = "Control.mdb"

    ''' <summary>
    ''' Filled by UserCheckOL on a successful lookup and reset to defaults at the start of every
    ''' call.
    ''' </summary>
    Public UserDetails As UserData
    Public ActiveUser As UserData
    Public ActiveUserOL As UserData
    Public ActiveUserBill As UserData

    ''' <summary>
    ''' One user's login and permission settings as read from the Users table.
    ''' </summary>
    Public Structure UserData
        Public userID As String
        Public user_Name As String
        Public Password As String
        Public DaysForward As Short
        Public DaysBackward As Short
        Public IsAdmin As Boolean
        Public IsApprover As Boolean
        Public UserType As Integer
        Public user_group As String
        Public AgencyID As String
        Public Scheme As String
    End Structure
    ''' <summary>
    ''' Centers a form inside Frmmain's size; only X and Y are applied, so the width and height of 0
    ''' passed to SetBounds are ignored.
    ''' </summary>
    Public Sub Centerme(ByRef mform As Object)
        Dim xLoc As Long
        Dim yLoc As Long
        yLoc = (Frmmain.Height - mform.height) / 2
        xLoc = (Frmmain.Width - mform.width) / 2
        mform.SetBounds(xLoc, yLoc, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
    End Sub
    ''' <summary>
    ''' Returns True for DBNull, Nothing or text that is blank once spaces are trimmed, e.g. "   "
    ''' becomes "" and gives True; any other text returns False at the IsNullOrEmpty check.
    ''' </summary>
    Function Isemptyol(ByVal stext As Object) As Boolean
        If IsDBNull(stext) Then
            stext = ""
        End If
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
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Walks the control tree recursively: containers are searched for their own children, plain
    ''' TextBoxes are cleared only when mClear is set, and every control visited, containers
    ''' included, gets Enabled = mEnable.
    ''' </summary>
    Public Sub ClearNEnable(Mobj, mEnable, mClear)
        Dim ctrls As Control
        For Each ctrls In Mobj.Controls
            If ctrls.HasChildren = True Then
                Call ClearNEnable(ctrls, mEnable, mClear)
            ElseIf TypeOf ctrls Is TextBox And mClear Then
                ctrls.Text = ""
            End If
            ctrls.Enabled = mEnable
        Next

    End Sub

    ''' <summary>
    ''' Centers the form on the full primary screen bounds, taskbar area included, and again only
    ''' moves it.
    ''' </summary>
    Public Sub CenterScreen(ByVal mform As Object)
        Dim xLoc As Long
        Dim yLoc As Long
        yLoc = (My.Computer.Screen.Bounds.Size.Height - mform.height) / 2
        xLoc = (My.Computer.Screen.Bounds.Size.Width - mform.width) / 2
        mform.SetBounds(xLoc, yLoc, 0, 0,
                               BoundsSpecified.X Or BoundsSpecified.Y)
    End Sub
    ''' <summary>
    ''' Runs a query and returns its rows in a new DataTable; Fill opens and closes cnn itself when
    ''' it is closed, and on failure the message is shown and the empty table is returned.
    ''' </summary>
    Public Function GetDatatableOL(ByVal mQry As String, ByVal cnn As OleDbConnection) As DataTable
        Dim cmdGet As OleDbCommand
        Dim DAS As OleDbDataAdapter
        Dim cmdBuildr As OleDbCommandBuilder
        Dim dsAllRecords As DataSet
        Dim DTS As DataTable
        cmdGet = New OleDb.OleDbCommand(mQry, cnn)
        DAS = New OleDbDataAdapter(cmdGet)
        cmdBuildr = New OleDbCommandBuilder(DAS)
        dsAllRecords = New DataSet
        DTS = New DataTable
        Try
            DAS.Fill(DTS)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The returned DataTable stays usable after the command and adapter are disposed, because
        ' Fill has already copied the rows.
        cmdGet.Dispose()
        DAS.Dispose()
        GetDatatableOL = DTS
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as a Long, e.g. for a MAX() query; no rows or a
    ''' DBNull value (such as MAX over an empty table) give 0.
    ''' </summary>
    Public Function GetNavigNoOL(ByVal mqry As String, cnn As OleDbConnection) As Long
        Dim DTS As DataTable
        DTS = GetDatatableOL(mqry, cnn)
        GetNavigNoOL = 0
        Try
            If DTS.Rows.Count > 0 Then
                GetNavigNoOL = IIf(IsDBNull(DTS.Rows(0)(0)), 0, (DTS.Rows(0)(0)))

            End If
            DTS = Nothing
        Catch ex As Exception
            MsgBox("Error Getting Navigation No " & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Executes an action statement on an open connection and returns True on success; on failure
    ''' it shows the error and returns False instead of throwing.
    ''' </summary>
    Function RunSQLcmdOL(ByVal cnn As OleDbConnection, ByVal mcmd As String) As Boolean
        Dim mcmdSQL As OleDbCommand
        mcmdSQL = New OleDbCommand(mcmd, cnn)
        mcmdSQL.CommandText = mcmd
        mcmdSQL.CommandType = CommandType.Text
        Try
            mcmdSQL.ExecuteNonQuery()
            RunSQLcmdOL = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error in SQL Command")
            RunSQLcmdOL = False
        End Try
        mcmdSQL.Dispose()
    End Function
    ''' <summary>
    ''' Reads a value under HKEY_CURRENT_USER\Software\&lt;entry assembly name&gt;, creating that
    ''' key when missing, and returns mdef when the value is absent; after an error the result is
    ''' Nothing.
    ''' </summary>
    Public Function GetRegistryKeyOL(ByVal mkey As String, ByVal mdef As String) As String
        Dim reg As Microsoft.Win32.RegistryKey
        Dim mname As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
        Try
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & mname, True)        'retrieving the values
            If reg Is Nothing Then
                reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)        'retrieving the values
                reg.CreateSubKey(mname, Microsoft.Win32.RegistryKeyPermissionCheck.Default)
                reg.Close()
                reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & mname, True)        'retrieving the values
            End If
            GetRegistryKeyOL = CStr(reg.GetValue(mkey, mdef))
            reg.Close()
        Catch ex As Exception
            MsgBox("Error : GetRegistryKey =" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes under the same key; it is expected to exist already (GetRegistryKeyOL creates it),
    ''' since OpenSubKey returns Nothing for a missing key.
    ''' </summary>
    Public Sub SetRegistryKeyOL(ByVal mkey As String, ByVal mnewval As String)
        Dim reg As Microsoft.Win32.RegistryKey
        Dim mname As String = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
        reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & mname, True)        'retrieving the values
        reg.SetValue(mkey, mnewval)
        reg.Close()
    End Sub

    ''' <summary>
    ''' Counts the rows the query returns on cnnConnect by loading them all; a failed query leaves
    ''' the table empty, so the count is 0.
    ''' </summary>
    Public Function GetRecordCountOL(ByVal mQry As String) As Long
        Dim cmdGet As OleDbCommand
        Dim DAS As OleDbDataAdapter
        Dim cmdBuildr As OleDbCommandBuilder
        Dim dsAllRecords As DataSet
        Dim DTS As DataTable
        cmdGet = New OleDb.OleDbCommand(mQry, cnnConnect)
        DAS = New OleDbDataAdapter(cmdGet)
        cmdBuildr = New OleDbCommandBuilder(DAS)
        dsAllRecords = New DataSet
        DTS = New DataTable
        GetRecordCountOL = 0
        Try
            DAS.Fill(DTS)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        GetRecordCountOL = DTS.Rows.Count
        cmdGet.Dispose()
        DAS.Dispose()
        DTS.Dispose()
    End Function

    ''' <summary>
    ''' In mode "A" (adding a user) success means the ID is not taken yet; in any other mode success
    ''' means the ID exists and its row is copied into UserDetails. isSilent only hides the "Invalid
    ''' ID" message.
    ''' </summary>
    Public Function UserCheckOL(ByVal sCode As String, ByVal sMode As String, Optional isSilent As Boolean = False) As Boolean
        Dim cmd1 As New OleDbCommand
        ' Defaults are set before any lookup so that a failed or empty check leaves UserDetails in
        ' a known state.
        UserDetails.user_Name = ""
        UserDetails.userID = ""
        UserDetails.Password = ""
        UserDetails.DaysForward = 0
        UserDetails.DaysBackward = 0
        UserDetails.IsAdmin = False
        UserDetails.IsApprover = False
        UserDetails.user_group = "1"
        UserDetails.Scheme = "B"
        If Isemptyol(sCode) Then Return False
        cmd1.Connection = cnnConnect
        cmd1.CommandText = "Select * from Users where User_ID=?"
        ' OLE DB parameters are positional, so the "?" name is just a label for the single
        ' placeholder.
        cmd1.Parameters.AddWithValue("?", Trim(sCode))
        DRS = cmd1.ExecuteReader()
        Try
            If sMode = "A" Then
                If DRS.Read() = False Then
                    UserCheckOL = True
                Else
                    MsgBox(DRS("User_ID") & vbCr & DRS("User_name"), MsgBoxStyle.Exclamation, "Code Already Exist")
                    UserCheckOL = False
                End If
            ElseIf DRS.Read() = False Then
                If isSilent = False Then MsgBox("Invalid ID", MsgBoxStyle.Exclamation)
                UserCheckOL = False
            Else
                UserCheckOL = True
                ' The stored ID is the caller's code in upper case, not the value read from the
                ' table.
                UserDetails.userID = sCode.ToUpper
                UserDetails.user_Name = StrDBNotEmpty(DRS("User_name"))
                UserDetails.Password = StrDBNotEmpty(Decrypt_passOL(StrDBNotEmpty(DRS("User_Pass"))))
                UserDetails.IsAdmin = DRS("Isadmin")
                UserDetails.IsApprover = DRS("IsApprover")
                UserDetails.user_group = StrDBNotEmpty(DRS("User_group"))
                UserDetails.AgencyID = StrDBNotEmpty(DRS("notes2"))
                UserDetails.Scheme = StrDBNotEmpty(DRS("Scheme"))
            End If
        Finally
            ' Finally closes the shared reader on every path so the next call can run
            ' ExecuteReader on cnnConnect again.
            DRS.Close()
        End Try
        cmd1.Dispose()
    End Function
    ''' <summary>
    ''' Shifts each character by the code of the first character plus one; e.g. "AB" gives key 66
    ''' and codes 131,132. The first encrypted code is always 2*c+1 for first character c, which
    ''' lets Decrypt_passOL recover the key.
    ''' </summary>
    Public Function Crypt_passOL(ByVal mstring As String)
        Dim crypt_data As String = ""
        Dim scr As String
        If Isemptyol(mstring) Then mstring = ""
        If Len(mstring) = 0 Then
            Crypt_passOL = ""
            Exit Function
        End If
        Dim strLen, i, cMid, Cr As Short
        strLen = Len(mstring)
        ' The length before trimming is kept in strLen so the output can be padded back to that
        ' length.
        mstring = Trim(mstring)
        cMid = Len(mstring)
        Cr = Asc(Left(mstring, 1)) + 1
        For i = 1 To cMid
            crypt_data = crypt_data & Chr(Asc(Mid(mstring, i, 1)) + Cr)
        Next
        Cr = cMid
        If Len(crypt_data) = strLen Then
            Crypt_passOL = crypt_data
            Exit Function
        Else
            ' When trimming shortened the text, the tail is a vbCr marker followed by filler
            ' characters taken backwards from the encrypted text; e.g. "AB  " (length 4, trimmed
            ' 2) adds vbCr and Chr(132+4), so the result is 4 characters again.
            scr = vbCr
            For i = cMid + 2 To strLen
                scr = scr & Chr(Asc(Mid(crypt_data, Cr, 1)) + i)
                Cr = Cr - 1
                If Cr = 0 Then Cr = cMid
            Next
            crypt_data = crypt_data & scr
            Crypt_passOL = crypt_data
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Reverses Crypt_passOL: key = (first code - 1) / 2 + 1, e.g. (131-1)/2+1 = 66, so 131 gives
    ''' back 65 ("A").
    ''' </summary>
    Public Function Decrypt_passOL(ByVal mstring As String)
        Dim crypt_data As String = ""
        If Len(mstring) = 0 Then Decrypt_passOL = crypt_data : Exit Function
        If IsDBNull(mstring) Then mstring = ""

        Dim cMid, Cr, i, strLen As Short
        strLen = Len(mstring)
        Cr = (Asc(Left(mstring, 1)) - 1) / 2 + 1
        For i = 1 To strLen
            cMid = Asc(Mid(mstring, i, 1)) - Cr
            ' A decoded vbCr (code 13) is the padding marker written by Crypt_passOL, so decoding
            ' stops there and the filler after it is dropped.
            If cMid + Cr = 13 Then Exit For
            crypt_data = crypt_data & Chr(cMid)
        Next
        Decrypt_passOL = crypt_data
    End Function
    'BRITEVO Specific Functions
    Public Function GetProdKey() As Object
        ' Tries the MAC address first, then the BIOS serial, then the drive serial, moving on
        ' whenever the value is blank or looks like filler text (dots, "serial", "number", "OEM",
        ' "default" and similar).
        Dim mProdKey As String = ""
        mProdKey = GetMacAddress()
        ' A MAC such as 00:1A:2B:3C:4D:5E becomes 001A2B3C4D5E, 12 characters, and is later padded
        ' with three zeros to 15.
        mProdKey = Microsoft.VisualBasic.Left(mProdKey.Replace(":", ""), 15)
        If Isemptyol(mProdKey) Or mProdKey.Contains("....") Or mProdKey.ToLower.Contains("serial") Or mProdKey.ToLower.Contains("number") Or mProdKey.ToLower.Contains("by o") Or mProdKey.Contains("efault") Or mProdKey.ToLower.Contains("ed by") Or mProdKey.Contains("OEM") Then
            mProdKey = GetBiosSerial()
        End If
        If Isemptyol(mProdKey) Or mProdKey.Contains("....") Or mProdKey.ToLower.Contains("serial") Or mProdKey.ToLower.Contains("number") Or mProdKey.ToLower.Contains("by o") Or mProdKey.Contains("efault") Or mProdKey.ToLower.Contains("ed by") Or mProdKey.Contains("OEM") Then
            mProdKey = GetDriveSLNO()
        End If
        ' Longer values are cut to 15 with Mid starting at Length-15; e.g. for 20 characters,
        ' characters 5 to 19 are kept.
        If mProdKey.Length > 15 Then mProdKey = Mid(mProdKey, mProdKey.Length - 15, 15)
        ' Shorter values are right-padded with zeros, e.g. "ABC" becomes "ABC" followed by twelve
        ' zeros.
        If mProdKey.Length < 15 Then mProdKey = mProdKey & StrDup(15 - mProdKey.Length, "0")
        Return mProdKey
    End Function
    ''' <summary>
    ''' Returns the MAC of the first IP-enabled adapter that WMI lists with a MacAddress, or "" when
    ''' none has one.
    ''' </summary>
    Public Function GetMacAddress() As String
        Dim MOSearcher As ManagementObjectSearcher
        Dim moc As ManagementObjectCollection = Nothing
        Dim mo As ManagementObject
        Dim s As String
        Dim strQuery As String = "SELECT * FROM Win32_NetworkAdapterConfiguration where IPEnabled = true"
        MOSearcher = New ManagementObjectSearcher(strQuery)
        moc = MOSearcher.Get
        For Each mo In moc
            s = mo.Item("MacAddress")
            If s IsNot Nothing Then
                Return s
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Returns the first BIOS serial number that is not blank, or the last value read (possibly "")
    ''' when all are blank.
    ''' </summary>
    Public Function GetBiosSerial() As String
        Dim serial As String = ""
        Dim mquery As New SelectQuery("Win32_bios")
        Dim searchProcedure As New ManagementObjectSearcher(mquery)
        Dim item As ManagementObject = New ManagementObject
        For Each item In searchProcedure.Get
            serial = item("serialnumber").ToString
            If Not Isemptyol(serial) Then Exit For
        Next
        Return serial
    End Function

    ''' <summary>
    ''' Joins the processor IDs of every CPU with ", " through late-bound WMI; the first two
    ''' characters are removed afterwards, so IDs A and B give "A, B".
    ''' </summary>
    Private Function CpuId() As String
        Dim computer As String = "."
        Dim wmi As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" + computer + "\root\cimv2")
        Dim information As Object = wmi.ExecQuery("Select * from Win32_Processor")
        Dim id As String = ""
        For Each [properties] As Object In information
            id = id & ", " & [properties].processorid
        Next
        If id.Length > 0 Then
            id = id.Substring(2)
        End If
        Return id
    End Function
    ''' <summary>
    ''' Returns the first physical media serial number that is present, or "" when there is none.
    ''' </summary>
    Public Function GetDriveSLNO() As String
        Dim MOSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
        Dim moc = MOSearcher.Get
        For Each mo As ManagementObject In moc
            If Not Isempty(mo("SerialNumber")) Then
                Return mo("SerialNumber")
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' With IsAdd the counter resets at the fifth character and a dash goes before it, so
    ''' "ABCDEFGHIJKLMNO" becomes "ABCD-EFGHI-JKLMN-O"; without IsAdd every dash is removed.
    ''' </summary>
    Public Function formatProdKey(skey As String, IsAdd As Boolean) As String
        Dim nCount As Short = 0
        Dim tempstr As String = ""
        If IsAdd Then
            For T = 1 To skey.Length
                nCount = nCount + 1
                If nCount <= 4 Then
                    tempstr = tempstr & Mid(skey, T, 1)
                Else
                    nCount = 0
                    tempstr = tempstr & "-" & Mid(skey, T, 1)
                End If
            Next
        Else
            For T = 1 To skey.Length
                If Mid(skey, T, 1) <> "-" Then
                    tempstr = tempstr & Mid(skey, T, 1)
                End If
            Next
        End If
        Return tempstr
    End Function
    ''' <summary>
    ''' Looks the name up in the connection's table schema, which needs an open connection;
    ''' restriction index 3 is the table-type filter of the OLE DB Tables schema.
    ''' </summary>
    Public Function ExistTableOLEDBOL(ByRef MtableName As String, ByVal cnn As OleDbConnection) As Boolean
        ExistTableOLEDBOL = False
        Dim dtTblName As New DataTable
        Dim restrictions(3) As String
        restrictions(3) = "Table"
        dtTblName = cnn.GetSchema("Tables", restrictions)
        ' DataTable.Select compares strings without regard to case by default, so "Items" matches
        ' a table named items.
        Dim tables = dtTblName.Select("table_name='" & MtableName & "'")
        If tables.Count > 0 Then ExistTableOLEDBOL = True
        dtTblName.Dispose()
    End Function
    ''' <summary>
    ''' "Where 2=1" returns no rows but still brings back the column list, which is compared to
    ''' fldName without regard to case.
    ''' </summary>
    Public Function ExistFieldOL(ByVal fldName, ByVal tblName, ByRef Cnn) As Boolean
        Dim MTables As DataTable
        Dim c As Integer
        ExistFieldOL = False
        MTables = GetDatatableOL("Select * from " & tblName & " Where 2=1", Cnn)
        For c = 0 To MTables.Columns.Count - 1
            If MTables.Columns(c).ColumnName.ToUpper = fldName.ToString.ToUpper Then ExistFieldOL = True : Exit For
        Next
        MTables.Dispose()
    End Function

    ''' <summary>
    ''' After opening the billing database, adds any missing columns and tables, so running it again
    ''' changes nothing once the schema is current.
    ''' </summary>
    Public Function OpenBillDB() As Boolean
        OpenBillDB = OpenConnection("")
        If OpenBillDB Then
            ' Only edited_by is checked, so its presence is taken to mean that edit_time and
            ' add_time were added by the same statement.
            If Not ExistFieldOL("edited_by", "bills", cnnAcc) Then
                RunSQLcmdOL(cnnAcc, "alter table bills add edited_by varchar(10),edit_time datetime,add_time datetime ")
            End If
            If Not ExistFieldOL("notes", "bills", cnnAcc) Then
                RunSQLcmdOL(cnnAcc, "alter table bills add notes varchar(255)")
            End If
            If Not ExistTableOLEDBOL("items", cnnAcc) Then
                RunSQLcmdOL(cnnAcc, "create table items  (Item_id   AUTOINCREMENT PRIMARY KEY  ,item_name text(50),cost single default 0,charge single default 0,Charge_AccNo integer default 0,Cost_AccNo Integer default 0)")
            End If
            If Not ExistTableOLEDBOL("user_logins", cnnAcc) Then
                RunSQLcmdOL(cnnAcc, "create table user_logins  ( user_id varchar(10) ,pKey AUTOINCREMENT PRIMARY KEY , log_date datetime, login_time datetime, logout_time datetime )")
            End If
        End If
    End Function
    ''' <summary>
    ''' Creates a Jet 4.0 database file with a database password through ADOX; if that fails,
    ''' CreateMDBDao is tried, and False comes back only when both fail.
    ''' </summary>
    Public Function CreateMDB(ByRef filename As Object) As Boolean
        Dim Cat As ADOX.Catalog
        Dim cnn As ADODB.Connection
        Dim Sconnect As String

        Try
            Cat = New ADOX.Catalog
            Dim strpassword As String = "DB_PASSWORD_PLACEHOLDER"
            Cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filename & ";Jet Oledb:Database Password='" & strpassword & "'")
        Catch ex As Exception

            If CreateMDBDao(filename) = False Then
                MsgBox("Database creation failed: " & ex.Message, MsgBoxStyle.Critical)
                CreateMDB = False
                Exit Function
            End If
        End Try

        CreateMDB = True
    End Function
    ''' <summary>
    ''' Creates the file through DAO's default workspace with the given locale string (no password
    ''' here), and trusts the result only when the file exists afterwards; an exception leaves the
    ''' result False.
    ''' </summary>
    Public Function CreateMDBDao(ByVal filename) As Boolean
        Try
            Dim db As dao.Workspace = New dao.DBEngine().Workspaces(0)
            db.CreateDatabase(filename, ";LANGID=0x0409;CP=1252;COUNTRY=0")
            If My.Computer.FileSystem.FileExists(filename) Then
                CreateMDBDao = True
            Else
                MsgBox("Unable to create data base", MsgBoxStyle.Critical, "Database Creation failed")
                CreateMDBDao = False
            End If

        Catch ex2 As Exception
            MsgBox(ex2.Message & ex2.Source, MsgBoxStyle.Critical, "Database Creation failed")
        End Try

    End Function
    ''' <summary>
    ''' Returns the local machine's clock; RegisterLogin uses it for the login date.
    ''' </summary>
    Public Function GetServerDateTime() As Date
        On Error Resume Next
        GetServerDateTime = Now
    End Function
    ''' <summary>
    ''' Returns prefix + zero-padded number + suffix for the counter row named mField, e.g. PREFIX
    ''' "INV/", SL_NO 27, Vchr_len 4 give "INV/0027". With IsUpd the current value is returned and
    ''' the row is advanced.
    ''' </summary>
    Function SerialGetUpdOL(ByVal mTable As String, ByVal mField As String, ByVal IsUpd As Boolean, Optional ByVal IncValue As Short = 1, Optional ByRef TransNo As Long = 0, Optional isVchrUpd As Boolean = True) As String
        ' This Function is to get next number in a sequence
        ' ==================================================
        Dim mSql As String
        Dim sFormatted As String = ""
        Dim sPreFix As String
        Dim sSufix As String
        Dim sFmt As String = "000"
        ' With SysDBType set to "ACCESS" here, the ADODB branch below is the one taken.
        Dim SysDBType As String = "ACCESS"

        If SysDBType = "ACCESS" Then
            Dim cnn As ADODB.Connection
            Dim RS As ADODB.Recordset
            cnn = New ADODB.Connection
            cnn.ConnectionString = cnnAcc.ConnectionString
            cnn.Open()
            RS = New ADODB.Recordset
            Try
                ' Cursor type 2 and lock type 2 are ADO's dynamic cursor and pessimistic locking,
                ' so the row is locked while it is read and updated.
                RS.Open("Select * from " & mTable & " where sl_name='" & Trim(mField) & "'", cnn, 2, 2)
                ' A missing counter row is created with number 1, entry 1 and width 4, and
                ' requeried so that the fields below read the stored row.
                If RS.EOF() Then
                    RS.AddNew
                    RS.Fields("SL_NAME").Value = mField
                    RS.Fields("SL_No").Value = 1
                    RS.Fields("sl_Reset_value").Value = 1
                    RS.Fields("Entry_No").Value = 1
                    RS.Fields("Vchr_len").Value = 4
                    RS.Fields("Description").Value = mField
                    RS.Update
                    MsgBox("new Field ", MsgBoxStyle.Information, "new Serial: " & mTable & "->" & mField)
                    RS.Requery(-1)
                End If
                ' Vchr_len sets the number of zeros in the format mask, e.g. 4 gives "0000".
                sFmt = New String("0", CInt((RS.Fields("vchr_len").Value)))
                sFormatted = Format(RS.Fields("SL_NO").Value, sFmt)
                sPreFix = CStr(IIf(IsDBNull(RS.Fields("PREFIX").Value), "", RS.Fields("PREFIX").Value))
                sSufix = CStr(IIf(IsDBNull(RS.Fields("SUFFIX").Value), "", RS.Fields("SUFFIX").Value))
                ' Without IsUpd this only peeks at the next number; with it, TransNo gets Entry_no
                ' before the increment, SL_NO moves by IncValue only when isVchrUpd, and Entry_NO
                ' always moves by 1.
                If IsUpd Then
                    RS.Fields("dummyval").Value = (0)
                    sFormatted = Format(RS.Fields("SL_NO").Value, sFmt)
                    TransNo = RS.Fields("Entry_no").Value
                    If isVchrUpd Then
                        RS.Fields("SL_NO").Value = (RS.Fields("SL_NO").Value) + IncValue
                    End If
                    RS.Fields("Entry_NO").Value = (RS.Fields("Entry_NO").Value) + 1

                    RS.Update
                End If
                RS.Close()
                RS = Nothing
                cnn.Close()
                SerialGetUpdOL = sPreFix & sFormatted & sSufix
                Exit Function
            Catch ex As Exception
                ' After an error the ADODB path falls through past the Try block, shows
                ' Err.Description as well and returns Nothing.
                MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                TransNo = 0
                sFormatted = ""
            End Try
            cnn.Close()
        Else
            Dim cmd As System.Data.OleDb.OleDbCommand
            cmd = cnnAcc.CreateCommand()
            Dim da As OleDbDataAdapter
            Dim dt As DataTable
            Dim cmb As OleDbCommandBuilder
            Dim ds As DataSet
            Dim trn As System.Data.OleDb.OleDbTransaction
            da = New OleDbDataAdapter(cmd)
            dt = New DataTable
            cmb = New OleDbCommandBuilder(da)
            ds = New DataSet
            cmb.ConflictOption = ConflictOption.OverwriteChanges
            ds.Tables.Clear()
            ' The lock hints hold the counter row on servers that support them, so two callers
            ' cannot read the same number before one of them updates it.
            If SysDBType.Contains("SQLSERVER") Then

                mSql = "Select * from " & mTable & " WITH (UPDLOCK)  where sl_name='" & Trim(mField) & "'"
            ElseIf SysDBType.Contains("MYSQL") Then
                mSql = "Select * from " & mTable & "  where sl_name='" & Trim(mField) & "' for update"
            Else
                mSql = "Select * from " & mTable & " where sl_name='" & Trim(mField) & "'"

            End If
            Try
                cmd.CommandText = mSql
                da.SelectCommand = cmd
                da.Fill(ds)
            Catch ex As Exception
                trn.Rollback()
                MsgBox(ex.Message & vbNewLine & ex.Source, MsgBoxStyle.Critical, "Please Try Again")
                SerialGetUpdOL = ""
                Exit Function
            End Try

            Dim dr As DataRow
            ' Same first-use rule as the ADODB path: insert a default row, save it in a
            ' transaction, then reload it.
            If ds.Tables(0).Rows.Count = 0 Then
                dr = ds.Tables(0).NewRow()
                dr("SL_NAME").Value = mField
                dr("SL_No").Value = (1)
                dr("sl_Reset_value").Value = (1)
                dr("Entry_No").Value = (1)
                dr("Vchr_len").Value = (4)
                dr("Description").Value = mField
                MsgBox("New Field ", MsgBoxStyle.Critical, "new  Serial: " & mTable & "->" & mField)
                ds.Tables(0).Rows.Add(dr)
                Try
                    trn = cnnAcc.BeginTransaction
                    cmd.Transaction = trn
                    cmb.DataAdapter = da
                    da.Update(ds)
                    trn.Commit()
                Catch ex As Exception
                    trn.Rollback()
                    MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                    SerialGetUpdOL = " "
                    Exit Function
                End Try
                ds.Tables.Clear()
                cmd.CommandText = mSql
                da.SelectCommand = cmd
                da.Fill(ds)
            End If
            Dim dRow As DataRow
            dRow = ds.Tables(0).Rows(0)
            sFmt = New String("0", CInt((dRow("vchr_len"))))
            sFormatted = Format(dRow("SL_NO"), sFmt)
            sPreFix = CStr(IIf(IsDBNull(dRow("PREFIX")), "", dRow("PREFIX")))
            sSufix = CStr(IIf(IsDBNull(dRow("SUFFIX")), "", dRow("SUFFIX")))
            ' Same update rule as the ADODB path, saved through the command builder in a
            ' transaction.
            If IsUpd Then
                dRow("dummyval") = (0)
                sFormatted = Format(dRow("SL_NO"), sFmt)
                TransNo = dRow("Entry_no")
                If isVchrUpd Then
                    dRow("SL_NO") = (dRow("SL_NO") + IncValue)
                End If
                dRow("Entry_NO") = (dRow("Entry_NO") + 1)
                Try
                    trn = cnnAcc.BeginTransaction
                    cmd.Transaction = trn
                    cmb.DataAdapter = da
                    da.Update(ds)
                    trn.Commit()
                Catch ex As Exception
                    trn.Rollback()
                    MsgBox("Error Updating Serial Numbers" & ex.Message, MsgBoxStyle.Exclamation)
                    TransNo = 0
                    sFormatted = ""
                End Try

            End If
            ds.Tables.Clear()
            SerialGetUpdOL = sPreFix & sFormatted & sSufix
            Exit Function
        End If
        MsgBox(Err.Description)

    End Function
    ''' <summary>
    ''' Per type and per day counter in Token_Serial: returns the stored number and saves it plus
    ''' one, so the first call for a date inserts 1, returns 1 and leaves 2; an error gives 0.
    ''' </summary>
    Public Function GetNextToken(tDate As Date, tTyoe As Short) As Integer
        Dim mTable As String = "Token_Serial"
        Dim cnn As ADODB.Connection
        Dim RS As ADODB.Recordset
        cnn = New ADODB.Connection
        cnn.ConnectionString = cnnAcc.ConnectionString
        cnn.Open()
        RS = New ADODB.Recordset
        Try
            RS.Open("Select * from " & mTable & " where Token_Type=" & tTyoe & " and Token_date=" & DateStr(tDate), cnn, 2, 2)
            If RS.EOF() Then
                RS.AddNew
                RS.Fields("Token_Type").Value = tTyoe
                RS.Fields("Token_date").Value = tDate
                RS.Fields("Token_No").Value = 1

                RS.Update
                RS.Requery(-1)
            End If
            GetNextToken = RS.Fields("Token_No").Value
            RS.Fields("Token_No").Value = RS.Fields("Token_No").Value + 1
            RS.Update
            RS.Close()
            RS = Nothing
            cnn.Close()
            GetNextToken = GetNextToken
        Catch ex As Exception
            cnn.Close()
            MsgBox("Error Getting next token" & ex.Message, MsgBoxStyle.Exclamation)
            GetNextToken = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a Jet date literal between # signs; Format uses the current culture for the month
    ''' abbreviation and for the "/" separator.
    ''' </summary>
    Public Function DateStr(ByRef tdate As Date) As String
        Return "#" & Format(tdate, "MMM/dd/yyyy") & "#"
    End Function
    ''' <summary>
    ''' Keeps one user_logins row per user per day. The first event of the day inserts it; later
    ''' logins fill login_time only while it is still null, so the earliest login stays, and each
    ''' logout overwrites logout_time, so the latest stays.
    ''' </summary>
    Public Sub RegisterLogin(userID As String, isLogin As Boolean)
        Dim CMD As OleDbCommand
        Dim isClose As Boolean = False
        ' When the billing connection was closed it is opened here and closed again at the end,
        ' leaving it as it was found.
        If cnnAcc.State = ConnectionState.Closed Then
            OpenBillDB()
            isClose = True
        End If
        ' Single quotes are doubled so the ID can sit inside the quoted SQL literals below.
        Dim sqlUserID As String = Replace(userID, "'", "''")
        Dim tDate = GetServerDateTime()
        Dim dt = GetDatatable("select * from user_Logins where user_id='" & sqlUserID & "' and log_date=" & DateStr(tDate), cnnAcc)

        If dt.Rows.Count = 0 Then
            If isLogin Then
                ' now() is evaluated by the database engine, while log_date comes from
                ' GetServerDateTime.
                RunSQLcmdOL(cnnAcc, "insert into user_logins (user_id,log_date,login_time) values ('" & sqlUserID & "'," & DateStr(tDate) & ",now())")
            Else
                RunSQLcmdOL(cnnAcc, "insert into user_logins (user_id,log_date,logout_time) values ('" & sqlUserID & "'," & DateStr(tDate) & ",now())")
            End If
        Else
            If isLogin Then
                RunSQLcmdOL(cnnAcc, "update user_logins  set login_time=now() where user_id='" & sqlUserID & "' and log_date=" & DateStr(tDate) & " and login_time is null ")
            Else
                RunSQLcmdOL(cnnAcc, "update user_logins  set logout_time=now() where user_id='" & sqlUserID & "' and log_date=" & DateStr(tDate))
            End If
        End If
        If isClose Then cnnAcc.Close()

    End Sub
    ''' <summary>
    ''' Returns the Temp environment variable, or Nothing when it is not set.
    ''' </summary>
    Public Function GetTempDir() As String
        Return System.Environment.GetEnvironmentVariable("Temp")
    End Function
    ''' <summary>
    ''' Stretches the image to exactly width by height with bicubic resampling, without keeping the
    ''' aspect ratio; the caller owns and should dispose the returned bitmap.
    ''' </summary>
    Public Function ResizeImage(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer) As Image
        Dim Src As New Bitmap(fileName)
        Dim Dst As New Bitmap(width, height)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Dst)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(Src, New Rectangle(0, 0, width, height), New Rectangle(0, 0, Src.Width, Src.Height), GraphicsUnit.Pixel)
        g.Dispose()
        ' Disposing the source bitmap releases the lock that Bitmap holds on the file it was
        ' loaded from.
        Src.Dispose()
        Return Dst
    End Function
    'BRITEVO Specific Functions End
End Module
