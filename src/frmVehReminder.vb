' Lists vehicle insurance records flagged as latest, joined to vehicle master data and filtered by
' status, a search term and a date range, and lets staff act on each row. The Load handler sets
' the filter defaults and repairs latest flags. The Shown handler then clears isloading, so the
' filter-change handlers, which all call LoadRecords, start querying. LoadRecords rebuilds the
' shared DataSet and grid, and in expiry mode it adds Policy, Change and WhatsApp columns and
' colours the expiry cells. The cell-click handler finds the clicked row in that DataSet by pKey
' and opens the policy dialog, the status dialog or a WhatsApp reminder, reloading the list after
' a status change.
Imports System.Web
Imports System.Data.OleDb

Public Class frmVehReminder
    ''' <summary>
    ''' Holds the result of the last LoadRecords query, and the cell-click handler reads its rows
    ''' back by pKey, so it must match what the grid shows.
    ''' </summary>
    Dim DsMaster As New DataSet
    Dim comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDbDataAdapter(comm)
    ''' <summary>
    ''' Stays True through Load, because setting the combo indexes and date pickers there raises
    ''' change events that call LoadRecords; those calls exit early until Shown clears the flag.
    ''' </summary>
    Dim isloading As Boolean = True
    ''' <summary>
    ''' The position in this array is the numeric status stored in Vehicle_Insurance, so the order
    ''' must not change: status 1 shows as "Informed". The status filter and the status dialog both
    ''' depend on this order.
    ''' </summary>
    Dim StatusArr() As String = {"Active", "Informed", "Not Reachable", "Transfered", "Reg.Expired", "Renewed Outside"}
    Private Sub frmVehReminder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        isloading = False
        LoadRecords()
    End Sub
    Private Sub frmVehReminder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DsMaster.Dispose()
        comm.Dispose()
        DA.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs before the first query because isloading is still True, so every control change made
    ''' here triggers no load.
    ''' </summary>
    Private Sub frmVehReminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Me.MdiParent = frmBillMDI
        ' Fits the child form beside the parent's toolbar, with a small margin.
        Me.Width = frmBillMDI.Width - frmBillMDI.ToolStrip1.Width - 30
        Me.Height = frmBillMDI.Height - 50
        Me.Top = 0 : Me.Left = 0
        ' The default window runs from 7 days before to 30 days after the server date, covering
        ' recently lapsed and soon-due policies.
        dtpFDate.Value = DateAdd(DateInterval.Day, -7, GetServerDateTime)
        dtpTDate.Value = DateAdd(DateInterval.Day, 30, GetServerDateTime)
        cmbstatus.Items.Clear()
        For ii = 0 To StatusArr.Length - 1
            cmbstatus.Items.Add(StatusArr(ii))
        Next
        ' "<All>" is added last, at index 6, so the indexes 0 to 5 of cmbstatus line up with
        ' StatusArr and LoadRecords can use SelectedIndex as the status value.
        cmbstatus.Items.Add("<All>")
        cmbstatus.SelectedIndex = cmbstatus.Items.Count - 1
        cmbdate.SelectedIndex = 0

        ' This repairs the latest flag. If a vehicle has a record with a later start_date than the
        ' one flagged latest, the flag moves to the one that starts last.
        Dim DtvV As DataTable = GetDatatable("select vehid,start_date,pkey from Vehicle_Insurance where latest=true", cnnAcc)
        For Each DR As DataRow In DtvV.Rows
            ' The descending order puts the record with the latest start first, and that row
            ' becomes the new latest. An empty result means the flagged record is already the
            ' latest one.
            Dim dtv As DataTable = GetDatatable("select policy_no,pkey from Vehicle_Insurance where vehid=" & DR("Vehid") & " and start_date > " & DateStr(DR("start_date")) & " order by start_date desc", cnnAcc)
            If dtv.Rows.Count > 0 Then
                ' Clearing the old flag before setting the new one moves the flag instead of
                ' leaving two flagged rows for the vehicle.
                RunSQLcmd("update Vehicle_Insurance set latest=false where pkey=" & DR("pkey"))
                RunSQLcmd("update Vehicle_Insurance set latest=true where pkey=" & dtv.Rows(0)("pkey"))
                MsgBox("Latest record reset for " & DR("vehid"), vbInformation)
            End If
        Next
        DtvV.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one of two queries from the filters, binds the result and then styles the grid. Mode
    ''' 0 of cmbdate matches rows whose expiry or remind date is in range, sorted by expiry, and it
    ''' adds the action columns. Any other mode matches on policy date and shows a wider set of
    ''' columns with no buttons.
    ''' </summary>
    Public Sub LoadRecords()
        If isloading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim Str As String, WhereStr As String
        Dim REGno As String = searchtxt.Text
        WhereStr = " where latest=true "
        If cmbstatus.Text <> "<All>" Then WhereStr &= " and status=" & cmbstatus.SelectedIndex
        ' The three ? placeholders are filled positionally by the parameters added below, so their
        ' order and count must match that loop.
        WhereStr += IIf(Isempty(REGno), "", " and (VehReg_No like ? or Mobile like ? or Cust_name like ?)")
        If cmbdate.SelectedIndex = 0 Then
            WhereStr &= "  and (expiry_date between " & DateStr(dtpFDate.Value) & " and " & DateStr(dtpTDate.Value) & " or remind_date between " & DateStr(dtpFDate.Value) & " and " & DateStr(dtpTDate.Value) & ") "
            ' Status is converted to text with str() so that the loop at the end can overwrite
            ' each number with its StatusArr name in the same column.
            Str = "Select VehReg_No ,Expiry_date, Cust_name as Insured_Name,str(VI.Status) as Status,Mobile,Address,Remarks,Policy_type_str as Policy_type,Veh_model ,OD_amt ,TP_amt ,GST_amt,Total_Amt,ncb_rate,Insurer,Policy_No ,notes,back_colour, VehID,VI.pKey as pKey from Vehicle_Insurance VI inner join Vehicle_Master VM on VI.VehID=VM.Veh_ID " & WhereStr & " order by Expiry_date"
        Else
            WhereStr &= "  and policy_date between " & DateStr(dtpFDate.Value) & " and " & DateStr(dtpTDate.Value)
            Str = "Select Remarks ,Mobile,Cust_name as Insured_Name,Address,Veh_type_Str as Veh_type, Veh_model,VehReg_No,Insurer,Policy_No,Policy_type_str as Policy_type,OD_amt ,TP_amt ,GST_amt,Total_Amt,Policy_Date,Start_Date,Expiry_date,back_colour,NCB_Rate,Commission,Point from Vehicle_Insurance VI inner join Vehicle_Master VM on VI.VehID=VM.Veh_ID " & WhereStr & " order by Policy_date"
        End If

        dgEntry.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        ' Clearing the columns also removes the button and image columns added by the previous
        ' load, so they are not duplicated.
        dgEntry.Columns.Clear()
        comm.CommandText = Str
        comm.Parameters.Clear()
        If Not Isempty(REGno) Then
            ' OleDb binds parameters by position, not by name, so the @p names only need to be
            ' distinct. The search "KL07" becomes "%KL07%" for a substring match on the
            ' registration number, mobile number and name.
            For ip = 1 To 3
                comm.Parameters.AddWithValue("@p" & ip, "%" & REGno & "%")
            Next
        End If
        DA.SelectCommand = comm
        ' Clearing the tables makes Fill create a fresh Tables(0) instead of merging into the
        ' previous result.
        DsMaster.Tables.Clear()
        DA.Fill(DsMaster)
        dgEntry.DataSource = DsMaster.Tables(0)

        ' These columns exist in the result sets of both modes, so this formatting applies to
        ' either query.
        dgEntry.Columns("VehReg_No").HeaderText = "Reg No"
        dgEntry.Columns("Remarks").HeaderText = "Agent"
        dgEntry.Columns("ncb_rate").HeaderText = "NCB %"
        dgEntry.Columns("expiry_date").DefaultCellStyle.Format = DateFormat
        dgEntry.Columns("Total_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("OD_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("TP_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("GST_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("ncb_rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgEntry.Columns("back_colour").Visible = False

        dgEntry.ReadOnly = True
        If cmbdate.SelectedIndex = 0 Then
            Dim vBtnCol As New DataGridViewButtonColumn()
            ' Each insert shifts the later columns right. After all three inserts, Policy is at 3,
            ' Change sits right after Status at 5, and WhatsApp sits right after Mobile at 7.
            dgEntry.Columns.Insert(3, vBtnCol)
            vBtnCol.HeaderText = "Policy"
            vBtnCol.Text = "Policy"
            vBtnCol.Name = "btnPolicy"
            vBtnCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            vBtnCol.UseColumnTextForButtonValue = True

            Dim StBtnCol As New DataGridViewButtonColumn()
            dgEntry.Columns.Insert(5, StBtnCol)
            StBtnCol.HeaderText = "Change"
            StBtnCol.Text = "..."
            StBtnCol.Name = "btnStatus"
            StBtnCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            StBtnCol.UseColumnTextForButtonValue = True

            Dim vBtnWA As New DataGridViewImageColumn
            vBtnWA.HeaderText = "WhatsApp"
            vBtnWA.Name = "btnWA"
            vBtnWA.Image = My.Resources.wa1
            dgEntry.Columns.Insert(7, vBtnWA)
            vBtnWA.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells


            Dim dt2 As Date = DateAdd(DateInterval.Day, 30, GetServerDateTime)
            Dim dt15 As Date = DateAdd(DateInterval.Day, 15, GetServerDateTime)
            Dim ii As Integer = 0
            ' Grid row ii is styled from table row ii, which relies on the grid still being in
            ' table order right after binding.
            For Each DR As DataRow In DsMaster.Tables(0).Rows
                If Not IsDBNull(DR("back_colour")) AndAlso DR("back_colour") <> 0 Then dgEntry.Rows(ii).DefaultCellStyle.BackColor = Color.FromArgb(DR("back_colour"))
                ' The checks run from nearest to furthest. An expiry in the past is red, one due
                ' within 15 days is deep pink, and one within 30 days is gold. For example, an
                ' expiry 10 days ahead fails the first test and passes the second.
                If DR("expiry_date") < GetServerDateTime.Date Then
                    dgEntry.Rows(ii).Cells("Expiry_Date").Style.BackColor = Color.Red
                ElseIf DR("expiry_date") < dt15 Then
                    dgEntry.Rows(ii).Cells("Expiry_Date").Style.BackColor = Color.DeepPink
                ElseIf DR("expiry_date") < dt2 Then
                    dgEntry.Rows(ii).Cells("Expiry_Date").Style.BackColor = Color.Gold
                End If
                ' The implicit conversion turns the status text back into an index, so "2" becomes
                ' "Not Reachable".
                DR("Status") = StatusArr(DR("status"))
                ii += 1
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        LoadRecords()
    End Sub

    Private Sub dtpFDate_TextChanged(sender As Object, e As EventArgs) Handles dtpFDate.TextChanged
        LoadRecords()
    End Sub

    Private Sub dtpTDate_TextChanged(sender As Object, e As EventArgs) Handles dtpTDate.TextChanged
        LoadRecords()
    End Sub

    Private Sub dgEntry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgEntry.CellClick
        Try
            ' Clicks on the header row or the row-header column give an index of -1 and are
            ' ignored.
            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
            If dgEntry.Columns(e.ColumnIndex).Name = "btnPolicy" Then
                Dim vStr As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(vStr) Then Exit Sub
                Dim dr() As DataRow = DsMaster.Tables(0).Select("pkey =" & vStr)
                If dr.Length > 0 Then
                    frmVehInsurance.lblVehicle.Text = dr(0)("VehReg_No") & "  " & dr(0)("Insured_Name")
                    ' The policy dialog gets the vehicle id in the label's Tag, while the status
                    ' dialog below gets the insurance pKey.
                    frmVehInsurance.lblVehicle.Tag = dr(0)("VehID")
                    frmVehInsurance.ShowDialog()
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnStatus" Then
                Dim vStr As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(vStr) Then Exit Sub
                Dim dr() As DataRow = DsMaster.Tables(0).Select("pkey =" & vStr)
                If dr.Length > 0 Then
                    frmVehStatus.lblVehicle.Text = dr(0)("VehReg_No") & "  " & dr(0)("Insured_Name")
                    frmVehStatus.lblVehicle.Tag = vStr
                    frmVehStatus.cmbstatus.Items.Clear()
                    ' The items are filled in StatusArr order so that selecting by name matches
                    ' the status text written into DsMaster during LoadRecords.
                    For ii = 0 To StatusArr.Length - 1
                        frmVehStatus.cmbstatus.Items.Add(StatusArr(ii))
                    Next
                    frmVehStatus.cmbstatus.SelectedItem = dr(0)("Status")
                    frmVehStatus.notestxt.Text = dr(0)("Notes").ToString
                    frmVehStatus.ShowDialog()
                    ' The list is reloaded after the dialog closes so that status changes show in
                    ' the grid.
                    LoadRecords()
                End If
            ElseIf dgEntry.Columns(e.ColumnIndex).Name = "btnWA" Then
                Dim vStr As String = dgEntry.Rows(e.RowIndex).Cells("pKey").Value.ToString
                If Isempty(vStr) Then Exit Sub
                Dim dr() As DataRow = DsMaster.Tables(0).Select("pkey =" & vStr)
                If dr.Length > 0 Then
                    Dim msg
                    If dr(0)("Policy_type").ToString.Contains("MOTOR") Then
                        msg = "വാഹന ഇൻഷുറൻസ് കാലാവധി  മുന്നറിയിപ്പ് :-" & vbCrLf & "പ്രിയപ്പെട്ട " & dr(0)("Insured_Name") & " താങ്കളുടെ   " &
                        "വാഹനത്തിൻ്റെ   (രജിസ്" & ChrW(&H200C) & "ട്രേഷൻ  നമ്പർ " & dr(0)("VehReg_No")
                        msg += " ഇൻഷുറൻസ്   പോളിസിയുടെ  (പോളിസി നമ്പർ " & dr(0)("Policy_No") & " " & dr(0)("Insurer") & ") കാലാവധി  " _
                        & Format(dr(0)("expiry_date"), DateFormat) & " തീയ്യതി  അവസാനിക്കുകയാണ്." & "കാലാവധിക്ക്  മുമ്പ്  " & "വാഹനത്തിൻ്റെ   ആർസി,നിലവിലെ  ഇൻഷുറൻസ് ,പാൻ  കാർഡ്, ഏതെങ്കിലും ഒരു കെ വൈ സി  ഐഡി " _
                        & "(ആധാർ, ഇലക്ഷൻ  ഐഡി , ഡ്രൈവിങ് ലൈസൻസ്, പാസ്പോർട്ട് ഇവയില്" & ChrW(&H200D) & " ഏതെങ്കിലും ഒന്ന്)" & ChrW(&H200C) & " മുതലായ രേഖകളുമായി താഴെ  കാണിച്ച ഓഫീസിൽ  പുതുക്കാൻ  സാധിക്കുന്നതാണ്. " &
                        "രേഖകൾ  ഫോട്ടോ  എടുത്ത്  വാട്ട്സാപ്പ്  വഴി  അയച്ച്  പണം  ഗൂഗിൾപേ ,പേടിഎം,ഫോൺപേ  തുടങ്ങിയ യുപിഐ  ആപ്പ്  വഴി  അടച്ചു  " &
                        "കൊണ്ടും ഇൻഷുറൻസ്  പുതുക്കാൻ സാധിക്കും.കാലാവധി  അവസാനിക്കും    മുമ്പ്  പോളിസി  പുതുക്കിയാലും  പുതിയ  പോളിസി  ആരംഭിക്കുക" &
                        " നിലവിലെ കാലാവധിക്ക്  ശേഷം  മാത്രമാകുന്നു.കാലാവധി കഴിഞ്ഞ ഫുൾ കവർ വാഹന ഇൻഷുറൻസ് പുതുക്കുവാൻ വാഹന പരിശോധന നടത്തേണ്ടതാണ് (തേർഡ്  പാർട്ടി  ഇൻഷുറൻസ്" &
                        " പോളിസിക്ക്   ഇത്  ബാധകം  അല്ല). കൂടുതൽ വിവരങ്ങൾക്ക്  താഴെ  നൽകിയ  ഓഫീസുമായോ    വാട്ട്സ്ആപ്പ്   നമ്പറിലോ  ബന്ധപ്പെടുക:-"
                        msg += vbCrLf & ActiveCompany.Name & vbCrLf & ActiveCompany.Add2 & vbCrLf & ActiveCompany.Phone
                    ElseIf dr(0)("Policy_type").ToString.Contains("PUC") Then
                        msg = "വാഹന  പുക പരിശോധന സർട്ടിഫിക്കറ്റ്  കാലാവധി  മുന്നറിയിപ്പ് :-" & vbCrLf & "പ്രിയപ്പെട്ട " & dr(0)("Insured_Name") & " താങ്കളുടെ   " &
                        "വാഹനത്തിൻ്റെ   (രജിസ്" & ChrW(&H200C) & "ട്രേഷൻ  നമ്പർ " & dr(0)("VehReg_No")
                        msg += " പുക പരിശോധന സർട്ടിഫിക്കറ്റ് കാലാവധി  " & Format(dr(0)("expiry_date"), DateFormat) & " തീയ്യതി  അവസാനിക്കുകയാണ്. " _
                        & "താഴെ  കാണിച്ച ഓഫീസിൽ  പുക പരിശോധന നടത്തി സർട്ടിഫിക്കറ്റ് പുതുക്കാൻ  സാധിക്കുന്നതാണ്. " _
                        & "കൂടുതൽ വിവരങ്ങൾക്ക്  താഴെ  നൽകിയ  ഓഫീസുമായോ    വാട്ട്സ്ആപ്പ്   നമ്പറിലോ  ബന്ധപ്പെടുക:-"
                        msg += vbCrLf & ActiveCompany.Name & vbCrLf & ActiveCompany.Add2 & vbCrLf & ActiveCompany.Phone
                    Else
                        msg = "ഇൻഷുറൻസ് കാലാവധി  മുന്നറിയിപ്പ് :-" & vbCrLf & "പ്രിയപ്പെട്ട " & dr(0)("Insured_Name") & " താങ്കളുടെ   " &
                        dr(0)("Policy_type")
                        msg += "  പോളിസിയുടെ  (പോളിസി നമ്പർ " & dr(0)("Policy_No") & " " & dr(0)("Insurer") & ") കാലാവധി  " _
                        & Format(dr(0)("expiry_date"), DateFormat) & " തീയ്യതി  അവസാനിക്കുകയാണ്. " _
                            & " ഗൂഗിൾപേ ,പേടിഎം,ഫോൺപേ  തുടങ്ങിയ യുപിഐ  ആപ്പ്  വഴി പണം  അടച്ചു  " _
                        & "കൊണ്ടും ഇൻഷുറൻസ്  പുതുക്കാൻ സാധിക്കും. കൂടുതൽ വിവരങ്ങൾക്ക്  താഴെ  നൽകിയ  ഓഫീസുമായോ    വാട്ട്സ്ആപ്പ്   നമ്പറിലോ  ബന്ധപ്പെടുക:-"
                        msg += vbCrLf & ActiveCompany.Name & vbCrLf & ActiveCompany.Add1 & vbCrLf & ActiveCompany.Add2 & vbCrLf & ActiveCompany.Phone
                    End If

                    ' The message is URL-encoded so that it can be passed in the text query
                    ' parameter of the whatsapp URI.
                    Dim ResultStr = HttpUtility.UrlEncode(msg)
                    Dim CustPhone As String = dr(0)("Mobile").ToString
                    ' Spaces and dashes are removed first. A "00" or "+" prefix is then treated as
                    ' already international and is stripped. Any other number loses its leading
                    ' zeros and gets 91 in front, so "098470-12345" becomes "919847012345".
                    CustPhone = CustPhone.Replace(" ", "").Replace("-", "")
                    If CustPhone.StartsWith("00") Then
                        CustPhone = Mid(CustPhone, 3)
                    ElseIf CustPhone.StartsWith("+") Then
                        CustPhone = Mid(CustPhone, 2)
                    Else
                        CustPhone = "91" & CustPhone.TrimStart("0"c)
                    End If
                    ' The unencoded message is also placed on the clipboard.
                    Clipboard.SetData(DataFormats.Text, msg)
                    Process.Start("xdg-open", """whatsapp://send?phone=" & CustPhone & """")
                    Process.Start("xdg-open", """whatsapp://send?phone=" & CustPhone & "&text=" & ResultStr & """")

                    ' After the reminder, the status dialog opens prefilled for the same record,
                    ' just as the Change button does, and the list is reloaded afterwards.
                    frmVehStatus.lblVehicle.Text = dr(0)("VehReg_No") & "  " & dr(0)("Insured_Name")
                    frmVehStatus.lblVehicle.Tag = vStr
                    frmVehStatus.cmbstatus.Items.Clear()
                    For ii = 0 To StatusArr.Length - 1
                        frmVehStatus.cmbstatus.Items.Add(StatusArr(ii))
                    Next
                    frmVehStatus.cmbstatus.SelectedItem = dr(0)("Status")
                    frmVehStatus.notestxt.Text = dr(0)("Notes").ToString
                    frmVehStatus.ShowDialog()
                    LoadRecords()
                End If

            End If
        Catch ex As Exception
            ' Any error raised while handling a click is shown in a message box, so the form stays
            ' open.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadRecords()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' In expiry mode the WhatsApp image column is hidden during the export and shown again
        ' afterwards. The policy-date mode has no such column.
        If cmbdate.SelectedIndex = 0 Then
            dgEntry.Columns("btnWA").Visible = False
            ExporttoExcelDG("Expiry List", dgEntry, 0)
            dgEntry.Columns("btnWA").Visible = True
        Else
            ExporttoExcelDG("", dgEntry, 0)
        End If
    End Sub

    Private Sub cmbstatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbstatus.SelectedIndexChanged
        LoadRecords()
    End Sub

    Private Sub cmbdate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbdate.SelectedIndexChanged
        LoadRecords()
    End Sub
End Class
