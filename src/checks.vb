Imports BriteVo.Functions
Imports BriteVo.Module1
Imports Microsoft.Win32
Imports System.Reflection
Module checks
    Public ProductDetails As itemdetails
    Public AccValues As Accs
    ''' <summary>
    ''' Holds the notify text of the account most recently loaded by AccCheck. The next load
    ''' compares against it so the same alert is not shown again for back-to-back lookups.
    ''' </summary>
    Private n As String
    ''' <summary>
    ''' When sMode is "A", returns True only if no account has this number. In any other mode it
    ''' returns True only if the account exists, and then fills AccValues from its row. Unless
    ''' isSilent, any False result ends with "Invalid Account No". This includes the "A" duplicate
    ''' case, which has already shown its own message.
    ''' </summary>
    Function AccCheck(ByVal sCode As Integer, ByVal sMode As String, Optional ByVal isSilent As Boolean = False) As Boolean
        ' Only these seven fields are cleared up front. GRP_CODE, GRP_NAME, sub_code, subs_type,
        ' Address and Mobile keep the previous lookup's values until a successful load overwrites
        ' them.
        AccValues.Name = ""
        AccValues.Notifystr = ""
        AccValues.Acc_no = 0
        AccValues.Notes = ""
        AccValues.OpBalance = 0
        AccValues.Op_Bal_Type = ""
        AccValues.RegNo = ""
        If Isempty(sCode) Then Return False
        ' Str gives a positive number a leading space, so 105 becomes " 105" inside the SQL text.
        Dim DT As DataTable = GetDatatable("Select * from Accounts where acc_no=" & Str(sCode), cnnAcc)
        If sMode = "A" Then 'new
            If DT.Rows.Count = 0 Then
                AccCheck = True
            Else
                MsgBox(Str(DT.Rows(0)("acc_no")) + vbCr + DT.Rows(0)("Acc_name"), MsgBoxStyle.Exclamation, "account Already Exist")
                AccCheck = False
            End If
        ElseIf DT.Rows.Count = 0 Then
            AccCheck = False
        Else
            AccCheck = True
            AccValues.Acc_no = sCode
            AccValues.Name = StrDBNotEmpty(DT.Rows(0)("acc_name"))
            AccValues.Notifystr = StrDBNotEmpty(DT.Rows(0)("Notifystr"))
            AccValues.Notes = StrDBNotEmpty(DT.Rows(0)("notes"))
            AccValues.GRP_CODE = DT.Rows(0)("GRP_CODE")
            AccValues.GRP_NAME = StrDBNotEmpty(DT.Rows(0)("GRP_NAME"))
            AccValues.sub_code = StrDBNotEmpty(DT.Rows(0)("sub_code"))
            AccValues.RegNo = StrDBNotEmpty(DT.Rows(0)("Reg_No"))
            AccValues.subs_type = StrDBNotEmpty(DT.Rows(0)("subs_type"))
            ' A null opening balance counts as 0. The type is upper-cased, so a stored "cr"
            ' becomes "CR", which is the exact form GetAccBalance compares against.
            AccValues.OpBalance = IIf(IsDBNull(DT.Rows(0)("Op_Balance")), 0, DT.Rows(0)("Op_Balance"))
            AccValues.Op_Bal_Type = IIf(IsDBNull(DT.Rows(0)("Op_Bal_type")), "", DT.Rows(0)("Op_Bal_type"))
            AccValues.Op_Bal_Type = AccValues.Op_Bal_Type.ToUpper
            AccValues.Address = StrDBNotEmpty(DT.Rows(0)("Address"))
            AccValues.Mobile = StrDBNotEmpty(DT.Rows(0)("Phone"))
            ' The alert shows only when the text is non-empty and differs from n. Since n is
            ' updated after every load, looking up A (alert), then B (no alert), then A again
            ' shows A's alert twice.
            If Not Isempty(AccValues.Notifystr) Then
                If n <> AccValues.Notifystr Then
                    MsgBox(AccValues.Notifystr, MsgBoxStyle.Information, "Alert")
                End If
            End If
            n = AccValues.Notifystr
        End If
        DT.Dispose()
        ' isSilent suppresses only this closing message, not the duplicate-account box above.
        If isSilent = False And AccCheck = False Then
            MsgBox("Invalid Account No", MsgBoxStyle.Exclamation)
        End If
    End Function
    ''' <summary>
    ''' Looks up a product by trimmed code or barcode and fills ProductDetails. Mode "A" and the
    ''' return value follow AccCheck. Here isSilent only hides the not-found message.
    ''' </summary>
    Function ProductCheck(ByVal sCode As String, ByVal sMode As String, Optional ByVal isSilent As Boolean = False) As Boolean
        ' Every field is reset before the lookup, so after a False result ProductDetails holds
        ' empty values rather than the previous product.
        ProductDetails.cost = 0
        ProductDetails.prate = 0
        ProductDetails.prod_code = ""
        ProductDetails.prod_name = ""
        ProductDetails.stock_qty = 0
        ProductDetails.unit = ""
        ProductDetails.price = 0
        ProductDetails.price_sales = 0
        ProductDetails.TaxRate = 0
        ProductDetails.barcode = ""
        ProductDetails.Inactive = False
        ProductDetails.OpenItem = False
        ProductDetails.group_code = ""
        If Isempty(sCode) Then Return False
        ' Single quotes are doubled, so O'Brien becomes 'O''Brien'. If one row matches the code
        ' and another the barcode, only the first row returned is used.
        Dim DT As DataTable = GetDatatable("Select * from products where prod_code = '" & Replace(Trim(sCode), "'", "''") & "' or barcode = '" & Replace(Trim(sCode), "'", "''") & "' ", cnnAcc)
        If sMode = "A" Then 'new
            If DT.Rows.Count = 0 Then
                ProductCheck = True
            Else
                MsgBox(DT.Rows(0)("prod_code") + vbCr + DT.Rows(0)("prod_name"), MsgBoxStyle.Exclamation, "Code Already Exist")
                ProductCheck = False
            End If
        ElseIf DT.Rows.Count = 0 Then
            If isSilent = False Then MsgBox("Invalid Code", MsgBoxStyle.Exclamation)
            ProductCheck = False
        Else
            ProductCheck = True
            ProductDetails.cost = IIf(IsDBNull(DT.Rows(0)("cost")), 0, DT.Rows(0)("cost"))
            ProductDetails.prate = IIf(IsDBNull(DT.Rows(0)("prate")), 0, DT.Rows(0)("prate"))
            ProductDetails.TaxRate = IIf(IsDBNull(DT.Rows(0)("tax_rate")), 0, DT.Rows(0)("tax_rate"))
            ProductDetails.prod_code = StrDBNotEmpty(DT.Rows(0)("prod_code"))
            ProductDetails.barcode = StrDBNotEmpty(DT.Rows(0)("barcode"))
            ProductDetails.group_code = StrDBNotEmpty(DT.Rows(0)("group_code"))
            ProductDetails.prod_name = StrDBNotEmpty(DT.Rows(0)("prod_name"))
            ' Stock is the opening quantity plus the quantity column, with nulls as 0. For
            ' example, op_qty 10 and quantity 5 give 15.
            ProductDetails.stock_qty = IIf(IsDBNull(DT.Rows(0)("op_Qty")), 0, DT.Rows(0)("op_qty")) + IIf(IsDBNull(DT.Rows(0)("quantity")), 0, DT.Rows(0)("quantity"))
            ProductDetails.unit = StrDBNotEmpty(DT.Rows(0)("unit"))
            ProductDetails.price = IIf(IsDBNull(DT.Rows(0)("price")), 0, DT.Rows(0)("price"))
            ProductDetails.Inactive = DT.Rows(0)("Inactive")
            ProductDetails.OpenItem = DT.Rows(0)("open_item")
            ' Open items carry no stored cost or price; their values are zeroed here.
            If ProductDetails.OpenItem Then
                ProductDetails.cost = 0
                ProductDetails.prate = 0
                ProductDetails.price = 0
                ProductDetails.price_sales = 0
            End If
            ' price_sales is copied from price after the open-item reset, so an open item ends
            ' with price_sales 0 as well.
            ProductDetails.price_sales = ProductDetails.price
            ' When tax is on and prices already include tax, the tax is stripped out. For price
            ' 105 and TaxRate 5: 105 / 105 × 100 = 100.00. If the tax system is "OFF" or tax is
            ' extra, price_sales stays equal to price.
            If G_TaxSystem.ToUpper.Equals("OFF") = False AndAlso G_isTaxExtra = False Then

                ProductDetails.price_sales = Math.Round((ProductDetails.price / (100 + ProductDetails.TaxRate)) * 100, 2)
            End If
            ' An inactive product still returns True; the user is only warned.
            If ProductDetails.Inactive Then MsgBox("Inactive product", MsgBoxStyle.Exclamation)
        End If
        DT.Dispose()
    End Function
    ''' <summary>
    ''' Returns the first Acc_no whose Sub_Code matches pCode, or 0 if none does. LIKE is used, so %
    ''' or _ inside pCode act as wildcards.
    ''' </summary>
    Function GetAccNoFromCode(pCode As String) As Integer
        GetAccNoFromCode = 0
        Dim dt = GetDatatable("Select Acc_no from Accounts where Sub_Code like '" + Replace(pCode, "'", "''") + "'", cnnAcc)
        If dt.Rows.Count > 0 Then GetAccNoFromCode = dt.Rows(0)(0)
        dt.Dispose()
    End Function

    ''' <summary>
    ''' Returns False with a message when the connection is closed or broken. Otherwise it records
    ''' ScreenName in userscreens if it is new, then grants access from the user's permission flag
    ''' for Mode. Finally it limits TransDate to the user's allowed day window around TodaysDt.
    ''' </summary>
    Function CheckUserAccess(ByVal UserCode As String, ByVal TransDate As Date, ByVal ScreenName As String, ByVal Mode As String, Optional ByVal isSilent As Boolean = False) As Boolean
        If cnnAcc.State = ConnectionState.Closed Or cnnAcc.State = ConnectionState.Broken Then
            MsgBox("Not connected any Database or  Company is not Open", MsgBoxStyle.Critical)
            Return False
        End If
        ' Errors while reading or registering the screen go to L4, which offers a reconnect and
        ' denies access.
        On Error GoTo L4
        If Isempty(UserCode) Then UserCode = ActiveUser.userID
        Dim dt = GetDatatable("Select * from userScreens where menuName='" + Replace(ScreenName, "'", "''") + "'", cnnAcc)
        If dt.Rows.Count = 0 Then RunSQLcmd("insert into userscreens (menuName) values ('" + Replace(ScreenName, "'", "''") + "')")
        ' From here on, errors go to L5, which reports the error and returns whatever result had
        ' been reached.
        On Error GoTo L5
        ' Admin status comes from ActiveUser, whatever UserCode was passed. Admins skip both the
        ' permission flags and the date window.
        If ActiveUser.IsAdmin Then Return True
        dt = GetDatatable("Select * from userPermissions where screenName='" + Replace(ScreenName, "'", "''") + "' and User_ID='" + Replace(UserCode, "'", "''") + "'", cnnAcc)
        ' If there is no permission row or Mode is not one of the four names, the result stays at
        ' its default of False.
        If dt.Rows.Count > 0 Then
            Select Case Mode.ToUpper
                Case "NEW"
                    CheckUserAccess = dt.Rows(0)("IsNew")
                Case "EDIT"
                    CheckUserAccess = dt.Rows(0)("IsEdit")
                Case "DELETE"
                    CheckUserAccess = dt.Rows(0)("IsDelete")
                Case "VIEW"
                    CheckUserAccess = dt.Rows(0)("IsView")
            End Select
        End If
        ' The date window is checked only when access was granted and TransDate is not today. With
        ' today the 10th, DaysBackward 3 and DaysForward 2, dates from the 7th to the 12th pass.
        If TransDate.Date <> TodaysDt.Date And CheckUserAccess = True Then
            If TransDate.Date < DateAdd(DateInterval.Day, ActiveUser.DaysBackward * -1, TodaysDt.Date) Then
                CheckUserAccess = False
                MsgBox("You are Not Authorized to update pre-dated vouchers ", MsgBoxStyle.Exclamation, ScreenName & "-" & Mode)
            ElseIf TransDate.Date > DateAdd(DateInterval.Day, ActiveUser.DaysForward, TodaysDt.Date) Then
                CheckUserAccess = False
                MsgBox("You are Not Authorized to update future-dated vouchers ", MsgBoxStyle.Exclamation, ScreenName & "-" & Mode)
            End If
        End If
        ' A date-window denial shows its specific message first and then, unless isSilent, this
        ' generic one as well.
        If isSilent = False And CheckUserAccess = False Then
            MsgBox("Access Denied", MsgBoxStyle.Exclamation, ScreenName & "-" & Mode)
        End If
        dt.Dispose()
        Exit Function
' On Retry, ReopenConnection is called. Access is denied whichever button is pressed.
L4:
        If Err.Number = 5 Or Err.Description.ToLower = "disk or network error" Then
            If MsgBox(Err.Description & vbCr & " Retry to Connect ?", MsgBoxStyle.Critical + vbRetryCancel) = vbRetry Then
                ReopenConnection()
            End If
        Else
            If MsgBox(Err.Description & vbCr & " Retry to Connect ?", MsgBoxStyle.Critical + vbRetryCancel) = vbRetry Then
                ReopenConnection()
            End If
        End If
        Return False
L5:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Return CheckUserAccess
    End Function
    ''' <summary>
    ''' Copies the first comp_info row into ActiveCompany and the tax, currency and path globals.
    ''' ProductCheck's tax handling reads those globals. If the table is empty, the company info
    ''' dialog opens instead.
    ''' </summary>
    Public Sub LoadCoInfo()
        Dim DT = GetDatatable("select * from comp_info", cnnAcc)
        If DT.Rows.Count > 0 Then
            With DT.Rows(0)
                ActiveCompany.Name = StrDBNotEmpty(.Item("comp_name"))
                ActiveCompany.Code = StrDBNotEmpty(.Item("comp_code"))
                ActiveCompany.Add1 = StrDBNotEmpty(.Item("add1"))
                ActiveCompany.Add2 = StrDBNotEmpty(.Item("add2"))
                ActiveCompany.Phone = StrDBNotEmpty(.Item("phone"))
                ActiveCompany.RegNO = StrDBNotEmpty(.Item("taxreg_no"))
                ' A null country_id leaves ActiveCompany.countryID at its current value.
                If IsDBNull(.Item("country_id")) = False Then ActiveCompany.countryID = .Item("country_id")
                G_TaxSystem = .Item("tax_system")
                G_isTaxExtra = .Item("istax_extra")
                G_DefVATRate = .Item("tax_rate")
                G_Currency = StrDBNotEmpty(.Item("currency_name"))
                G_CoinName = StrDBNotEmpty(.Item("coin_name"))
                G_DBPath = StrDBNotEmpty(.Item("data_path"))
                G_Provider = StrDBNotEmpty(.Item("provider"))
                G_ConnString = StrDBNotEmpty(.Item("conn_string"))
                ' If no data path is stored, it defaults to the Data folder under the application
                ' path.
                If Isempty(G_DBPath) Then G_DBPath = G_AppPath + "\Data\"
                ' Country IDs 4, 5 and 6 get three decimals and all others two. The part after ";"
                ' formats negatives in brackets, so -1234.5 shows as (1,234.50) in the final
                ' branch.
                If ActiveCompany.countryID = 0 Then
                    Rateformat = "#,##,##0.00"
                    Amountformat = "##,##,##0.00;(##,##,##0.00)"
                ElseIf ActiveCompany.countryID = 4 Or ActiveCompany.countryID = 5 Or ActiveCompany.countryID = 6 Then
                    Rateformat = "###,##0.000"
                    Amountformat = "#,###,##0.000;(#,###,##0.000)"
                Else
                    Rateformat = "###,##0.00"
                    Amountformat = "#,###,##0.00;(#,###,##0.00)"
                End If
            End With
        Else
            frmcompInfo.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Reads a value from HKCU\SOFTWARE\&lt;entry assembly name&gt;-&lt;company code&gt;, creating
    ''' that key first if it is absent. Returns mdef when the value is missing. On an exception it
    ''' shows the error and returns Nothing.
    ''' </summary>
    Public Function GetRegistryKey(mkey As String, mdef As String) As String
        Dim regKey As RegistryKey
        Dim cname As String
        cname = System.Reflection.Assembly.GetEntryAssembly.GetName.Name & "-" & ActiveCompany.Code
        Try
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\" & cname, True)
            If regKey Is Nothing Then
                regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                regKey.CreateSubKey(cname, RegistryKeyPermissionCheck.Default).Close()
                regKey.Close()
                regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\" & cname, True)
            End If
            GetRegistryKey = regKey.GetValue(mkey, mdef)
            regKey.Close()
        Catch e As Exception
            MsgBox("Error : GetRegistryKey =" & e.Message)
        End Try
    End Function
    ''' <summary>
    ''' Writes to the same per-company key as GetRegistryKey, creating it if needed. The value is
    ''' always stored as a string.
    ''' </summary>
    Sub SetRegistryKey(mkey As String, mnewval As String)
        Dim regKey As RegistryKey
        Dim cname As String
        cname = System.Reflection.Assembly.GetEntryAssembly.GetName.Name & "-" & ActiveCompany.Code
        regKey = Registry.CurrentUser.OpenSubKey("Software\" & cname, True)
        If regKey Is Nothing Then regKey = Registry.CurrentUser.CreateSubKey("Software\" & cname)
        regKey.SetValue(mkey, mnewval)
        regKey.Close()
    End Sub
    ''' <summary>
    ''' Follows the AccCheck pattern for users. A found row fills UserDetails, with the ID
    ''' upper-cased and the password passed through Decrypt_pass. Only the not-found message honours
    ''' isSilent.
    ''' </summary>
    Function UserCheck(ByVal sCode As String, ByVal sMode As String, Optional ByVal isSilent As Boolean = False) As Boolean
        UserDetails.user_Name = ""
        UserDetails.userID = ""
        UserDetails.Password = ""
        UserDetails.DaysForward = 0
        UserDetails.DaysBackward = 0
        UserDetails.IsAdmin = False
        UserDetails.IsApprover = False
        UserDetails.UserType = 0
        If Isempty(sCode) Then Return False
        Dim DT As DataTable = GetDatatable("Select * from Users where User_ID='" & Replace(Trim(sCode), "'", "''") & "'", cnnAcc)
        If sMode = "A" Then 'new
            If DT.Rows.Count = 0 Then
                UserCheck = True
            Else
                MsgBox(DT.Rows(0)("User_ID") + vbCr + DT.Rows(0)("User_name"), MsgBoxStyle.Exclamation, "Code Already Exist")
                UserCheck = False
            End If
        ElseIf DT.Rows.Count = 0 Then
            If isSilent = False Then MsgBox("Invalid ID", MsgBoxStyle.Exclamation)
            UserCheck = False
        Else
            UserCheck = True
            UserDetails.userID = sCode.ToUpper
            UserDetails.user_Name = StrDBNotEmpty(DT.Rows(0)("User_name"))
            UserDetails.Password = StrDBNotEmpty(Decrypt_pass(DT.Rows(0)("User_Pass")))
            UserDetails.DaysForward = DT.Rows(0)("daysf")
            UserDetails.DaysBackward = DT.Rows(0)("daysb")
            UserDetails.IsAdmin = DT.Rows(0)("Isadmin")
            UserDetails.IsApprover = DT.Rows(0)("IsApprover")
            UserDetails.UserType = DT.Rows(0)("user_type")
        End If
        DT.Dispose()
    End Function

    Function CheckIfEntryBlocked() As Boolean
        ' As written, this always returns False.
        Dim isEntryBlocked = False
        Return isEntryBlocked
    End Function

    ''' <summary>
    ''' The result is the signed opening balance plus all debits minus all credits up to and
    ''' including ToDate; positive means a debit balance. Example: opening 500 CR gives -500, then
    ''' debits of 1200 and credits of 300 give 400. AccCheck is called here, so AccValues is
    ''' overwritten as a side effect.
    ''' </summary>
    Public Function GetAccBalance(ByVal tAccNo As Short, ByVal ToDate As Date) As Double
        Dim rs As DataTable
        Dim bal As Double = 0
        GetAccBalance = 0
        On Error GoTo L0
        If IsDBNull(tAccNo) Then Return 0
        If tAccNo = 0 Then Return 0
        ' An unknown account shows a message but the function still sums its transactions,
        ' starting from 0.
        If AccCheck(tAccNo, "E") Then
            bal = AccValues.OpBalance
            If AccValues.Op_Bal_Type.ToUpper = "CR" Then bal *= -1
        Else
            MsgBox("Invalid Account Number:" & tAccNo.ToString)
        End If
        Dim tablename As String = "ACC_TRANS"
        rs = New DataTable
        rs = GetDatatable("Select sum(amount) as Total from " & tablename & " where amount is not null and DRACC_NO=" & tAccNo & " and trans_date <= " & DateStr(ToDate), cnnAcc)
        ' A null sum, as happens when no rows match, counts as 0.
        If rs.Rows.Count > 0 Then bal += IIf(IsDBNull(rs.Rows(0).Item(0)), 0, rs.Rows(0).Item(0))
        rs = Nothing
        rs = New DataTable
        rs = GetDatatable("Select sum(amount) as Total from " & tablename & " where amount is not null and CRACC_NO=" & tAccNo & " and trans_date <= " & DateStr(ToDate), cnnAcc)
        If rs.Rows.Count > 0 Then bal -= IIf(IsDBNull(rs.Rows(0).Item(0)), 0, rs.Rows(0).Item(0))
        rs = Nothing
        GetAccBalance = bal
        Exit Function

