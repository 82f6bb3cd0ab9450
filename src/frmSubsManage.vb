' Manages subscription records kept on a web server: it downloads them as XML into a local
' DataTable shown in the dgreq grid, colours their expiry dates, and posts edits or deletions
' back. Downloading fills dtreqTemp. Entering a row sets reqid_selected and loads the notes box
' and expiry picker. UpdateWebRecord sends those values and, only after the server confirms,
' applies the same change to dtreqTemp. The isLoading flag keeps row selection quiet while the
' table is refilled, and every server call goes to a page under webUrl.
Imports System.Net
Imports System.Text
Imports System.Management
Imports System.Security.Cryptography
Imports System.IO
Imports System.Web
Imports System.Data.Odbc
Imports System.Data.Sql
Imports System.Xml
Imports ADODB
Public Class frmSubsManage
    Dim mlastsyncedpcode As String
    Dim reqLoaded As Boolean

    Dim dtblSoList As DataTable
    ''' <summary>
    ''' Backing table for dgreq; its column names are the keys every other method uses to read
    ''' cells, select rows and build the search filter.
    ''' </summary>
    Dim dtreqTemp As New DataTable
    ''' <summary>
    ''' Rec_id of the row last entered; 0 means nothing is selected, and UpdateWebRecord refuses to
    ''' post while it is 0 or below.
    ''' </summary>
    Dim reqid_selected As Long
    ''' <summary>
    ''' True while DownloadList adds rows, so dgreq_RowEnter ignores the row-enter events that
    ''' rebinding raises.
    ''' </summary>
    Dim isLoading As Boolean = False
    Dim mappID As String = GetProdKey()
    Dim WebCompID As Integer = 0
    Dim mwebcompcode As String = ""
    Private Sub frmSubsManage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmReqSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Centerme(Me)
        lblreqhead.Text = ""

        CheckForIllegalCrossThreadCalls = False
        ' Only warns when webUrl is empty; the form still opens, and DownloadList repeats the
        ' check before any request.
        If Isempty(webUrl) Then
            rtxtmess.AppendText("Please update Url (web address) for synchronization")
        End If
        createReqGridTable()
        Try
            ' Process-wide ServicePointManager settings applied before any WebClient request; a
            ' failure here is ignored and loading continues.
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = CType(3072, SecurityProtocolType)
            System.Net.ServicePointManager.DefaultConnectionLimit = 9999
        Catch ex As Exception

        End Try
    End Sub

    Private Sub createReqGridTable()
        ' Clearing first lets the schema be rebuilt without duplicate-column errors.
        dtreqTemp.Columns.Clear()
        dtreqTemp.Columns.Add("Rec_id", Type.GetType("System.Int64"))
        dtreqTemp.Columns.Add("Client_Name", Type.GetType("System.String"))
        dtreqTemp.Columns.Add("AppID", Type.GetType("System.String"))
        dtreqTemp.Columns.Add("UserID", Type.GetType("System.String"))
        dtreqTemp.Columns.Add("PC_Name", Type.GetType("System.String"))
        dtreqTemp.Columns.Add("Expiry_Date", Type.GetType("System.DateTime"))
        dtreqTemp.Columns.Add("Start_Date", Type.GetType("System.DateTime"))
        dtreqTemp.Columns.Add("Last_Login", Type.GetType("System.DateTime"))
        dtreqTemp.Columns.Add("Version_code", Type.GetType("System.String"))
        dtreqTemp.Columns.Add("Run_Count", Type.GetType("System.Int32"))
        dtreqTemp.Columns.Add("Notes", Type.GetType("System.String"))
        ' Binding creates one grid column per table column, which is why the lines below look grid
        ' columns up by the table's names.
        dgreq.DataSource = dtreqTemp
        dgreq.Columns("Rec_id").Width = 70
        dgreq.Columns("Rec_id").HeaderText = "Rec ID"
        dgreq.Columns("Client_Name").HeaderText = "Client"
        ' Every column is locked, then Expiry_Date alone is reopened, so it is the only editable
        ' grid column.
        For x = 0 To dgreq.Columns.Count - 1
            dgreq.Columns(x).ReadOnly = True
        Next
        dgreq.Columns("Expiry_Date").ReadOnly = False
        dgreq.Columns("Expiry_Date").DefaultCellStyle.Format = "dd-MM-yyyy"

        dgreq.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' Fetches the record list for one user id and rebuilds dtreqTemp from it; btnall passes an
    ''' empty id. Every exit path restores the default cursor.
    ''' </summary>
    Private Sub DownloadList(ByVal muser As String)
        If Isempty(webUrl) Then
            rtxtmess.AppendText("Please update Url (web address) for synchronization")
            Exit Sub
        End If

        ' Replaces earlier messages; later status text is appended after it.
        rtxtmess.Text = "Connecting..."

        ' The selection is cleared because the rows it points at are about to be replaced; editing
        ' stays disabled until a row is entered again.
        reqid_selected = 0
        lblreqhead.Text = ""
        grpReqUpdate.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim wbc As New System.Net.WebClient
        Dim q As New Specialized.NameValueCollection
        q.Add("user_id", muser)
        ' user_id travels in the query string of a GET request.
        wbc.QueryString = q
        Dim rData As String
        Try
            rData = wbc.DownloadString(webUrl & "/pc_download_subs.php")
        Catch ex As Exception
            rtxtmess.AppendText("Error:" & ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        ' An empty reply ends quietly and leaves the previous rows in the grid.
        If Isempty(rData) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' convert xml strings to dataset 
        Dim dl As New DataSet
        Try

            Dim strReader As System.IO.StringReader
            strReader = New System.IO.StringReader(rData)
            ' ReadXml infers tables from the reply. Only the first table is used below, and a
            ' reply with no tables or no rows leaves the grid as it was.
            dl.ReadXml(strReader)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            rtxtmess.AppendText("failed to parse data " & vbCr & ex.Message)
            Exit Sub
        End Try

        If dl.Tables.Count = 0 Then
            Me.Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If

        If dl.Tables(0).Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If
        rtxtmess.AppendText("Processing...")
        isLoading = True
        ' Rows and the filter are cleared together, so the new list is shown unfiltered.
        dtreqTemp.Rows.Clear()
        dtreqTemp.DefaultView.RowFilter = ""
        searchtxt.Text = ""
        Dim drowdt As DataRow
        ' Maps server column names onto the grid schema, for example id to Rec_id, app_name to
        ' UserID and add1 to Version_code.
        For Each dr As DataRow In dl.Tables(0).Rows
            drowdt = dtreqTemp.NewRow
            drowdt("Rec_id") = dr.Item("id")
            drowdt("Client_Name") = dr.Item("co_name")
            drowdt("AppID") = dr.Item("app_id").ToString
            drowdt("UserID") = dr.Item("app_name")
            drowdt("PC_Name") = dr.Item("pc_name")
            drowdt("Notes") = dr.Item("notes")
            drowdt("Run_Count") = dr.Item("run_count")
            ' The three dates share one Try, so a value that fails to convert skips the remaining
            ' dates of that row while the row itself is still added.
            Try
                drowdt("Start_Date") = dr.Item("start_date")
                drowdt("Last_Login") = dr.Item("last_run_date")
                ' Expiry stays DBNull when the server sends null or empty text, which the grid
                ' then paints blue.
                If Not (IsDBNull(dr.Item("run_to_date")) Or Isempty(dr.Item("run_to_date"))) Then
                    drowdt("Expiry_Date") = dr.Item("run_to_date")
                End If
            Catch ex As Exception
            End Try
            drowdt("Version_code") = dr.Item("add1")

            dtreqTemp.Rows.Add(drowdt)
        Next


        dgreq.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells


        rtxtmess.AppendText("Finished...")
        isLoading = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Colours only the expiry cell: DBNull blue, before today red, more than three months ahead
    ''' green, more than one month ahead yellow, otherwise light pink. For example, an expiry 45
    ''' days away passes neither the past test nor the three-month test but exceeds one month, so it
    ''' is yellow; an expiry of today is neither past nor beyond a month, so it is light pink.
    ''' </summary>
    Private Sub dgReq_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgreq.CellFormatting
        If dgreq.Columns(e.ColumnIndex).Name.ToLower = "expiry_date" Then
            If IsDBNull(dgreq.Rows(e.RowIndex).Cells("Expiry_Date").Value) Then
                e.CellStyle.BackColor = Color.Blue
            Else
                If dgreq.Rows(e.RowIndex).Cells("Expiry_Date").Value < Now.Date Then
                    e.CellStyle.BackColor = Color.Red
                Else
                    If dgreq.Rows(e.RowIndex).Cells("Expiry_Date").Value > DateAdd(DateInterval.Month, 3, Now.Date) Then
                        e.CellStyle.BackColor = Color.LawnGreen
                    Else
                        If dgreq.Rows(e.RowIndex).Cells("Expiry_Date").Value > DateAdd(DateInterval.Month, 1, Now.Date) Then
                            e.CellStyle.BackColor = Color.Yellow
                        Else
                            e.CellStyle.BackColor = Color.LightPink
                        End If

                    End If
                End If

            End If

        End If

    End Sub

    Private Sub dgreq_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgreq.RowEnter
        If isLoading Then Exit Sub
        ' Header positions give negative indexes, and the selection is refused.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            MsgBox("Failed to select, please try again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        reqid_selected = 0

        Try
            ' A value here that cannot become a Long jumps to the Catch, which resets
            ' reqid_selected to 0 so no update can be posted.
            reqid_selected = dgreq(dgreq.Columns("Rec_id").Index, e.RowIndex).Value
            lblreqhead.Text = CStr(reqid_selected) & " -> " & dgreq(dgreq.Columns("UserID").Index, e.RowIndex).Value & " -> " & dgreq(dgreq.Columns("AppID").Index, e.RowIndex).Value
            notestxt.Text = dgreq(dgreq.Columns("Notes").Index, e.RowIndex).Value
            grpReqUpdate.Enabled = True

            ' The expiry is read from dtreqTemp, not from the grid cell, so the picker receives a
            ' typed date; the picker's Checked state stands for whether an expiry exists.
            Dim drows() As DataRow = dtreqTemp.Select("rec_id=" & reqid_selected)
            dtpExpdate.Checked = False
            If drows.Length > 0 Then
                If Not IsDBNull(drows(0).Item("Expiry_Date")) Then
                    dtpExpdate.Value = CDate(drows(0).Item("Expiry_Date"))
                    dtpExpdate.Checked = True
                End If
            End If

            drows = Nothing
        Catch ex As Exception
            reqid_selected = 0
            MsgBox("Failed to select, please try again : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnReqReject_Click(sender As Object, e As EventArgs) Handles btnReqReject.Click
        ' Sends action U with the current notes and expiry picker for the selected record.
        UpdateWebRecord("U")
    End Sub


    ''' <summary>
    ''' Posts notes, record id, expiry and action as form fields to pc_update_subs.php. A checked
    ''' picker is sent as yyyy-MM-dd, and an unchecked one sends the literal text null.
    ''' </summary>
    Private Sub UpdateWebRecord(ByVal mOpt As String)
        ' mOpt = U-update, D-delete
        If reqid_selected <= 0 Then
            MsgBox("Invalid Record selection, please select and try again : ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        rtxtmess.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Using wbc As New System.Net.WebClient
            Try

                Dim q As New Specialized.NameValueCollection

                q.Add("Notes", notestxt.Text)
                q.Add("RecID", reqid_selected)
                q.Add("ExpDate", IIf(dtpExpdate.Checked, Format(dtpExpdate.Value, "yyyy-MM-dd"), "null"))
                q.Add("Action", mOpt)
                Dim rData() As Byte = wbc.UploadValues(webUrl & "/pc_update_subs.php", "POST", q)
                Me.Cursor = Cursors.Default
                Dim rDataStr As String = Encoding.UTF8.GetString(rData)
                ' Success is recognised only by the reply containing "Update finished"; any other
                ' reply is shown and dtreqTemp is left unchanged.
                If Not rDataStr.Trim.Contains("Update finished") Then
                    rtxtmess.AppendText(rDataStr)
                Else
                    Dim drow() As DataRow = dtreqTemp.Select("rec_id=" & reqid_selected)
                    If mOpt = "U" Then
                        If drow.Length > 0 Then

                            ' Mirrors what was sent: DBNull when the picker was unchecked,
                            ' matching the null given to the server.
                            drow(0)("Expiry_date") = If(dtpExpdate.Checked, CObj(dtpExpdate.Value), DBNull.Value)

                            drow(0)("notes") = notestxt.Text
                            ' Commits the edits so the row's state returns to Unchanged.
                            dtreqTemp.AcceptChanges()

                        End If
                    Else
                        If mOpt = "D" Then
                            If drow.Length > 0 Then
                                ' Delete marks the row Deleted, which drops it from the grid's
                                ' default view.
                                drow(0).Delete()

                            End If
                        End If
                    End If

                    rtxtmess.AppendText(vbCrLf & "Updated")
                    notestxt.Text = ""
                    ' Editing stays off until another row is entered.
                    grpReqUpdate.Enabled = False
                End If
            Catch ex As WebException
                Me.Cursor = Cursors.Default
                Dim resp As String = ""
                If ex.Response IsNot Nothing Then
                    resp = New StreamReader(ex.Response.GetResponseStream()).ReadToEnd
                End If
                rtxtmess.AppendText("Error: " & ex.Message & vbCrLf & "Server Response: " & resp)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                rtxtmess.AppendText(ex.Message)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Posts a hand-built form string through UploadString with an explicit form content type. On a
    ''' reply containing "Update finished" it updates or deletes the local row as UpdateWebRecord
    ''' does.
    ''' </summary>
    Private Sub UpdateWebRecord1(ByVal mOpt As String)
        ' mOpt = U-update, D-delete
        If reqid_selected <= 0 Then
            MsgBox("Invalid Record selection, please select and try again : ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        rtxtmess.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Dim mdata As String = "Notes=" & notestxt.Text & "&RecID=" & reqid_selected & "&ExpDate=" & IIf(dtpExpdate.Checked, Format(dtpExpdate.Value, "yyyy-MM-dd"), "null") & "&Action=" & mOpt
        Dim wbc As New System.Net.WebClient
        Dim q As New Specialized.NameValueCollection

        q.Add("Notes", notestxt.Text)
        q.Add("RecID", reqid_selected)
        q.Add("ExpDate", IIf(dtpExpdate.Checked, Format(dtpExpdate.Value, "yyyy-MM-dd"), "null"))
        q.Add("Action", mOpt)
        wbc.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
        Try

            Dim rData As String = wbc.UploadString(webUrl & "/pc_update_subs.php", mdata)
            Me.Cursor = Cursors.Default
            If Not rData.Trim.Contains("Update finished") Then
                rtxtmess.AppendText(rData)
            Else
                Dim drow() As DataRow = dtreqTemp.Select("rec_id=" & reqid_selected)
                If mOpt = "U" Then
                    If drow.Length > 0 Then

                        drow(0)("Expiry_date") = dtpExpdate.Value

                        drow(0)("notes") = notestxt.Text
                        dtreqTemp.AcceptChanges()

                    End If
                Else
                    If mOpt = "D" Then
                        If drow.Length > 0 Then
                            drow(0).Delete()

                        End If
                    End If
                End If

                rtxtmess.AppendText(vbCrLf & "Updated")
                notestxt.Text = ""
                grpReqUpdate.Enabled = False
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            rtxtmess.AppendText(ex.Message)
        End Try

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btndown.Click
        ' Downloads only the records for the user id typed in codetxt.
        DownloadList(codetxt.Text)
    End Sub


    Private Sub frmSubsManage_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub btnall_Click(sender As Object, e As EventArgs) Handles btnall.Click
        DownloadList("")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExporttoExcelDG("User List - Web", dgreq, 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' DefaultButton2 makes Cancel the default, so pressing Enter does not delete; only OK
        ' sends action D.
        If MsgBox("Are you sure to delete ?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbOK Then
            UpdateWebRecord("D")
        End If
    End Sub

    ''' <summary>
    ''' Filters the default view, not the table, so all rows stay loaded and row lookups by Rec_id
    ''' still find them.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        If Isempty(searchtxt.Text) Then
            dtreqTemp.DefaultView.RowFilter = ""
        Else
            ' The text goes through EscapeFilterText before it is placed inside the quoted LIKE
            ' patterns. The % on both sides gives a substring match, so typing ab keeps rows whose
            ' client, AppID, UserID or PC_Name contains ab.
            Dim mtext As String = EscapeFilterText(searchtxt.Text)
            dtreqTemp.DefaultView.RowFilter = "client_name like'%" & mtext & "%' or AppID like'%" & mtext & "%' or " & _
          "UserID like'%" & mtext & "%' or PC_Name like'%" & mtext & "%'"
        End If
    End Sub
End Class
