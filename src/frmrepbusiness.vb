' Builds Excel reports of business data for the date range in Dtpfrom/dtpto, optionally narrowed
' to one user through chkfilter and cmbusers. The billing, sales summary and attendance handlers
' query the database and stage rows in a hidden DataGridView or a hand-built DataTable. They then
' drive Excel through late binding to write a title, a header row, the data and a total line, show
' the workbook and save it under a temporary file name. The customer list and AEPS handlers pass
' their data to the shared ExporttoExcelDG and ExporttoExcelDT helpers instead. The load handler
' fills the user list and, for a user of type 0, locks the filter to that user, and every report
' handler reads that shared filter state.
Imports System.Math

Public Class frmrepbusiness

    Private Const TableMaster As String = "Bills"
    Private Const TableSub As String = "Bills_Det"

    ''' <summary>
    ''' User list bound to cmbusers in the load handler; the combo's SelectedValue supplies the
    ''' user_id used by the report filters.
    ''' </summary>
    Dim dtusers As New DataTable
    ''' <summary>
    ''' Exports billing detail, one row per Bills_Det line with its Bills header data, then a total
    ''' line for Charge and Cost.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        ' BETWEEN includes both ends, and only the date parts of the pickers are used, so the
        ' whole of the last day is covered.
        Dim strQry As String = " where entry_date between " & DateStr(Dtpfrom.Value.Date) & " and " & DateStr(dtpto.Value.Date)

        ' The user clause is added only when the filter is on and a user is selected; doubling
        ' single quotes keeps the value inside its SQL literal.
        If (chkfilter.Checked And cmbusers.SelectedIndex >= 0) Then
            strQry = strQry & " and user_id='" & cmbusers.SelectedValue.ToString.Replace("'", "''") & "' "
        End If

        ' Charge and Cost add the cash and bank parts, BillMode shows Credit only for credit
        ' bills, and ReceiptTo is a blank placeholder filled in the loop below.
        Dim dttemp As DataTable = GetDatatableOL("Select entry_date as BillDate, VchrNo as BillNo,party_name as Customer,Phone_no as ContactNo,item_name as Service, charge_cash+charge_bank as Charge , cost_cash+cost_bank as Cost, iif( is_Credit , 'Credit', '') as  BillMode, RecMode,' '  as ReceiptTo,user_id   from Bills_Det S left join Bills M on S.Entry_No=M.Entry_No " & strQry & " order by S.entry_No", cnnAcc)

        Dim dtBillDet As DataTable = GetDatatable("select * from Bills_Det", cnnAcc)
        Dim dtunit As DataTable = GetDatatable("select acc_name ,acc_no from accounts where grp_code=1", cnnAcc)
        ' RecMode 0, 1 and 2 index Cash, Bank and Both; any other RecMode value would fall outside
        ' this array and stop the loop with an error.
        Dim rcv() As String = {"Cash", "Bank", "Both"}
        For Each dr In dttemp.Rows
            dr("ReceiptTo") = rcv(dr("RecMode"))


            dr("Charge") = Math.Round(dr("charge"), 2)
            dr("Cost") = Math.Round(dr("cost"), 2)
        Next

        ' The grid is added to the form before binding so that it generates its columns; it only
        ' stages the data for export and is never shown.
        Dim grdDet As New DataGridView
        Me.Controls.Add(grdDet)
        grdDet.DataSource = dttemp

        ' Column 8 is RecMode, whose text is already in ReceiptTo; after removal Charge and Cost
        ' sit at display indexes 5 and 6, which are Excel columns 6 and 7 used by the total line.
        grdDet.Columns.RemoveAt(8)

        grdDet.Visible = False
        Dim oWB As Object
        Dim oSheet As Object
        Dim strFileName As String

        ' Only errors raised from here on reach Err_Handler; a failing query above is not handled
        ' by it.
        On Error GoTo Err_Handler
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        'Start a new workbook in Excel.
        Dim oXL As Object
        ' If Excel cannot be created, CreateObject raises an error that goes to Err_Handler.
        oXL = CreateObject("Excel.Application")
        If oXL Is Nothing Then MsgBox("Requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical) : Exit Sub

        'Add data to cells of the first worksheet 
        oWB = oXL.Workbooks.Add
        oSheet = oWB.Worksheets.Item(1)

        ' Row 1 holds the title, row 2 stays empty, row 3 gets the headers and data starts at row
        ' 4.
        Dim rowstart As Integer = 3
        Dim colCount As Integer = 1
        Dim totalColumns As Integer
        Dim i As Integer
        totalColumns = grdDet.ColumnCount
        '------ Header Text -------
        For i = 0 To totalColumns - 1
            If grdDet.Columns(i).Visible = True Then
                ' DisplayIndex + 1 turns the grid's zero-based display order into Excel's
                ' one-based column number.
                oSheet.Cells(rowstart, grdDet.Columns(i).DisplayIndex + 1) = grdDet.Columns(i).HeaderText
                colCount = colCount + 1
            End If
        Next
        colCount = 1
        rowstart = rowstart + 1
        Dim nTotCost As Decimal = 0
        Dim nTotalAmt As Decimal = 0
        ' With no rows Sum would return DBNull, which cannot go into a Decimal, so both totals
        ' stay 0 in that case.
        If dttemp.Rows.Count > 0 Then

            nTotalAmt = dttemp.Compute("Sum(Charge)", "")
            nTotCost = dttemp.Compute("Sum(Cost)", "")

        End If
        For rc As Integer = 0 To grdDet.RowCount - 1
            colCount = 1
            For c As Integer = 0 To totalColumns - 1
                If grdDet.Columns(c).Visible = True Then
                    oSheet.Cells(rowstart, grdDet.Columns(c).DisplayIndex + 1) = grdDet.Item(c, rc).Value
                    colCount = colCount + 1
                End If
            Next
            rowstart = rowstart + 1
        Next

        ' Steps back onto the last row the loop wrote, so the total line is written on that row
        ' and not below it.
        rowstart = rowstart - 1
        ' Column 4 holds ContactNo, placing the label just left of the Charge and Cost totals in
        ' columns 6 and 7.
        oSheet.Cells(rowstart, 4) = "        Total:"
        oSheet.Cells(rowstart, 6) = nTotalAmt
        oSheet.Cells(rowstart, 7) = nTotCost
        ' Bolds E to H, which after the column removal are Service, Charge, Cost and BillMode.
        oSheet.Range("E" + rowstart.ToString.Trim(), "H" + rowstart.ToString.Trim()).Font.Bold = True
        oSheet.columns.autofit()

        ' The title is written after AutoFit, so its length does not widen column A.
        oSheet.Cells(1, 1) = "Billing Report from " + Format(Dtpfrom.Value, "dd/MMM/yyyy") + " to " + Format(dtpto.Value, "dd/MMM/yyyy")

        oXL.visible = True

        ' Excel versions above 11 get ".xlsx" and older ones ".xls".
        strFileName = GetTempfileName() + ".xls" + IIf(Val(oXL.version) > 11, "x", "")
        ' The workbook stays open in the visible Excel window after saving; it is not closed here.
        oWB.saveas(strFileName)
        ' Waiting for finalizers and collecting lets the runtime release the COM wrappers held by
        ' the late-bound calls.
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Me.Controls.Remove(grdDet)
        grdDet.DataSource = Nothing
        dttemp.Dispose()
        Me.Cursor = Cursors.Default
        Exit Sub
' Restores the cursor, reports the error, and quits any Excel instance already started without
' prompting to save.
Err_Handler:
        Me.Cursor = Cursors.Default
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        MsgBox(Err.Description & vbCrLf & " Excel may not be available", MsgBoxStyle.Critical, "Unable to Export")
        If oXL IsNot Nothing Then
            oXL.DisplayAlerts = False
            oXL.Quit()
            oXL = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Exports a sales summary with quantity and totals per service item and user, in the same
    ''' layout as the billing report.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim strQry As String = " where entry_date between " & DateStr(Dtpfrom.Value.Date) & " and " & DateStr(dtpto.Value.Date)

        If (chkfilter.Checked And cmbusers.SelectedIndex >= 0) Then
            strQry = strQry & " and user_id='" & cmbusers.SelectedValue.ToString.Replace("'", "''") & "' "
        End If
        ' Charge and Cost are multiplied by qty before summing; for example two lines of qty 2 at
        ' 50 cash and 0 bank give Charge 200. The inner join leaves out detail lines with no
        ' matching header.
        Dim dttemp As DataTable = GetDatatableOL("Select item_name as Service_Items,sum(qty) as Qty,sum((charge_cash+charge_bank)*qty) as Charge,sum((BD.cost_cash+BD.Cost_bank)*qty) as Cost,user_ID from Bills_det BD inner join Bills BM on BD.Entry_no=BM.Entry_No " & strQry & " group by item_name,user_id order by item_name", cnnAcc)

        Dim grdDet As New DataGridView
        Me.Controls.Add(grdDet)
        grdDet.DataSource = dttemp
        grdDet.Visible = False
        Dim oWB As Object
        Dim oSheet As Object
        Dim strFileName As String

        On Error GoTo Err_Handler
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        'Start a new workbook in Excel.
        Dim oXL As Object
        oXL = CreateObject("Excel.Application")
        If oXL Is Nothing Then MsgBox("This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical) : Exit Sub

        'Add data to cells of the first worksheet 
        oWB = oXL.Workbooks.Add
        oSheet = oWB.Worksheets.Item(1)

        Dim rowstart As Integer = 3
        Dim colCount As Integer = 1
        Dim totalColumns As Integer
        Dim i As Integer
        ' Column order is Service_Items, Qty, Charge, Cost, user_ID, so the totals below land in
        ' Excel columns 3 and 4.
        totalColumns = grdDet.ColumnCount

        '------ Header Text -------
        For i = 0 To totalColumns - 1
            If grdDet.Columns(i).Visible = True Then
                oSheet.Cells(rowstart, grdDet.Columns(i).DisplayIndex + 1) = grdDet.Columns(i).HeaderText
                colCount = colCount + 1
            End If
        Next
        colCount = 1
        rowstart = rowstart + 1
        Dim nTotCost As Decimal = 0
        Dim nTotalAmt As Decimal = 0
        If dttemp.Rows.Count > 0 Then

            nTotalAmt = dttemp.Compute("Sum(Charge)", String.Empty)
            nTotCost = dttemp.Compute("Sum(Cost)", String.Empty)

        End If
        For rc As Integer = 0 To grdDet.RowCount - 1
            colCount = 1
            For c As Integer = 0 To totalColumns - 1
                If grdDet.Columns(c).Visible = True Then
                    oSheet.Cells(rowstart, grdDet.Columns(c).DisplayIndex + 1) = grdDet.Item(c, rc).Value
                    colCount = colCount + 1
                End If
            Next
            rowstart = rowstart + 1
        Next

        rowstart = rowstart - 1

        oSheet.Cells(rowstart, 1) = "        Total:"
        oSheet.Cells(rowstart, 3) = nTotalAmt
        oSheet.Cells(rowstart, 4) = nTotCost
        ' Bolds all five columns of the row that holds the totals.
        oSheet.Range("A" + rowstart.ToString.Trim(), "E" + rowstart.ToString.Trim()).Font.Bold = True
        oSheet.columns.autofit()

        oSheet.Cells(1, 1) = "Sales Summary from " + Format(Dtpfrom.Value, "dd/MMM/yyyy") + " to " + Format(dtpto.Value, "dd/MMM/yyyy")

        oXL.visible = True

        ' The reported version is compared with 8 here, directly rather than through Val.
        strFileName = GetTempfileName() + ".xls" + IIf(oXL.version > 8, "x", "")
        oWB.saveas(strFileName)

        GC.WaitForPendingFinalizers()
        GC.Collect()
        Me.Controls.Remove(grdDet)
        grdDet.DataSource = Nothing
        dttemp.Dispose()
        Me.Cursor = Cursors.Default
        Exit Sub
' Restores the cursor and reports the error; this handler does not quit Excel.
Err_Handler:
        Me.Cursor = Cursors.Default
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        MsgBox(Err.Description & vbCrLf & " Excel may not be available", MsgBoxStyle.Critical, "Unable to Export")

    End Sub

    ''' <summary>
    ''' Exports a customer list from one of three sources chosen through two Yes/No questions.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'export all customers with mobile number

        PatchMsgBox(New String() {"Credit", "Other"})
        'add customer from serviceslip and bills
        Dim grp As String = ""
        Dim qrycust As String
        ' Yes reads accounts with grp_code 15; No asks a second question between bills and
        ' service_slip.
        If MsgBox("Soruce of Customer ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Customer List") = MsgBoxResult.Yes Then
            grp = " where grp_code = 15 order by acc_name "
            qrycust = "Select  Acc_name,Phone,Address from accounts  " & grp
        Else
            PatchMsgBox(New String() {"Bill Data", "Slip Data"})
            If MsgBox("From List ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Customer List") = MsgBoxResult.Yes Then
                grp = "  order by party_name "
                ' DISTINCT applies to the whole row, so one phone number with two party names
                ' yields two rows.
                qrycust = "Select  Distinct(Phone_no) , party_name from bills " & grp
            Else
                grp = "  order by party_name "
                qrycust = "Select  Distinct(Phone_no) , party_name from service_slip " & grp
            End If
        End If

        ' The wait cursor is set only after both questions are answered, so it is not shown while
        ' the dialogs wait for input.
        Me.Cursor = Cursors.WaitCursor
        Dim dttemp As DataTable = GetDatatableOL(qrycust, cnnAcc)
        Dim grdDet As New DataGridView
        Me.Controls.Add(grdDet)
        grdDet.DataSource = dttemp
        grdDet.Visible = False

        ' The hidden grid must still be bound and on the form while the helper reads it; it is
        ' removed only afterwards.
        ExporttoExcelDG("Customer Register ", grdDet, 0)

        Me.Controls.Remove(grdDet)
        grdDet.DataSource = Nothing
        dttemp.Dispose()
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Disposes the form and runs two collect and finalize passes so that COM wrappers left by the
    ''' exports are finalized.
    ''' </summary>
    Private Sub frmrepbusiness_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' Runs the same collect and finalize passes before the form closes.
    ''' </summary>
    Private Sub frmrepbusiness_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' Places the form in frmBillMDI, applies the theme colours and loads the users that are not
    ''' built in.
    ''' </summary>
    Private Sub frmrepbusiness_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBillMDI
        ThemeSet(Me, G_BackColor, G_FontColor)
        dtusers = GetDatatable("select user_id,user_name from users where  isbuiltin = 0 order by User_name", cnnAcc)

        ' ValueMember and DisplayMember are set before DataSource so the binding uses them from
        ' the start.
        cmbusers.ValueMember = "user_id"
        cmbusers.DisplayMember = "user_name"
        cmbusers.DataSource = dtusers

        ' For a type 0 user, the filter is forced on and both controls are disabled, so every
        ' report covers only that user's data.
        If ActiveUserBill.UserType = 0 Then
            ' Checking the box fires chkfilter_CheckedChanged, which enables the combo; the lines
            ' below disable it again.
            chkfilter.Checked = True
            cmbusers.SelectedValue = ActiveUserBill.userID
            chkfilter.Enabled = False
            cmbusers.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Turning the filter off clears the selection; SelectedIndex -1 then makes each report skip
    ''' the user clause.
    ''' </summary>
    Private Sub chkfilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkfilter.CheckedChanged
        cmbusers.Enabled = chkfilter.Checked
        If Not cmbusers.Enabled Then
            cmbusers.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Exports one row per day with that day's login and logout times and hours worked, followed by
    ''' the total hours.
    ''' </summary>
    Private Sub btnattn_Click(sender As Object, e As EventArgs) Handles btnattn.Click
        Dim strUser As String
        ' A type 0 user always gets their own attendance; other users must select someone in the
        ' filter first.
        If ActiveUserBill.UserType = 0 Then
            strUser = ActiveUserBill.userID
        Else
            If (chkfilter.Checked And cmbusers.SelectedIndex >= 0) Then
                strUser = cmbusers.SelectedValue
            Else
                MsgBox(" Please Select user ", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        ' to add logdates of fromrdate to todate in datatable
        Dim dtatt As New DataTable
        dtatt.Columns.Clear()
        dtatt.Rows.Clear()
        'COLUMNS
        dtatt.Columns.Add("LogDate", Type.GetType("System.Int64"))
        dtatt.Columns.Add("LogDay", Type.GetType("System.String"))
        dtatt.Columns.Add("LoginTime", Type.GetType("System.String"))
        dtatt.Columns.Add("LogOutTime", Type.GetType("System.String"))
        dtatt.Columns.Add("Hours", Type.GetType("System.Single"))
        Dim drow As DataRow
        Dim sdate As Date = Dtpfrom.Value.Date
        ' Adds one row for every day from the start date to the end date inclusive, so days
        ' without a login still appear with 0 hours; if the start is after the end the table stays
        ' empty.
        While sdate <= dtpto.Value.Date
            drow = dtatt.NewRow


            drow("LogDate") = Val(Format(sdate, "yyyyMMdd"))
            drow("LoginTime") = ""
            drow("LogOutTime") = ""
            drow("LogDay") = Format(sdate, "dd/MM/yyyy - dddd")
            drow("Hours") = 0

            dtatt.Rows.Add(drow)
            sdate = DateAdd(DateInterval.Day, 1, sdate)
        End While

        Me.Cursor = Cursors.WaitCursor
        Dim strQry As String = " where log_date between " & DateStr(Dtpfrom.Value.Date) & " and " & DateStr(dtpto.Value.Date)
        strQry = strQry & " and user_id='" & Replace(strUser, "'", "''") & "' "
        Dim dtlogins As DataTable = GetDatatableOL("Select log_date , login_time,logout_time   from user_logins " & strQry, cnnAcc)
        Dim i As Integer
        Dim tdifmin As Single = 0
        Dim tdifhours As Single = 0
        Dim drs() As DataRow
        For i = 0 To dtlogins.Rows.Count - 1
            '1. Update in datatable with date matche
            '2. Get total number of hours
            drs = dtatt.Select("LogDate=" + Format(dtlogins.Rows(i)("log_date"), "yyyyMMdd"))
            If drs.Length > 0 Then
                ' Indexes 1 and 2 are login_time and logout_time, in the order the query selects
                ' them.
                If Not IsDBNull(dtlogins.Rows(i)(1)) Then
                    drs(0)("LoginTime") = Format(dtlogins.Rows(i)("login_time"), "h:mm:tt")
                End If
                If Not IsDBNull(dtlogins.Rows(i)(2)) Then
                    ' Column lookup by name ignores case, so LogoutTime finds the LogOutTime
                    ' column.
                    drs(0)("LogoutTime") = Format(dtlogins.Rows(i)("logout_time"), "h:mm:tt")
                End If
                If Not IsDBNull(dtlogins.Rows(i)(1)) And Not IsDBNull(dtlogins.Rows(i)(2)) Then
                    ' Whole minutes between login and logout; 9:00 to 17:30 gives 510 minutes,
                    ' stored as 8.5 hours. A logout earlier than the login gives a negative value.
                    tdifmin = DateDiff(DateInterval.Minute, dtlogins.Rows(i)(1), dtlogins.Rows(i)(2))
                    drs(0)("Hours") = Math.Round(tdifmin / 60, 2)
                    tdifhours = tdifhours + Math.Round(tdifmin / 60, 2)
                End If

            End If
        Next
        dtlogins.Dispose()
        dtatt.AcceptChanges()

        Dim oWB As Object
        Dim oSheet As Object
        Dim strFileName As String

        On Error GoTo Err_Handler
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        'Start a new workbook in Excel.
        Dim oXL As Object
        oXL = CreateObject("Excel.Application")
        If oXL Is Nothing Then MsgBox("Requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical) : Exit Sub

        'Add data to cells of the first worksheet 
        oWB = oXL.Workbooks.Add
        oSheet = oWB.Worksheets.Item(1)

        ' Row 1 holds the title, row 2 the user and row 3 the headers.
        Dim rowstart As Integer = 3


        oSheet.Cells(rowstart, 1) = "Date"
        oSheet.Cells(rowstart, 2) = "Login Time"
        oSheet.Cells(rowstart, 3) = "LogOut Time"
        oSheet.Cells(rowstart, 4) = "Hours"
        rowstart = rowstart + 1
        For i = 0 To dtatt.Rows.Count - 1
            oSheet.Cells(rowstart, 1) = dtatt.Rows(i)("Logday")
            oSheet.Cells(rowstart, 2) = dtatt.Rows(i)("LoginTime")
            oSheet.Cells(rowstart, 3) = dtatt.Rows(i)("LogoutTime")
            oSheet.Cells(rowstart, 4) = Math.Round(dtatt.Rows(i)("Hours"), 2)

            rowstart = rowstart + 1
        Next
        ' The total goes on the row after the last day, and the note goes on the row below it.
        oSheet.Cells(rowstart, 3) = "    Total Hours : "
        oSheet.Cells(rowstart, 4) = Math.Round(tdifhours, 2)
        rowstart = rowstart + 1
        oSheet.columns.autofit()
        oSheet.Cells(rowstart, 1) = "Note : Considers first login and last logout of the day only "
        oSheet.Cells(1, 1) = "Attendance Report from " + Format(Dtpfrom.Value, "dd/MMM/yyyy") + " to " + Format(dtpto.Value, "dd/MMM/yyyy")
        ' cmbusers.Text shows the selected user's name; for a type 0 user, the load handler has
        ' already set it to that user.
        oSheet.Cells(2, 1) = "user : " + strUser + " - " + cmbusers.Text

        oXL.visible = True

        strFileName = GetTempfileName() + ".xls" + IIf(oXL.version > 8, "x", "")
        oWB.saveas(strFileName)
        GC.WaitForPendingFinalizers()
        GC.Collect()
        Me.Cursor = Cursors.Default
        Exit Sub
Err_Handler:
        Me.Cursor = Cursors.Default
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        MsgBox(Err.Description & vbCrLf & " Excel may not be available", MsgBoxStyle.Critical, "Unable to Export")

    End Sub

    ''' <summary>
    ''' Exports the AEPS entries in the date range and user filter through the shared DataTable
    ''' export helper.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor

        Dim strQry As String = " where entry_date between " & DateStr(Dtpfrom.Value.Date) & " and " & DateStr(dtpto.Value.Date)

        If (chkfilter.Checked And cmbusers.SelectedIndex >= 0) Then
            strQry = strQry & " and user_id='" & cmbusers.SelectedValue.ToString.Replace("'", "''") & "' "
        End If

        Dim dtaeps As DataTable = GetDatatable("Select Voucher_No , entry_date,Amount,Charge,Cust_Name,Service_Name as Type,Mobile,User_Id as Created_By,Edited_by,notes from AEPS " & strQry & " order by entry_date,Entry_No", cnnAcc)

        ' Nothing is exported if the query returns no table.
        If Not dtaeps Is Nothing Then
            ExporttoExcelDT("AEPS Report ", dtaeps, 0)
            dtaeps.Dispose()
        End If

        Me.Cursor = Cursors.Default

    End Sub
End Class
