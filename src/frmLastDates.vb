' Maintains a list of last-date entries stored on a web server. Load fills the category box from
' the local database, and Shown then downloads the entries as XML into a DataSet that is bound to
' the grid. ActionFlag and mrowID hold the pending operation between clicks. New sets NEW with row
' 0, the grid's Edit and Del columns set EDIT or DELETE with that row's id, and Save posts both
' along with the form fields. After a reply that is not empty and does not contain "Error", the
' state is reset and the list is downloaded again. Delete reuses the save path by enabling the
' save button and calling PerformClick.
Imports System.Net
Imports System.IO
Imports System.Text

Public Class frmLastDates
    ''' <summary>
    ''' Sent to the server as the "action" field, with the value "", NEW, EDIT or DELETE.
    ''' </summary>
    Dim ActionFlag As String = ""
    ''' <summary>
    ''' Holds the downloaded table, which the grid binds to and the search box filters through its
    ''' DefaultView.
    ''' </summary>
    Dim dstemp As New DataSet
    Dim WebCompID As Integer = 0
    ''' <summary>
    ''' The row_id of the record being edited or deleted, or 0 when nothing is selected or a new
    ''' record is being added.
    ''' </summary>
    Dim mrowID As Long = 0
    Dim isPublic As Int16 = 0
    ''' <summary>
    ''' True while DownloadList clears the search box, so that TextChanged does not filter a table
    ''' that is still being rebuilt.
    ''' </summary>
    Dim isLoading As Boolean = False

    Private Sub frmLastDates_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub frmLastDates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Functions.ThemeSet(Me, G_BackColor, G_FontColor)

        Try
            ' These settings apply process-wide to every later WebClient call, forcing TLS 1.2.
            ' Any failure is ignored so that the form still opens.
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ServicePointManager.DefaultConnectionLimit = 9999
        Catch ex As Exception

        End Try


        dtplastdate.Value = Now
        ' The public flag can only be seen by admins. Non-admins still have it set internally from
        ' grid rows.
        chkPublic.Visible = ActiveUserOL.IsAdmin


        Dim dt As DataTable
        dt = GetDatatableOL("Select * from Category  order by sortorder", cnnConnect)

        cmbCat.Items.Clear()
        For Each dr As DataRow In dt.Rows
            ' Two categories are left out of the list, so a new entry cannot be filed under them.
            If dr("description") = "SUPPORT" Then Continue For
            If dr("description") = "ONLINESHOPPING" Then Continue For
            cmbCat.Items.Add(dr("description"))
        Next

        dt.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Saving stops here for non-admin users, and this includes the delete that the grid
        ' triggers through PerformClick.
        If Not ActiveUserOL.IsAdmin Then Exit Sub

        If Isempty(titletxt.Text) Or Isempty(desctxt.Text) Or Isempty(cmbCat.Text) Then
            MsgBox("Category / Title / Description is Required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The date picker's checkbox acts as the "date entered" flag. New and a successful save
        ' both uncheck it, so the user must tick it explicitly.
        If dtplastdate.Checked = False Then
            MsgBox("Last Date is Required", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        rtxtmess.Text = ""

        Dim formFields As New Specialized.NameValueCollection()
        formFields.Add("row_id", mrowID)
        formFields.Add("action", ActionFlag)
        formFields.Add("category", cmbCat.Text)
        ' Formatted with a fixed four-digit year, month and day separated by hyphens, whatever the
        ' local date format is.
        formFields.Add("last_date", Format(dtplastdate.Value, "yyyy-MM-dd"))
        formFields.Add("title", titletxt.Text)
        formFields.Add("description", desctxt.Text)
        formFields.Add("is_public", IIf(chkPublic.Checked, 1, 0))
        formFields.Add("create_user", ActiveUserOL.userID)


        rtxtmess.Text = "Connecting"

        Dim myString As String = ""

        Try

            Using client As New WebClient()
                client.Headers.Item("content-type") = "application/x-www-form-urlencoded"
                client.Encoding = System.Text.Encoding.UTF8
                ' UploadValues POSTs the fields URL-encoded. Transport or HTTP failures throw and
                ' are caught below.
                Dim response As Byte() = client.UploadValues(webUrl & "/update_lastdates.php", formFields)
                myString = (System.Text.Encoding.UTF8.GetString(response))
            End Using

            If Isempty(myString) Then
                MsgBox("No Response from server", MsgBoxStyle.Information)
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' Only the exact reply "OK" shows the success message. Any other non-empty reply
            ' without "Error" falls through silently to the same reset and reload.
            If myString.Equals("OK") Then
                ' The grid is unbound here because DownloadList rebuilds it from scratch.
                dg1.DataSource = Nothing
                dg1.Columns.Clear()
                MsgBox("Updated Successfully", MsgBoxStyle.Information)
            ElseIf myString.Contains("Error") Then
                MsgBox(myString, MsgBoxStyle.Exclamation)
                rtxtmess.AppendText(vbCrLf & myString)
                Cursor = Cursors.Default
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            rtxtmess.AppendText(ex.Message)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        clearScreen()


        ActionFlag = ""
        mrowID = 0
        dtplastdate.Checked = False
        ' Save stays disabled until New, Edit or Delete prepares another action.
        btnSave.Enabled = False

        DownloadList()
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Does not touch the date checkbox, ActionFlag or mrowID, so callers reset those themselves.
    ''' </summary>
    Private Sub clearScreen()

        cmbCat.Text = ""
        titletxt.Text = ""
        desctxt.Text = ""
        dtplastdate.Value = Now
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click

        clearScreen()

        ActionFlag = "NEW"
        mrowID = 0
        dtplastdate.Checked = False
        cmbCat.Focus()
        btnSave.Enabled = True
        If ActiveUserOL.IsAdmin Then
            chkPublic.Checked = False
            chkPublic.Enabled = True
        Else
            chkPublic.Checked = False
            chkPublic.Enabled = False
        End If
    End Sub

    Private Sub DownloadList()
        rtxtmess.Text = "Connecting..."
        rtxtmess.Refresh()

        dg1.DataSource = Nothing
        ' Clearing the tables stops ReadXml from merging the new download into the previous one.
        dstemp.Tables.Clear()
        Cursor = Cursors.WaitCursor

        Dim client = New WebClient
        client.Encoding = System.Text.Encoding.UTF8
        Dim parameters As New Specialized.NameValueCollection
        ' Sent as a query string on a GET request. The server decides which rows to return from
        ' the user type and id.
        parameters.Add("user_type", IIf(ActiveUserOL.IsAdmin, "Admin", "User"))
        parameters.Add("user_id", ActiveUserOL.userID)
        client.QueryString = parameters
        Dim response As String
        Try
            response = client.DownloadString(webUrl & "/download_dates.php")
        Catch ex As Exception
            rtxtmess.AppendText("Error:" & ex.Message)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        If Isempty(response) Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            Dim xmlSR As System.IO.StringReader = New System.IO.StringReader(response)
            ' ReadXml infers the schema from the reply. Only the first resulting table is used
            ' afterward.
            dstemp.ReadXml(xmlSR)
        Catch ex As Exception
            Cursor = Cursors.Default
            rtxtmess.AppendText("failed to parse data :" & response & vbCr & ex.Message)
            Exit Sub
        End Try


        ' An empty or table-less reply leaves the grid unbound, and earlier rows are not restored.
        If dstemp.Tables.Count = 0 Then
            Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If

        If dstemp.Tables(0).Rows.Count = 0 Then
            Cursor = Cursors.Default
            rtxtmess.AppendText("No records fetched ")
            Exit Sub
        End If
        rtxtmess.AppendText("Fetched :" & dstemp.Tables(0).Rows.Count & " Records")

        dg1.Columns.Clear()
        ' Set before clearing the search text so the TextChanged handler returns early.
        isLoading = True
        searchtxt.Text = ""

        ' last_date arrives as text. It is replaced with a DateTime column so the grid can sort
        ' and format it as a date. CDate parses each value using the current culture.
        dstemp.Tables(0).Columns.Add("LastDate", Type.GetType("System.DateTime"))
        For Each dr As DataRow In dstemp.Tables(0).Rows
            dr("LastDate") = CDate(dr("last_date"))
        Next
        dstemp.Tables(0).Columns.Remove("last_date")

        ' CellClick reads cells as "lastdate". This works because the grid looks up column names
        ' without regard to case.
        dg1.DataSource = dstemp.Tables(0)
        ' Creator, id and public columns are shown only to admins.
        dg1.Columns("create_user").Visible = ActiveUserOL.IsAdmin
        dg1.Columns("row_id").Visible = ActiveUserOL.IsAdmin
        dg1.Columns("is_public").Visible = ActiveUserOL.IsAdmin

        dg1.Columns("description").Width = 500
        dg1.Columns("title").Width = 150

        dg1.Columns("LastDate").DefaultCellStyle.Format = DateFormat

        dg1.Columns("LastDate").DisplayIndex = 2

        isLoading = False
        Dim btnDel As New DataGridViewImageColumn
        With btnDel
            .HeaderText = "Del"
            .Name = "btnDel"
            .Image = My.Resources.delete
            ' Added after binding as image columns at positions 0 and 1. CellClick recognises them
            ' by the names btnDel and btnEdit.
            dg1.Columns.Insert(0, btnDel)
            btnDel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With

        Dim btnEdit As New DataGridViewImageColumn
        With btnEdit
            .HeaderText = "Edit"
            .Name = "btnEdit"
            .Image = My.Resources.edit
            dg1.Columns.Insert(1, btnEdit)
            btnEdit.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With

        Cursor = Cursors.Default

        ' Clears any fields left from a previous selection, since the reloaded rows may no longer
        ' match them.
        clearScreen()
        mrowID = 0

    End Sub

    Private Sub btnrefresh_Click(sender As Object, e As EventArgs) Handles btnrefresh.Click
        DownloadList()
    End Sub

    Private Sub dg1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellClick
        ' Clicks on row or column headers report index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        Try
            If dg1.Columns(e.ColumnIndex).Name = "btnDel" Then
                ' A public row blocks non-admins before any fields are loaded.
                chkPublic.Checked = IIf(dg1.Rows(e.RowIndex).Cells("is_public").Value, True, False)
                If chkPublic.Checked And Not ActiveUserOL.IsAdmin Then
                    MsgBox("Not Authorised", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Only the record's creator or an admin may delete it. Anyone else gets no
                ' response.
                If ActiveUserOL.userID = dg1.Rows(e.RowIndex).Cells("create_user").Value Or ActiveUserOL.IsAdmin Then
                    mrowID = dg1.Rows(e.RowIndex).Cells("row_id").Value
                    ActionFlag = "DELETE"

                    ' The fields are filled so that Save's required-field checks pass and the post
                    ' carries this row's values.
                    cmbCat.Text = dg1.Rows(e.RowIndex).Cells("category").Value
                    titletxt.Text = dg1.Rows(e.RowIndex).Cells("title").Value
                    desctxt.Text = dg1.Rows(e.RowIndex).Cells("description").Value
                    dtplastdate.Value = dg1.Rows(e.RowIndex).Cells("lastdate").Value
                    dtplastdate.Checked = True

                    If MsgBox("Are you sure to delete this record ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' PerformClick has no effect on a disabled button, so Save is enabled
                        ' first.
                        btnSave.Enabled = True
                        btnSave.PerformClick()
                    End If

                End If
            ElseIf dg1.Columns(e.ColumnIndex).Name = "btnEdit" Then
                chkPublic.Checked = IIf(dg1.Rows(e.RowIndex).Cells("is_public").Value, True, False)
                If chkPublic.Checked And Not ActiveUserOL.IsAdmin Then
                    MsgBox("Not Authorised", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If ActiveUserOL.userID = dg1.Rows(e.RowIndex).Cells("create_user").Value Or ActiveUserOL.IsAdmin Then
                    If chkPublic.Checked And Not ActiveUserOL.IsAdmin Then MsgBox("Not Authorised- Public", MsgBoxStyle.Information) : Exit Sub
                    ' Stores the row id so that the later Save posts an EDIT for this record
                    ' rather than a new one.
                    mrowID = dg1.Rows(e.RowIndex).Cells("row_id").Value
                    ActionFlag = "EDIT"
                    cmbCat.Text = dg1.Rows(e.RowIndex).Cells("category").Value
                    titletxt.Text = dg1.Rows(e.RowIndex).Cells("title").Value
                    desctxt.Text = dg1.Rows(e.RowIndex).Cells("description").Value
                    dtplastdate.Value = dg1.Rows(e.RowIndex).Cells("lastdate").Value
                    dtplastdate.Checked = True
                    btnSave.Enabled = True
                    titletxt.Focus()
                End If
            Else
                ' Any other column only displays the row for reading.
                cmbCat.Text = dg1.Rows(e.RowIndex).Cells("category").Value
                titletxt.Text = dg1.Rows(e.RowIndex).Cells("title").Value
                desctxt.Text = dg1.Rows(e.RowIndex).Cells("description").Value
                dtplastdate.Value = dg1.Rows(e.RowIndex).Cells("lastdate").Value
                ' A plain cell click only shows the row, so any pending action is dropped.
                ActionFlag = ""
                mrowID = 0
                btnSave.Enabled = False
                chkPublic.Checked = IIf(dg1.Rows(e.RowIndex).Cells("is_public").Value, True, False)
            End If

        Catch ex As Exception
            ' A failure while reading cells, such as a missing column or a value that cannot be
            ' converted, leaves the form cleared instead of half-filled.
            clearScreen()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub frmLastDates_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The download runs once the window is visible, so the "Connecting..." status can be seen.
        DownloadList()
    End Sub

    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        If isLoading Then Exit Sub
        If dstemp.Tables.Count = 0 Then Exit Sub
        ' An empty search removes the filter and shows every row again.
        If Isempty(searchtxt.Text) Then dstemp.Tables(0).DefaultView.RowFilter = "" : Exit Sub
        Dim searchValue As String = EscapeFilterText(searchtxt.Text)
        ' The value returned by EscapeFilterText is wrapped in % wildcards, so a row matches when
        ' its title or description contains the text anywhere.
        dstemp.Tables(0).DefaultView.RowFilter = "title like '%" & searchValue & "%' or description like '%" & searchValue & "%' "
    End Sub
End Class
