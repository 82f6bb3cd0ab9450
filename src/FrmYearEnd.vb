' Closes a financial period in two button steps. Prepare checks that no accounting or inventory
' entries are dated after the close date and copies the current data file to a timestamped
' temporary file and a backup. It then rewrites the copy through cnnTemp so the transaction tables
' are empty and product quantities and account opening balances show the position at the close
' date. Execute picks an unused year code and compacts the temporary file into the new period's
' data file. It then registers that file as the only active period in the control database.
' MdbTemp and cnnTemp carry the prepared copy from Prepare to Execute, and Execute is enabled only
' after Prepare succeeds.
Imports System.Data.OleDb

Public Class frmYearEnd
    ''' <summary>
    ''' Full path of the prepared copy; set by Prepare, then compacted into the new data file and
    ''' deleted by Execute.
    ''' </summary>
    Private MdbTemp As String
    ''' <summary>
    ''' Connection to the prepared copy; UpdateData writes through it, and Execute closes it before
    ''' compacting the file.
    ''' </summary>
    Private cnnTemp As New ADODB.Connection
    Private Sub frmYearEnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmHome
        DtpCloseDate.Value = Now
        ' A Tag of 0 means no carry-forward account has been chosen; btnAccSearch replaces it with
        ' the selected account number.
        lblAcc.Tag = 0
    End Sub

    Private Sub btnPrepare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrepare.Click
        Dim sSql As String
        Dim sTemp As String

        ' The close may only be run from the newest period, judged by comparing LatestDBName with
        ' the open database name G_DbName.
        If Not LatestDBName.Equals(G_DbName) Then
            MsgBox("Should be run from latest period", MsgBoxStyle.Exclamation)
            Return
        End If

        ' Both date checks use a strict ">", so entries dated on the close date stay in the
        ' closing period. Any later entry blocks the close, because UpdateData empties acc_trans
        ' and inventory_master in the copy and such entries would not reach the new period.
        sSql = "select * from acc_trans where trans_date > "
        If GetRecordCount(sSql & DateStr(DtpCloseDate.Value)) > 0 Then
            MsgBox("Transactions exist after this date", MsgBoxStyle.Exclamation)
            Return
        End If

        sSql = "select * from inventory_master where entry_date > "
        If GetRecordCount(sSql & DateStr(DtpCloseDate.Value)) > 0 Then
            MsgBox("Inventory Transactions exist after this date", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Val of a blank or non-numeric profit box gives 0, so no carry-forward account is needed
        ' then.
        If Val(txtProfit.Text) <> 0 And lblAcc.Tag = 0 Then
            MsgBox("Please select an account to carry forward profit/loss", MsgBoxStyle.Exclamation)
            Return
        End If

        Cursor = Cursors.WaitCursor

        txtNotes.Text = "Creating temporary folder..." & vbCrLf & txtNotes.Text
        ' A blank temp-folder box falls back to a "temp" folder under G_AppFolder.
        sTemp = IIf(Isempty(txttemp.Text), G_AppFolder & "\temp", txttemp.Text)

        If My.Computer.FileSystem.DirectoryExists(sTemp) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(sTemp)

            Catch ex As System.Exception
                Cursor = Cursors.Default
                MsgBox("Unable to Create Temporary folder :" & sTemp & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                txtNotes.Text = "Failed to create temporary folder :" & sTemp & vbCrLf & txtNotes.Text
                Exit Sub
            End Try

        End If

        ' The company code and a timestamp to the second keep names apart between runs; a clash
        ' within the same second is handled by deleting the old file below.
        MdbTemp = sTemp & "\Close" & G_CompCode & "-" & Format(Now, "yyyy-MM-dd-HH-mm-ss") & ".tmp"
        If My.Computer.FileSystem.FileExists(MdbTemp) Then
            Try
                My.Computer.FileSystem.DeleteFile(MdbTemp)
            Catch ex As System.Exception
                Cursor = Cursors.Default
                MsgBox("Unable to Delete old Temporary file :" & MdbTemp & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                txtNotes.Text = "Unable to Delete old Temporary file :" & MdbTemp & vbCrLf & txtNotes.Text
                Exit Sub
            End Try

        End If

        Try
            txtNotes.Text = "Creating temporary MDB from Current..." & vbCrLf & txtNotes.Text
            ' The first copy becomes the working file that UpdateData rewrites. The second is an
            ' untouched backup in the Data folder, stamped with the same pattern. Both copies
            ' overwrite an existing file of the same name.
            My.Computer.FileSystem.CopyFile(G_AppFolder & "\Data\" & G_DbName, MdbTemp, True)
            My.Computer.FileSystem.CopyFile(G_AppFolder & "\Data\" & G_DbName, G_AppFolder & "\Data\\BKP-Close-" & Format(Now, "yyyy-MM-dd-HH-mm-ss") & ".bkpmdb", True)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Could not create temp mdb")
            Exit Sub
        End Try

        ' A fresh connection is built on each Prepare so it always points at the file just named
        ' in MdbTemp.
        cnnTemp = New ADODB.Connection
        cnnTemp.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MdbTemp & ";Jet Oledb:Database Password='DB_PASSWORD';"


        Try
            txtNotes.Text = "Connecting to temporary MDB..." & vbCrLf & txtNotes.Text
            cnnTemp.Open()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox("Unable to Open Temporary file :" & MdbTemp & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            txtNotes.Text = "!!!!!!!! Unable to Open Temporary file :" & MdbTemp & vbCrLf & txtNotes.Text
            Exit Sub
        End Try
        txtNotes.Text = "Updating data..." & vbCrLf & txtNotes.Text
        Dim dataUpdated As Boolean = False
        Try
            ' An exception from UpdateData is logged to the notes box and leaves dataUpdated
            ' False, so it takes the same exit as a False return.
            dataUpdated = UpdateData()
        Catch ex As Exception
            txtNotes.Text = ex.Message & vbCrLf & txtNotes.Text
        End Try
        If dataUpdated = False Then
            If cnnTemp.State = 1 Then cnnTemp.Close()
            Cursor = Cursors.Default
            MsgBox("Unable to copy data to tempfile ", MsgBoxStyle.Critical)
            txtNotes.Text = "Unable to copy data to tempfile " & txtNotes.Text
            Exit Sub
        End If

        ' Disabling Prepare keeps MdbTemp from being replaced while Execute is pending; Execute
        ' becomes usable only here.
        btnPrepare.Enabled = False
        btnExecute.Enabled = True

        Cursor = Cursors.Default
        txtNotes.Text = "............Click Execute button to continue" & vbCrLf & txtNotes.Text

    End Sub
    ''' <summary>
    ''' Empties the transaction tables of the copy, then rebuilds the copy's stock and opening
    ''' balances from the live data in cnnAcc as at the close date. Returns True only when every
    ''' step finishes; any failure surfaces as an exception to btnPrepare_Click.
    ''' </summary>
    Private Function UpdateData() As Boolean
        Dim ta, tb, cb As DataTable
        Dim tR As DataRow
        Dim tR1() As DataRow
        Dim oRow As Object

        Dim cn As String

        cnnTemp.Execute("delete from acc_stock")
        cnnTemp.Execute("delete from acc_trans ")
        cnnTemp.Execute("delete from aeps ")
        cnnTemp.Execute("delete from bills ")
        cnnTemp.Execute("delete from bills_det ")
        cnnTemp.Execute("delete from inventory_master")
        cnnTemp.Execute("delete from inventory_trans ")
        cnnTemp.Execute("delete from job_invoice ")
        cnnTemp.Execute("delete from journal ")
        cnnTemp.Execute("delete from payments ")
        cnnTemp.Execute("delete from receipts ")
        cnnTemp.Execute("delete from token_serial ")
        cnnTemp.Execute("delete from user_log ")


        txtNotes.Text = "Updating stock..." & vbCrLf & txtNotes.Text
        ' Every product is first zeroed and given op_cost = cost, so a product whose row update
        ' below fails still starts from zero stock.
        cnnTemp.Execute("update products set op_qty=0,op_cost=cost,quantity=0")

        ' NetQty sums Quantity × qty_action over movements up to and including the close date. For
        ' example, op_qty 10 with a row of 5 at qty_action 1 and a row of 3 at qty_action -1 gives
        ' NetQty 2 and a carried stock of 12.
        cn = "Select prod_code,op_qty as Stock, (select sum(Quantity * qty_action) from inventory_trans T where" & _
                " M.prod_code=T.Prod_Code and trans_date<=" & DateStr(DtpCloseDate.Value) & " ) as NetQty,Cost,price " & _
                " from products M   "
        ' Read from the live database, not the copy, because the copy's inventory_trans was
        ' emptied above.
        ta = GetDatatable(cn, cnnAcc)

        For Each oRow In ta.Rows
            ' A null opening quantity, or a product with no movements (the subquery sum is null),
            ' counts as 0.
            If IsDBNull(oRow("Stock")) Then oRow("Stock") = 0
            If IsDBNull(oRow("NetQty")) Then oRow("NetQty") = 0

            oRow("Stock") = oRow("Stock") + oRow("NetQty")
            ' Apostrophes in product codes are doubled so the quoted literal stays valid SQL.
            cn = "update products set op_qty=" & oRow("Stock") & ",quantity=" & oRow("Stock") & " where prod_code='" & Replace(oRow("prod_code").ToString(), "'", "''") & "' "
            cnnTemp.Execute(cn)

        Next

        txtNotes.Text = "Updating a/c Balances..." & vbCrLf & txtNotes.Text
        ' All balances are zeroed first; only accounts still present in tb after the deletions
        ' below get a balance written.
        cnnTemp.Execute("update accounts set op_balance=0")

        ' tb supplies, for the close date, one row per account with at least grp_code, acc_no and
        ' Balance, as used below.
        tb = GetTB(DtpCloseDate.Value, DtpCloseDate.Value, False, True)
        ' The added column receives each account's group schedule from acc_group, which decides
        ' whether the account is carried forward.
        tb.Columns.Add("Schedule")

        cb = GetDatatable("Select * from acc_group", cnnAcc)
        For Each tR In tb.Rows
            ' An account whose group is not found keeps a null Schedule and therefore survives the
            ' deletions below.
            tR1 = cb.Select("grp_code=" & tR("grp_code"))
            If tR1.Count > 0 Then
                tR("schedule") = tR1(0)("schedule")
            End If
        Next
        ' Accounts whose group schedule is ID, ED, II or EI are removed, so they start the new
        ' period at zero. Their effect enters only through the profit figure posted to the chosen
        ' account below.
        tR1 = tb.Select("Schedule='ID'")
        For i = 0 To tR1.Length - 1
            tR1(i).Delete()
        Next
        tR1 = tb.Select("Schedule='ED'")
        For i = 0 To tR1.Length - 1
            tR1(i).Delete()
        Next

        tR1 = tb.Select("Schedule='II'")
        For i = 0 To tR1.Length - 1
            tR1(i).Delete()
        Next
        tR1 = tb.Select("Schedule='EI'")
        For i = 0 To tR1.Length - 1
            tR1(i).Delete()
        Next

        ' AcceptChanges drops the deleted rows from tb.Rows; reading a field of a row still marked
        ' deleted would throw in the loop below.
        tb.AcceptChanges()
        Dim cd As String
        cd = "Dr"
        For Each bRow As Object In tb.Rows
            ' A zero or positive balance is written as Dr and a negative one as Cr, always as a
            ' magnitude. For example, -250 becomes 250 Cr.
            cd = IIf(bRow("Balance") >= 0, "Dr", "Cr")
            cnnTemp.Execute("update Accounts set op_balance=" & Math.Abs(bRow("Balance")) & ",Op_Bal_type='" & cd & "' where acc_no=" & bRow("acc_no"))
        Next
        'set Profit  loss a/c

        Dim cl As Decimal
        ' The profit is negated and added to the chosen account's own closing balance, overwriting
        ' what the loop wrote for it. For example, profit 1000 and a balance of -400 give -1400,
        ' stored as 1400 Cr. If that account is not in tb, only the negated profit is used.
        If Val(txtProfit.Text) <> 0 Then
            cl = Val(txtProfit.Text) * -1
            tR1 = tb.Select("Acc_No=" & lblAcc.Tag)
            If tR1.Length > 0 Then
                cl = cl + tR1(0)("Balance")
            End If
            cd = IIf(cl >= 0, "Dr", "Cr")
            cnnTemp.Execute("update Accounts set op_balance=" & Math.Abs(cl) & ",Op_Bal_type='" & cd & "' where acc_no=" & lblAcc.Tag)
        End If

        'Add opening stock
        Dim stk As Decimal
        ' Only a positive closing-stock setting is written, to the first account whose schedule is
        ' OS. Only op_balance changes here; Op_Bal_type keeps what the loop or the copied database
        ' gave it.
        stk = Val(GetMySetting("REPORT", "CL_STOCK", "0", "", 1, "S", "Closing stock"))
        If stk > 0 Then
            tR1 = tb.Select("Schedule='OS'")
            If tR1.Length > 0 Then
                cnnTemp.Execute("update Accounts set op_balance=" & stk & " where acc_no=" & tR1(0)("acc_no"))
            End If
        End If
        tb.Dispose()

        UpdateData = True

    End Function

    ''' <summary>
    ''' Sale orders and delivery records are copied with only headers dated after the close date,
    ''' plus their detail rows matched on Entry_No. SO_EXPORTS rows after the close date are copied
    ''' by from_time. SERIAL is copied whole, and product_photo_log gets its structure only. Every
    ''' base table of the live database is then passed to CreateNTransferTable, which returns
    ''' without copying rows for a table that already exists in the target.
    ''' </summary>
    Private Function CopyData() As Boolean

        Dim cn As String
        Dim tc As DataTable = Nothing
        Dim oleCom As OleDbCommand = cnnAcc.CreateCommand
        Dim oleCom1 As OleDbCommand = cnnAcc.CreateCommand

        Dim oleDA As New OleDbDataAdapter
        Dim rsTemp As New ADODB.Recordset       'This will be the main recordset to copy from
        Dim rsTempSub As New ADODB.Recordset    'This will be the sub recordset to copy from

        Dim rsTemp1 As New ADODB.Recordset
        Dim rsTempSub1 As New ADODB.Recordset
        Dim td, td1 As New DataTable
        Dim tc1 As New DataTable
        Dim tc1sub As New DataTable


        ' In the OLE DB "Tables" schema rowset, column 2 is TABLE_NAME; the Table_Type filter
        ' skips views and system tables.
        tc = cnnAcc.GetSchema("Tables")

        Dim tr, tr2 As DataRow

        Dim tableName As String

        'Sales order

        tableName = "Sale_order" : Dim tableNameSub As String = "Sale_Order_Sub"
        CreateNTransferTable(cnnTemp, tableName, False)
        CreateNTransferTable(cnnTemp, tableNameSub, False)
        '------------------------------------------------------------------------------------------------------------

        td = New DataTable
        oleCom.CommandText = "Select * from " & tableName & " where Entry_date > " & DateStr(DtpCloseDate.Value)
        oleDA.SelectCommand = oleCom
        oleDA.Fill(td)
        If td.Rows.Count > 0 Then
            ' ADO cursor type 1 (keyset) and lock type 3 (optimistic) give an updatable recordset
            ' for AddNew.
            rsTemp.Open("Select * from " & tableName, cnnTemp, 1, 3)
            rsTempSub.Open("Select * from " & tableNameSub, cnnTemp, 1, 3)
            For Each tr In td.Rows
                rsTemp.AddNew()
                ' Fields are matched by position: target field i takes source column i. This
                ' relies on both tables sharing the column order that CreateNTransferTable builds
                ' from the same schema. PKEY is skipped so the target's autoincrement assigns a
                ' new key.
                For i As Integer = 0 To rsTemp.Fields.Count - 1

                    If rsTemp.Fields(i).Name.ToUpper <> "PKEY" Then
                        rsTemp.Fields(i).Value = tr.Item(i)
                    End If
                Next
                rsTemp.Update()
                tc1sub = New DataTable
                ' Detail rows are fetched from the live database with one query per header, keyed
                ' on that header's Entry_No.
                oleCom1.CommandText = "Select * from " & tableNameSub & " where Entry_No=" & tr("Entry_no")
                oleDA.SelectCommand = oleCom1
                oleDA.Fill(tc1sub)
                For Each tr2 In tc1sub.Rows
                    rsTempSub.AddNew()
                    For i As Integer = 0 To rsTempSub.Fields.Count - 1
                        If rsTempSub.Fields(i).Name.ToUpper <> "PKEY" Then

                            rsTempSub.Fields(i).Value = tr2.Item(i)
                        End If
                    Next
                    rsTempSub.Update()
                Next
            Next
            rsTemp.Close()
            rsTempSub.Close()

        End If


        'Delivery Intent

        tableName = "Delivery_Master" : tableNameSub = "Delivery_Sub"
        CreateNTransferTable(cnnTemp, tableName, False)
        CreateNTransferTable(cnnTemp, tableNameSub, False)
        '------------------------------------------------------------------------------------------------------------

        td = New DataTable
        oleCom.CommandText = "Select * from " & tableName & " where Entry_date > " & DateStr(DtpCloseDate.Value)
        oleDA.SelectCommand = oleCom
        oleDA.Fill(td)
        If td.Rows.Count > 0 Then
            rsTemp.Open("Select * from " & tableName, cnnTemp, 1, 3)
            rsTempSub.Open("Select * from " & tableNameSub, cnnTemp, 1, 3)
            For Each tr In td.Rows
                rsTemp.AddNew()
                For i As Integer = 0 To rsTemp.Fields.Count - 1

                    If rsTemp.Fields(i).Name.ToUpper <> "PKEY" Then
                        rsTemp.Fields(i).Value = tr.Item(i)
                    End If
                Next
                rsTemp.Update()
                tc1sub = New DataTable
                oleCom1.CommandText = "Select * from " & tableNameSub & " where Entry_No=" & tr("Entry_no")
                oleDA.SelectCommand = oleCom1
                oleDA.Fill(tc1sub)
                For Each tr2 In tc1sub.Rows
                    rsTempSub.AddNew()
                    For i As Integer = 0 To rsTempSub.Fields.Count - 1
                        If rsTempSub.Fields(i).Name.ToUpper <> "PKEY" Then

                            rsTempSub.Fields(i).Value = tr2.Item(i)
                        End If
                    Next
                    rsTempSub.Update()
                Next
            Next
            rsTemp.Close()
            rsTempSub.Close()

        End If


        'load SO exports


        tableName = "SO_EXPORTS"
        CreateNTransferTable(cnnTemp, tableName, False)

        td = New DataTable
        ' For SO_EXPORTS the cut-off is tested on from_time instead of an entry date.
        oleCom.CommandText = "Select * from " & tableName & " where from_time > " & DateStr(DtpCloseDate.Value)
        oleDA.SelectCommand = oleCom
        oleDA.Fill(td)
        If td.Rows.Count > 0 Then
            rsTemp.Open("Select * from " & tableName, cnnTemp, 1, 3)

            For Each tr In td.Rows
                rsTemp.AddNew()
                For i As Integer = 0 To rsTemp.Fields.Count - 1

                    If rsTemp.Fields(i).Name.ToUpper <> "PKEY" Then
                        rsTemp.Fields(i).Value = tr.Item(i)
                    End If
                Next
                rsTemp.Update()

            Next
            rsTemp.Close()

        End If

        ' SERIAL is created and filled with all its rows; product_photo_log is only created, with
        ' no rows.
        CreateNTransferTable(cnnTemp, "SERIAL", True)
        CreateNTransferTable(cnnTemp, "product_photo_log", False)


        Dim i1 As Integer
        txtNotes.Text = ".......Transfering Other tables..." & vbCrLf & txtNotes.Text
        'Now Go on to get other Tables schema.
        For i1 = 0 To tc.Rows.Count - 1
            If tc.Rows(i1)("Table_Type") = "TABLE" Or tc.Rows(i1)("Table_Type") = "BASE TABLE" Then
                cn = tc.Rows(i1).Item(2).ToString
                CreateNTransferTable(cnnTemp, cn, True)

            End If
        Next

        oleDA.Dispose()
        oleCom1.Dispose()
        CopyData = True
    End Function
    ''' <summary>
    ''' Uses ADOX to create a new, empty Jet file. On failure it shows the error and returns the
    ''' default False.
    ''' </summary>
    Private Function CreateMDBtemp(ByRef filename As String, ByVal mpw As String) As Boolean

        Try
            Dim cat As New ADOX.Catalog
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filename & ";Jet Oledb:Database Password='" & mpw & "';")
            CreateMDBtemp = True
        Catch ex As Exception
            MsgBox("Error creating mdb file " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function
    ''' <summary>
    ''' Reads the source table's column types with FillSchema (no rows) and builds a CREATE TABLE
    ''' for the target connection. A column named PKEY becomes an autoincrement primary key, and
    ''' .NET types map to Jet types; for example, a String column with MaxLength 50 becomes
    ''' "Varchar(50)". When isTransfer is set, all source rows are then appended.
    ''' </summary>
    Private Function CreateNTransferTable(ByRef CnnNew As ADODB.Connection, ByRef MtableName As String, ByVal isTransfer As Boolean) As Boolean


        Dim rsTempOn As New ADODB.Recordset
        Dim oleCom As OleDbCommand = cnnAcc.CreateCommand
        Dim oleDA As New OleDbDataAdapter(oleCom)
        Dim sql As String
        Dim tb0 As New DataTable
        sql = "Select * from " & MtableName
        oleCom.CommandText = sql
        oleDA.SelectCommand = oleCom
        oleDA.FillSchema(tb0, SchemaType.Mapped)
        sql = "Create table " & MtableName & " ( "

        Dim i As Int16
        For i = 0 To tb0.Columns.Count - 1
            sql = sql & "[" & tb0.Columns(i).ColumnName & "] "
            If tb0.Columns(i).ColumnName.ToUpper = "PKEY" Then
                sql = sql & " AUTOINCREMENT PRIMARY KEY "
            Else

                If tb0.Columns(i).DataType Is System.Type.GetType("System.Char") Then
                    sql = sql & " Varchar(" & tb0.Columns(i).MaxLength.ToString & ") "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.String") Then
                    sql = sql & " Varchar(" & tb0.Columns(i).MaxLength.ToString & ") "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Boolean") Then
                    sql = sql & "  yesno default 0 "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.UInt64") Then
                    sql = sql & "  yesno default 0 "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Byte") Then
                    sql = sql & "   BYTE "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.SByte") Then
                    sql = sql & "  BYTE "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Byte[]") Then
                    sql = sql & " LONGBINARY "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Int16") Then
                    sql = sql & "  SHORT "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Int32") Then
                    sql = sql & "  Long "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Int64") Then
                    ' Int64 columns are reported in a message box and then created as Long.
                    MsgBox(tb0.Columns(i).ColumnName & ":" & MtableName)
                    sql = sql & "  Long "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Double") Then
                    sql = sql & " Double default 0 "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Single") Then
                    sql = sql & " Single default 0 "
                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.Decimal") Then
                    sql = sql & " Currency default 0 "

                ElseIf tb0.Columns(i).DataType Is System.Type.GetType("System.DateTime") Then
                    sql = sql & " Datetime "
                Else
                    MsgBox("Unknown type " & MtableName & tb0.Columns(i).ColumnName & " - " & tb0.Columns(i).DataType.ToString)
                End If
            End If
            ' Commas go between column definitions only, never after the last one.
            If i <> tb0.Columns.Count - 1 Then
                sql = sql & ","
            End If
        Next
        sql = sql & ")"
        Try


            CnnNew.Execute(sql)
        Catch ex As Exception
            ' A table that already exists is skipped silently, and so are its rows; other errors
            ' are shown. Either way nothing is transferred.
            If ex.Message.Contains("already exists") = False Then MsgBox(ex.Message)
            Exit Function
        End Try

        txtNotes.Text = "Created table :" & MtableName & vbCrLf & txtNotes.Text
        txtNotes.Refresh()


        tb0 = Nothing
        If isTransfer Then
            tb0 = New DataTable
            ' The same adapter command now loads every row of the source table.
            oleDA.Fill(tb0)

            rsTempOn.Open("Select * from " & MtableName, CnnNew, 1, 3)

            For Each tr As DataRow In tb0.Rows
                rsTempOn.AddNew()
                For i = 0 To rsTempOn.Fields.Count - 1

                    ' PKEY is left unset so each copied row gets a new autoincrement value; the
                    ' other fields copy by position.
                    If rsTempOn.Fields(i).Name.ToUpper <> "PKEY" Then
                        rsTempOn.Fields(i).Value = tr.Item(i)
                    End If
                Next
                rsTempOn.Update()
            Next
            rsTempOn.Close()
        End If

        rsTempOn = Nothing
        oleDA.Dispose()
        oleCom.Dispose()
    End Function
    ''' <summary>
    ''' Opens the control database G_ControlDB in the application folder. On error it shows the
    ''' message and returns the default False.
    ''' </summary>
    Private Function OpenFYDB(ByRef CnnYr As ADODB.Connection) As Boolean
        On Error GoTo L0
        CnnYr.ConnectionString = "provider=Microsoft.Jet.OLEDB.4.0; data source=" & G_AppFolder & "\" & G_ControlDB & "; jet oledb:database password='DB_PASSWORD'"
        CnnYr.Open()
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Function

    ''' <summary>
    ''' Reads the provider row from the control database, finds an unused year code and compacts the
    ''' prepared file into the new data file. It then closes the active period at the close date and
    ''' adds a new active period row pointing at that file.
    ''' </summary>
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim rsTemp, rsTemp1 As New ADODB.Recordset

        Dim cnn As New ADODB.Connection
        Dim newYrCode As String

        Dim newCompanyDB As String = ""
        Dim newCompanyFile As String = ""
        Dim Sstr, sExt, sserver, Spwd, sUserID As String
        Dim newAttDbfile As String = ""
        Dim CompleteFlag As Boolean

        If OpenFYDB(cnn) = False Then
            MsgBox("Could not Open YearDB ", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        txtNotes.Text = "Getting Provider Info..." & vbCrLf & txtNotes.Text
        Try
            ' SQLSERVEROLEDB is tested before SQLSERVER because any type containing
            ' "SQLSERVEROLEDB" also contains "SQLSERVER" and would otherwise take the SqlClient
            ' branch.
            If G_ProviderType.Contains("ACCESS") Then
                rsTemp.Open("Select * from dataprovider WHERE connect_info like '%MICROSOFT.JET%'  and workArea= 1", cnn, 1, 2)
            ElseIf G_ProviderType.Contains("SQLSERVEROLEDB") Then
                rsTemp.Open("Select * from dataprovider WHERE connect_info like '%MSDASQL%'  and workArea=1 ", cnn, 1, 2)
            ElseIf G_ProviderType.Contains("SQLSERVER") Then
                rsTemp.Open("Select * from dataprovider WHERE prov_name like 'System.Data.SqlClient'  and workArea=1 ", cnn, 1, 2)
            ElseIf G_ProviderType.Contains("MYSQL") Then
                rsTemp.Open("Select * from dataprovider WHERE prov_name like 'MySql.Data.MySqlClient' and workArea=1 ", cnn, 1, 2)
            ElseIf G_ProviderType.Contains("ORACLE") Then
                rsTemp.Open("Select * from dataprovider WHERE connect_info like '%MSDAORA%' and workArea=1 ", cnn, 1, 2)
            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox("Could not Get Current FY conf  Details " & ex.Message, MsgBoxStyle.Critical)
            cnn.Close()
            Exit Sub

        End Try
        ' Null provider fields become empty strings; Sstr is the data folder and sExt the file
        ' extension used to build the new file name.
        If rsTemp.EOF = False Then
            sserver = IIf(IsDBNull(rsTemp.Fields("server_name").Value), "", rsTemp.Fields("server_name").Value)
            Spwd = IIf(IsDBNull(rsTemp.Fields("pwd").Value), "", rsTemp.Fields("pwd").Value)
            sUserID = IIf(IsDBNull(rsTemp.Fields("userid").Value), "", rsTemp.Fields("userid").Value)
            Dim ProviderPath As String = IIf(IsDBNull(rsTemp.Fields("PortNum").Value), "", rsTemp.Fields("PortNum").Value)
            Sstr = IIf(IsDBNull(rsTemp.Fields("DBPath").Value), "", rsTemp.Fields("DBPath").Value)
            sExt = StrDBNotEmpty(rsTemp.Fields("extn").Value)

        Else
            Cursor = Cursors.Default
            MsgBox("Could not Get Current FY conf  Details ", MsgBoxStyle.Critical)
            rsTemp.Close()
            cnn.Close()
            Exit Sub
        End If
        rsTemp.Close()

        'Find the next yearcode
        newYrCode = "01"
        txtNotes.Text = "Finding the Next YearCode..." & vbCrLf & txtNotes.Text
        ' Each pass adds one to the code, so the first code tried is "02". A code already in
        ' financial_periods is skipped. For Jet the named file must also be absent, while other
        ' providers stop at the first free code. For example, with 02 and 03 taken, the result is
        ' 04 and the file P04Accounts.mdb.
        Do
            newYrCode = Format(Val(newYrCode) + 1, "00")

            newCompanyDB = "P" & newYrCode & "Accounts"

            rsTemp1.Open("Select * from financial_periods WHERE yearcode='" & newYrCode & "'", cnn, 1, 2)
            If rsTemp1.EOF = False Then
                rsTemp1.Close()
            Else
                rsTemp1.Close()
                If G_IsJet = False Then Exit Do
                ' An empty folder or extension defaults to G_AppFolder\Data and ".mdb".
                If Isempty(Sstr) Then Sstr = G_AppFolder & "\Data"
                If Isempty(sExt) Then sExt = ".mdb"


                newCompanyFile = Sstr & "\" & newCompanyDB & sExt
                If My.Computer.FileSystem.FileExists(newCompanyFile) = False Then Exit Do
            End If

        Loop

        'copy tempdb file to appData folder
        txtNotes.Text = "Starting to Copy Temporary DB to Data folder..." & vbCrLf & txtNotes.Text
        ' The prepared file's connection is closed before the file is compacted into its new
        ' place.
        If cnnTemp.State = 1 Then cnnTemp.Close()
        Try
            ' A False result exits without a further message here; an exception shows the target
            ' path instead.
            If CompactMDBjet4(MdbTemp, newCompanyFile, "DB_PASSWORD", "DB_PASSWORD", True) = False Then
                Cursor = Cursors.Default
                cnn.Close()
                Exit Sub
            End If
        Catch ex As System.Exception
            Cursor = Cursors.Default
            MsgBox("Cannot Copy temporary DB to DataFolder:" & newCompanyFile, MsgBoxStyle.Critical)
            cnn.Close()

            Exit Sub
        End Try

        ' The prepared file is removed once its compacted copy exists under the new name.
        My.Computer.FileSystem.DeleteFile(MdbTemp)

        txtNotes.Text = "Creating financial Period Selection Row..." & vbCrLf & txtNotes.Text
        CompleteFlag = False
        Try
            ' The active period's end is set first, then every period is deactivated, then one new
            ' active row is added. After success exactly one period is active.
            cnn.Execute("Update financial_periods set EndDate=" & DateStr(DtpCloseDate.Value.Date) & " where  active=true")
            cnn.Execute("Update financial_periods set active=false")
            rsTemp1.Open("Select * from financial_periods", cnn, 1, 2)
            rsTemp1.AddNew()
            rsTemp1.Fields("WorkArea").Value = 1
            rsTemp1.Fields("YearCode").Value = newYrCode
            ' The begin date uses .Date, as for the old period's end, so no time of day is kept.
            rsTemp1.Fields("BeginDate").Value = DateAdd(DateInterval.Day, 1, DtpCloseDate.Value.Date)
            ' The end date is one year after the close date and, unlike the begin date, keeps the
            ' picker's time of day.
            rsTemp1.Fields("EndDate").Value = DateAdd(DateInterval.Year, 1, DtpCloseDate.Value)
            rsTemp1.Fields("Active").Value = True
            ' Only the file name and extension are stored, not the folder.
            rsTemp1.Fields("datafile").Value = newCompanyDB & sExt
            rsTemp1.Fields("AttDbfile").Value = newAttDbfile
            rsTemp1.Update()
            rsTemp1.Close()

            Cursor = Cursors.Default
            txtNotes.Text = ".........Finished successfully......" & vbCrLf & txtNotes.Text
            MsgBox("New Financial Year Creation Completed successfully. Please Close and reopen the Company to start working in the new Year", MsgBoxStyle.Information)
            ' The flag is set once the period row is saved, so an exception from the steps after
            ' it is caught without showing the failure message.
            CompleteFlag = True
            btnExecute.Enabled = False

            Cursor = Cursors.Default
            My.Computer.FileSystem.DeleteFile(MdbTemp)


        Catch ex As Exception
            Cursor = Cursors.Default

            If CompleteFlag = False Then MsgBox("New Financial Year Creation Failed :" & ex.Message, MsgBoxStyle.Critical)

        End Try



        cnn.Close()

    End Sub

    Private Sub btnAccSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnAccSearch.Click
        ' An empty HelpSelectStr means nothing was picked and leaves the current account choice
        ' unchanged. Otherwise its numeric value becomes the carry-forward account number in
        ' lblAcc.Tag.
        HelpAccounts("", Me, 0, 0)
        If Not Isempty(HelpSelectStr) Then
            lblAcc.Tag = Val(HelpSelectStr)
            lblAcc.Text = HelpSelectStr2
        End If
    End Sub

End Class