' GetAccBalance is only assigned at the end, so an error here returns 0.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Return GetAccBalance

    End Function

    ''' <summary>
    ''' Runs any query on cnnAcc and returns True if it yields at least one row.
    ''' </summary>
    Public Function CheckIfExistRecord(ByVal mQry As String) As Boolean
        CheckIfExistRecord = False
        Dim dt As DataTable = GetDatatable(mQry, cnnAcc)
        If dt.Rows.Count > 0 Then CheckIfExistRecord = True
        dt.Dispose()
    End Function

    Public Structure UserData
        Dim userID As String
        Dim user_Name As String
        Dim Password As String
        Dim DaysForward As Short
        Dim DaysBackward As Short
        Dim IsAdmin As Boolean
        Dim IsApprover As Boolean
    End Structure
    ''' <summary>
    ''' OpBalance is stored unsigned. Op_Bal_Type "CR" marks it as a credit, which GetAccBalance
    ''' then negates.
    ''' </summary>
    Public Structure Accs
        Public Acc_no As Integer
        Public Name As String
        Public GRP_CODE As Short
        Public GRP_NAME As String
        Public RGRP_CODE As Short
        Public RGRP_NAME As String
        Public Notes As String
        Public Notifystr As String
        Public sub_code As String
        Public OpBalance As Decimal
        Public Op_Bal_Type As String
        Public subs_type As String
        Public RegNo As String
        Public Address As String
        Public Mobile As String
    End Structure

    ''' <summary>
    ''' price_sales equals price unless tax is on and included in the price, in which case it is the
    ''' tax-exclusive price.
    ''' </summary>
    Public Structure itemdetails
        Public prod_code As String
        Public prod_name As String
        Public barcode As String
        Public stock_qty As Decimal
        Public unit As String
        Public price As Single
        Public price_sales As Single
        Public cost As Single
        Public prate As Single
        Public TaxRate As Single
        Public Inactive As Boolean
        Public OpenItem As Boolean
        Public group_code As String
    End Structure

End Module
