' Lets a user list, add, edit and delete notification records on a web endpoint, exchanging JSON
' over HTTP. LoadNotifications downloads the list and binds it to the grid. Clicking Edit in the
' grid copies that row into the input controls and switches the form to edit mode; clicking Delete
' asks for confirmation and sends a DELETE request. Saving sends a PUT with the stored id when
' editing, or a POST otherwise, then resets to add mode and reloads the grid. isEditMode and
' currentEditId are the shared state, and ResetForm clears both together.
Imports System.Net
Imports System.Web.Script.Serialization

Public Class frmNotifications

    ' Edit Mode Variables
    Private isEditMode As Boolean = False
    Private currentEditId As Integer = 0
    Private mappID As String = GetProdKey()
    Private WebCompID As Integer = 0
    Private mwebcompcode As String = ""

    ''' <summary>
    ''' JavaScriptSerializer matches JSON keys to these property names, and binding the list creates
    ''' grid columns with the same names, which the code below looks up as "id", "message", "userid"
    ''' and "Showuptodate".
    ''' </summary>
    Private Class Notification
        Property id As Integer
        Property message As String
        Property Showuptodate As String
        Property userid As String
    End Class

    Public Sub New()
        InitializeComponent()

    End Sub

    ' Add timestamped message to RichTextBox
    Private Sub LogMessage(msg As String)
        ' The prefix is time of day only, e.g. "14:05:09: Data received. Processing...".
        rtxtmess.AppendText(DateTime.Now.ToString("HH:mm:ss") & ": " & msg & vbCrLf)
        rtxtmess.ScrollToCaret()
    End Sub

    ' Load Notifications Grid
    Private Sub LoadNotifications()
        Try
            Me.Cursor = Cursors.WaitCursor
            LogMessage("Connecting to " & webUrl & "...")

            Dim url As String = webUrl & "/notifications.php"
            Dim client As New WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            Dim result As String = client.DownloadString(url)

            LogMessage("Data received. Processing...")
            Dim serializer As New JavaScriptSerializer()
            ' The response must be a JSON array of objects; a body that doesn't deserialize throws
            ' into the Catch below, leaving the grid as it was.
            Dim notifications As List(Of Notification) = serializer.Deserialize(Of List(Of Notification))(result)

            dgNotifications.DataSource = notifications
            ' Widths are set after assigning DataSource because the columns are generated from the
            ' Notification properties only at binding.
            dgNotifications.Columns("id").Width = 40
            dgNotifications.Columns("message").Width = 500
            dgNotifications.Columns("userid").Width = 100
            dgNotifications.Columns("Showuptodate").Width = 100
            LogMessage("Finished. Loaded " & notifications.Count & " records.")

        Catch ex As Exception
            LogMessage("Error: " & ex.Message)
            MessageBox.Show("Error loading notifications: " & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Grid Cell Click Event (Handles Edit and Delete clicks)
    Private Sub dgNotifications_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNotifications.CellContentClick
        ' Header clicks report RowIndex -1 and have no row to read.
        If e.RowIndex < 0 Then Return

        Dim colName As String = dgNotifications.Columns(e.ColumnIndex).Name
        Dim row As DataGridViewRow = dgNotifications.Rows(e.RowIndex)

        ' "Edit" and "Delete" are grid column names, so these branches run only if the grid has
        ' columns with those names.
        If colName = "Edit" Then
            ' Logic for Editing
            currentEditId = CInt(row.Cells("id").Value)
            txtMessage.Text = row.Cells("message").Value.ToString()
            txtUserId.Text = row.Cells("userid").Value.ToString()
            Dim dateVal As DateTime
            ' If the stored date text doesn't parse, the picker keeps its previous value instead
            ' of failing.
            If DateTime.TryParse(row.Cells("Showuptodate").Value.ToString(), dateVal) Then
                dtpShowDate.Value = dateVal
            End If

            ' Until ResetForm runs, btnSave_Click sends a PUT for currentEditId instead of a POST.
            isEditMode = True
            btnSave.Text = "Update Notification"
            btnCancel.Visible = True
            LogMessage("Editing record ID: " & currentEditId)

        ElseIf colName = "Delete" Then
            ' Logic for Deleting
            Dim idToDelete As Integer = dgNotifications.Rows(e.RowIndex).Cells("id").Value
            If MessageBox.Show("Are you sure you want to delete notification ID " & idToDelete & "?", "Confirm Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DeleteNotification(idToDelete)
            End If
        End If
    End Sub

    ' Save Notification
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only the message is checked; the user id and date are sent as entered.
        If String.IsNullOrEmpty(txtMessage.Text) Then
            MessageBox.Show("Message is required.")
            Return
        End If

        Dim n As New Notification()
        n.message = txtMessage.Text
        ' The time part is dropped and the date is sent as four-digit year, two-digit month and
        ' two-digit day.
        n.Showuptodate = dtpShowDate.Value.ToString("yyyy-MM-dd")
        n.userid = txtUserId.Text

        Dim serializer As New JavaScriptSerializer()

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim client As New WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            client.Headers("Content-Type") = "application/json"

            If isEditMode Then
                n.id = currentEditId
                Dim json As String = serializer.Serialize(n)
                LogMessage("Updating record ID " & currentEditId)
                ' The id is set only in edit mode; in add mode it stays 0 in the JSON.
                client.UploadString(webUrl & "/notifications.php", "PUT", json)
                LogMessage("Update successful.")
            Else
                Dim json As String = serializer.Serialize(n)
                LogMessage("Adding new record...")
                client.UploadString(webUrl & "/notifications.php", "POST", json)
                LogMessage("Add successful.")
            End If

            ' These run only when the upload returns without throwing, so a failed save keeps the
            ' entered text and the edit state.
            ResetForm()
            LoadNotifications()

        Catch ex As Exception
            LogMessage("Error saving: " & ex.Message)
            MessageBox.Show("Error saving: " & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Delete Notification
    Private Sub DeleteNotification(id As Integer)
        Try
            Me.Cursor = Cursors.WaitCursor
            LogMessage("Deleting record ID " & id & "...")
            Dim client As New WebClient()
            ' The id goes in the query string, with an empty body.
            client.UploadString(webUrl & "/notifications.php?id=" & id, "DELETE", "")
            LogMessage("Delete successful.")
            ' The grid is reloaded only after a delete that didn't throw.
            LoadNotifications()
        Catch ex As Exception
            LogMessage("Error deleting: " & ex.Message)
            MessageBox.Show("Error deleting: " & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Cancel Edit
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogMessage("Action cancelled.")
        ResetForm()
    End Sub

    ' Refresh Button
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadNotifications()
    End Sub

    ' Reset Form to Add Mode
    Private Sub ResetForm()
        txtMessage.Text = ""
        ' New notifications default to the user id text "All".
        txtUserId.Text = "All"
        dtpShowDate.Value = DateTime.Now
        isEditMode = False
        currentEditId = 0
        btnSave.Text = "Add Notification"
        btnCancel.Visible = False
    End Sub

    Private Sub frmNotifications_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        ' The grid is filled once when the form loads; after that, only Refresh, Save and Delete
        ' reload it.
        LoadNotifications()
    End Sub
End Class
