' Maintains the Websites table from one form: a grid lists sites, a grid click or the
' next/previous buttons load one row into the inputs, and New, Edit, Delete and Save write back
' through OLE DB. Actionflag holds the mode ("", "NEW", "EDIT" or "DELETE"), and each action
' passes it to setcontrols, which sets which buttons and inputs are enabled. CheckNload sets
' mWebsiteID to the loaded row, and UpdateRec uses it to edit or delete; dtWebs keeps the listed
' rows so the form can step between IDs. The category combo is filled before any row is loaded
' because CheckNload selects the category by its Cat_id value.
Imports System.Data.OleDb
Imports System.IO.MemoryStream
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web

Public Class frmWebmaster
    Dim da As OleDb.OleDbDataAdapter, ds As DataSet
    Dim DtCo As DataTable
    ''' <summary>
    ''' Name given to the DataSet table in UpdateRec; the SQL strings spell out "Websites" on their
    ''' own.
    ''' </summary>
    Const MasterTable = "Websites"
    ''' <summary>
    ''' Empty while browsing. Any other value blocks grid clicks and next/previous, and makes
    ''' closing the form ask for confirmation.
    ''' </summary>
    Dim Actionflag As String
    ''' <summary>
    ''' Zero while creating a record, otherwise the ID of the last row CheckNload found; it is
    ''' concatenated into the edit and delete SQL.
    ''' </summary>
    Dim mWebsiteID As Long = 0
    ''' <summary>
    ''' Starting point for next/previous. Only CheckNload sets it, so it still points at the last
    ''' loaded row after AddNewCall resets mWebsiteID.
    ''' </summary>
    Dim mnextID As Integer = 0
    ''' <summary>
    ''' Set only by double-clicking the picture and reset by every setcontrols call with a matching
    ''' case; UpdateRec writes banner_pic only when it is True, so an untouched picture keeps its
    ''' stored bytes.
    ''' </summary>
    Dim PhotoChanged As Boolean
    Dim dtWebs As DataTable
    ''' <summary>
    ''' True only while CheckNload is filling the inputs.
    ''' </summary>
    Dim isloading As Boolean = False

    ''' <summary>
    ''' Clears TextBoxes placed directly on the form and those one level inside a container. Deeper
    ''' nesting, the combo and the picture are not touched.
    ''' </summary>
    Private Sub ClearText()

        For Each c As Control In Me.Controls
            If c.HasChildren Then
                For Each ctrl As Control In c.Controls
                    If TypeOf ctrl Is TextBox Then
                        ctrl.Text = ""
                    End If
                Next
            Else
                If TypeOf c Is TextBox Then c.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' "NEW" clears and enables the inputs, "EDIT" enables them and keeps their values, and ""
    ''' disables them for browsing. Any other value, such as "DELETE", matches no case, so only
    ''' searchtxt is changed. Both editing modes disable the grid, New and Search so that no other
    ''' row can be loaded in the middle of an edit.
    ''' </summary>
    Private Sub setcontrols(ByVal flag)
        Select Case flag
            Case "NEW"
                For Each c As Control In Me.Controls
                    If c.HasChildren Then
                        For Each ctrl As Control In c.Controls
                            If TypeOf ctrl Is TextBox Or TypeOf c Is RichTextBox Then ctrl.Text = "" : ctrl.Enabled = True
                        Next
                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then c.Text = "" : c.Enabled = True
                    End If
                Next
                Me.Text = "Create New Website"
                btnSave.Enabled = True
                BtnAbort.Enabled = True
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                BtnNew.Enabled = False
                urltxt.Enabled = True
                BtnSearch.Enabled = False
                DataGridView1.Enabled = False
                ' Reset so that a picture change made before this mode began cannot reach the next
                ' save.
                PhotoChanged = False
                PictureBox1.Enabled = True
                CmbCat.Enabled = True
            Case "EDIT"
                For Each c As Control In Me.Controls
                    If c.HasChildren Then
                        For Each ctrl As Control In c.Controls
                            If TypeOf ctrl Is TextBox Or TypeOf c Is RichTextBox Then ctrl.Enabled = True
                        Next

                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then c.Enabled = True
                    End If
                Next
                Me.Text = "Modify Website"
                btnSave.Enabled = True
                BtnAbort.Enabled = True
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                urltxt.Enabled = True
                BtnNew.Enabled = False
                BtnSearch.Enabled = False
                DataGridView1.Enabled = False
                PhotoChanged = False
                PictureBox1.Enabled = True
                CmbCat.Enabled = True
            Case ""
                For Each c As Control In Me.Controls
                    If c.HasChildren Then
                        For Each ctrl As Control In c.Controls
                            If TypeOf ctrl Is TextBox Or TypeOf c Is RichTextBox Then ctrl.Enabled = False
                        Next
                    Else
                        If TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then c.Enabled = False
                    End If
                Next
                Me.Text = "Manage Websites"
                btnSave.Enabled = False
                BtnAbort.Enabled = False
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
                BtnNew.Enabled = True
                urltxt.Enabled = False
                BtnSearch.Enabled = True
                DataGridView1.Enabled = True
                PhotoChanged = False
                PictureBox1.Enabled = False
                CmbCat.Enabled = False
        End Select
        ' The search box stays usable in every mode. While a mode is active, the reload it
        ' triggers does not auto-load a row.
        searchtxt.Enabled = True

    End Sub

    Private Sub frmWebsiteMaster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Asks only while a mode is active. Answering No cancels the close, and the default button is
    ''' No.
    ''' </summary>
    Private Sub frmWebsiteMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Actionflag <> "" Then
            If MsgBox("Abandon Changes ?", vbQuestion + vbYesNo + vbDefaultButton2, Me.Text) = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmWebsiteMaster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If TypeOf Me.ActiveControl Is TextBox Then
            ' Enter (code 13) in a text box moves focus forward like Tab. It is marked handled so
            ' the box does not process the key.
            If Asc(e.KeyChar) = 13 Then
                e.Handled = True
                Me.ProcessTabKey(True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The function-key shortcuts test the matching button's Enabled state, so they obey the same
    ''' mode rules as the buttons.
    ''' </summary>
    Private Sub frmWebsiteMaster_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.F7
                If BtnNew.Enabled Then
                    Call AddNewCall()
                End If
            Case Keys.F6
                If BtnEdit.Enabled Then
                    Call EditCall()
                End If
            Case Keys.F8
                If btnSave.Enabled Then
                    Call SaveCall()
                End If
            Case Keys.F9
                If BtnDelete.Enabled Then
                    Call DeleteCall()
                End If
            Case Keys.Up
                If TypeOf Me.ActiveControl Is TextBox Then
                    Me.ProcessTabKey(False)
                End If
            Case Keys.Down
                If TypeOf Me.ActiveControl Is TextBox Then
                    Me.ProcessTabKey(True)
                End If
        End Select
    End Sub

    Private Sub frmWebsiteMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The original back colour is kept in Tag so that SaveCall and UpdateRec can restore it
        ' after their temporary colours.
        Me.Tag = Me.BackColor
        nametxt.Tag = nametxt.BackColor
        Call setcontrols("")
        Call ClearText()
        ' Categories load before LoadExisting because a single-row result is loaded at once and
        ' sets CmbCat.SelectedValue.
        Call LoadCombos()
        Call LoadExisting()

    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Call AddNewCall()
    End Sub
    ''' <summary>
    ''' mWebsiteID becomes 0 because a new record is matched by URL, not by ID. The picture is
    ''' cleared here because setcontrols clears only text boxes, and the combo keeps its current
    ''' selection.
    ''' </summary>
    Private Sub AddNewCall()
        Me.Text = "New Website"
        Actionflag = "NEW"
        Call setcontrols(Actionflag)
        mWebsiteID = 0
        PictureBox1.Image = Nothing
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call EditCall()
    End Sub
    ''' <summary>
    ''' Keeps the loaded values and relies on mWebsiteID from the last CheckNload. Edit becomes
    ''' enabled only after CheckNload finds a row.
    ''' </summary>
    Private Sub EditCall()
        Me.Text = "Modify Website"
        Actionflag = "EDIT"
        Call setcontrols(Actionflag)
    End Sub

    Private Sub Btndelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DeleteCall()
    End Sub
    ''' <summary>
    ''' UpdateRec asks for confirmation and deletes by mWebsiteID. Whatever the answer, the form
    ''' then returns to browsing, clears the text boxes and reloads the list.
    ''' </summary>
    Private Sub DeleteCall()
        Me.Text = "Delete Website"
        Actionflag = "DELETE"
        Call setcontrols(Actionflag)
        Call UpdateRec(Actionflag)
        Actionflag = ""
        Call setcontrols(Actionflag)
        Call ClearText()
        Call LoadExisting()
    End Sub

    ''' <summary>
    ''' Typed values stay in the inputs; the row is not reloaded. The combo is re-enabled after
    ''' setcontrols("") has disabled it.
    ''' </summary>
    Private Sub BtnAbort_Click(sender As Object, e As EventArgs) Handles BtnAbort.Click
        Me.Text = "Manage Websites"
        Actionflag = ""
        Call setcontrols(Actionflag)
        BtnNew.Focus()
        CmbCat.Enabled = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Call SaveCall()
    End Sub
    ''' <summary>
    ''' Checks description, category and URL in that order and stops at the first empty one. On
    ''' success it returns to browsing and reloads the grid and categories; LoadCombos leaves the
    ''' combo blank. On failure Save is re-enabled and the mode stays set so the user can correct
    ''' the input.
    ''' </summary>
    Private Sub SaveCall()
        If String.IsNullOrEmpty(nametxt.Text) Then
            MsgBox("Please enter  Description ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, )
            Exit Sub
        End If
        ' Only the combo's text is checked here; UpdateRec stores SelectedValue.
        If Isemptyol(CmbCat.Text) Then
            MsgBox("Please Enter Category ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, )
            If CmbCat.Enabled = True Then CmbCat.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(urltxt.Text) Then
            MsgBox("Please enter  URL address", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, )
            Exit Sub
        End If
        ' GreenYellow marks the save in progress; the colour saved in Tag is restored at the end.
        Me.BackColor = Color.GreenYellow
        btnSave.Enabled = False
        If UpdateRec(Actionflag) Then
            If Actionflag = "DELETE" Then
                Call ClearText()
            End If
            Actionflag = ""
            Call setcontrols(Actionflag)
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            Call LoadExisting()
            Call LoadCombos()

        Else
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        If BtnNew.Enabled Then BtnNew.Focus()
        Me.BackColor = Me.Tag
    End Sub

    ''' <summary>
    ''' Returns False when a new URL already exists, an edited record no longer exists or the
    ''' update fails.
    ''' </summary>
    Private Function UpdateRec(actionflag As String) As Boolean
        ' NEW looks up the row by URL; other modes look it up by mWebsiteID. The command builder
        ' derives the INSERT and UPDATE used by adp.Update from this Select *. The lookup value is
        ' trimmed and uppercased, while the stored siteurl is urltxt.Text unchanged.
        Me.Cursor = Cursors.WaitCursor
        Dim sql As String, adp As OleDbDataAdapter, cb As OleDbCommandBuilder, ds As DataSet, dr As DataRow
        Dim cmd As OleDbCommand
        If actionflag = "NEW" Then
            ' OLE DB binds "?" by position, so the name given to AddWithValue below does not
            ' decide which placeholder it fills.
            sql = "Select * from Websites where  siteurl=?;"
        Else
            sql = "Select * from Websites where Website_ID=" & mWebsiteID & ";"
        End If

        cmd = New OleDbCommand(sql, cnnConnect)
        If actionflag = "NEW" Then cmd.Parameters.AddWithValue("@siteurl", UCase(Trim(urltxt.Text)))
        adp = New OleDbDataAdapter(cmd)
        cb = New OleDbCommandBuilder(adp)
        ds = New DataSet
        adp.Fill(ds, MasterTable)
        Select Case actionflag
            Case "NEW", "EDIT"
                If actionflag = "NEW" Then
                    If ds.Tables(MasterTable).Rows.Count <> 0 Then
                        ' Shows the URL as it is stored in the existing row.
                        MsgBox(ds.Tables(MasterTable).Rows(0).Item("siteurl") & vbCr & " Aleady Exists", vbInformation, "already exists")
                        urltxt.Focus()
                        adp.Dispose()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                    ' The new row is only filled here; it is added to the table just before the
                    ' update.
                    dr = ds.Tables(MasterTable).NewRow
                Else
                    If ds.Tables(MasterTable).Rows.Count = 0 Then
                        MsgBox(nametxt.Text, vbInformation, " does not exist")
                        nametxt.Focus()
                        adp.Dispose()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        Return False
                    Else
                        dr = ds.Tables(MasterTable).Rows(0)
                    End If
                End If
                ' Description is saved trimmed and uppercased. Val turns the numeric strings into
                ' numbers: "7" gives 7, "12abc" gives 12 and "" gives 0.
                dr.Item("Description") = Trim(UCase(nametxt.Text))
                dr.Item("Cat_id") = Val(CmbCat.SelectedValue.ToString)
                dr.Item("siteurl") = urltxt.Text
                dr.Item("siteurlvideo") = videourltxt.Text
                dr.Item("sortorder") = Val(ordertxt.Text)

                ' The picture is re-encoded as JPEG whatever file format it came from. If encoding
                ' throws, the message is shown, banner_pic keeps its old value and the save
                ' continues.
                If PhotoChanged Then
                    Try
                        ' Double-clicking a displayed picture empties the box, so the saved column
                        ' becomes DBNull.
                        If PictureBox1.Image Is Nothing Then
                            dr.Item("banner_pic") = DBNull.Value
                        Else
                            Dim vimage As Byte()
                            Dim ms As New System.IO.MemoryStream
                            Using bmpImage As New Bitmap(PictureBox1.Image)
                                bmpImage.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                            End Using
                            vimage = ms.ToArray
                            dr.Item("banner_pic") = vimage
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
                If actionflag = "NEW" Then ds.Tables(MasterTable).Rows.Add(dr)
                Try
                    ' Inserts the added row or updates the fetched one, using the builder's
                    ' generated commands.
                    adp.Update(ds, MasterTable)
                Catch ex As Exception
                    MsgBox(ex.Message, vbCritical + vbOKOnly)
                    Return False
                End Try
            ' The form turns Tomato while confirming, and the default button is No. The row is
            ' deleted with a direct command on the connection, not through the adapter, even
            ' though the lookup above has already run.
            Case "DELETE"
                Me.BackColor = Color.Tomato
                If MsgBox("Are you sure you want to delete ?...!", vbYesNo + vbExclamation + vbDefaultButton2, "Delete ?") = vbYes Then
                    Try
                        sql = "DELETE FROM  Websites  WHERE Website_ID=" & mWebsiteID & ";"
                        Dim delCmd As New OleDbCommand(sql, cnnConnect)
                        delCmd.ExecuteNonQuery()
                        UpdateRec = True
                        MsgBox("Deleted Successfully", vbInformation)
                    Catch ex As Exception
                        MsgBox("Delete un successfull", vbOKOnly + vbExclamation, ex.Message)
                    End Try
                End If

                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default


        End Select
        ' Reached after a successful NEW or EDIT and after DELETE, whatever the answer, so those
        ' paths all return True.
        Me.Cursor = Cursors.Default

        cb.Dispose()
        adp.Dispose()
        cmd.Dispose()
        Return True

    End Function
    ''' <summary>
    ''' Builds the list query, with an optional filter, newest ID first, and binds it to the grid.
    ''' When exactly one row matches while browsing, that row is loaded into the form. Any error
    ''' goes to Sherror, which shows it and leaves the grid as it was.
    ''' </summary>
    Private Sub LoadExisting()
        On Error GoTo Sherror
        Dim Sql As String
        Dim index As Object = CmbCat.SelectedValue
        Sql = "Select Website_ID,SortOrder ,Description,SiteURL from Websites"

        If Not Functions.Isempty(searchtxt.Text) Then
            ' Doubling quotes keeps the SQL literal intact, so O'Neil becomes O''Neil.
            Dim searchText As String = searchtxt.Text.Replace("'", "''")
            Sql = Sql & " where description like '%" & searchText & "%' or SiteURL like '%" & searchText & "%'"
            ' Numeric text also matches the ID: "42" finds description or URL containing 42, or
            ' Website_ID 42.
            If IsNumeric(searchtxt.Text) Then
                Sql = Sql & " or Website_ID = " & searchtxt.Text
            End If
        End If

        Sql = Sql & " order by Website_ID desc;"
        dtWebs = GetDatatableOL(Sql, cnnConnect)
        DataGridView1.DataSource = dtWebs
        DataGridView1.AutoResizeColumns()
        If dtWebs.Rows.Count = 1 AndAlso Actionflag = "" Then

            DataGridView1.Rows(0).Selected = True
            Dim workingID As Long = DataGridView1.Item(DataGridView1.Columns.Item("Website_ID").Index, 0).Value
            Call CheckNload(workingID)


        End If
        Exit Sub
Sherror:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + vbOKOnly, "Error in Loading")
    End Sub
    ''' <summary>
    ''' Fetches the full row by ID, fills the inputs, decodes the banner and sets both mWebsiteID
    ''' and mnextID. Edit and Delete are enabled only when the row exists; otherwise a message is
    ''' shown and the IDs stay unchanged.
    ''' </summary>
    Private Function CheckNload(code) As Boolean
        isloading = True
        Dim ds As DataTable
        ds = GetDatatableOL("Select * from Websites where website_id=" & code, cnnConnect)
        ' Cleared before the lookup so that a row without a banner does not show the previous one.
        PictureBox1.Image = Nothing
        If ds.Rows.Count > 0 Then
            mWebsiteID = code
            mnextID = code
            Dim dr As DataRow = ds.Rows(0)
            nametxt.Text = dr.Item("Description")
            urltxt.Text = dr.Item("siteurl")
            CmbCat.SelectedValue = dr.Item("Cat_id")
            ordertxt.Text = dr.Item("sortorder")
            ' siteurlvideo may be DBNull and is shown as empty; the other columns are assigned
            ' directly.
            videourltxt.Text = IIf(IsDBNull(dr.Item("siteurlvideo")), "", dr.Item("siteurlvideo"))
            Try
                If Not IsDBNull(dr.Item("banner_pic")) Then
                    Dim data() As Byte = dr.Item("banner_pic")
                    Dim ms As New System.IO.MemoryStream(data)
                    ' Image.FromStream needs its stream for the image's lifetime, so a Bitmap copy
                    ' is kept and the source image and stream are released.
                    Dim srcImg As Image = Image.FromStream(ms)
                    Dim picimg As Image = New Bitmap(srcImg)
                    srcImg.Dispose()
                    ms.Close()
                    PictureBox1.Image = picimg
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            BtnEdit.Enabled = True
            BtnDelete.Enabled = True
        Else
            MsgBox("Not Found : " & code, MsgBoxStyle.Exclamation)
        End If
        ds.Dispose()
        isloading = False
    End Function

    Private Sub nametxt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nametxt.KeyPress
        ' Enter in the description box moves focus to Save when it is enabled.
        If Asc(e.KeyChar) = 13 Then
            If btnSave.Enabled Then
                btnSave.Focus()
            End If
        End If
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCat.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Shows category descriptions and uses Cat_id as the value. SelectedIndex -1 leaves the combo
    ''' blank until a row is loaded.
    ''' </summary>
    Private Sub LoadCombos()
        Dim Sql As String
        Me.Cursor = Cursors.WaitCursor
        Sql = "Select * from Category order by Description"
        DtCo = GetDatatableOL(Sql, cnnConnect)
        CmbCat.DataSource = DtCo
        CmbCat.DisplayMember = "Description"
        CmbCat.ValueMember = "Cat_id"
        CmbCat.SelectedIndex = -1
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Acts as a toggle: an empty box opens a file picker, and a filled box is cleared. Either way
    ''' PhotoChanged is set. Mouse events reach the box only in the NEW and EDIT modes, where
    ''' setcontrols enables it.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        If PictureBox1.Image Is Nothing Then
            Dim OpenFileDialog1 As New OpenFileDialog
            OpenFileDialog1.Filter = "jpg files|*.jpg|jpeg files|*.jpeg|PNG files|*.png|Gif files|*.gif"
            ' Preset to empty so that a cancelled dialog leaves no file name and changes nothing.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            If Not Isemptyol(OpenFileDialog1.FileName) Then
                PhotoChanged = True
                PictureBox1.ImageLocation = OpenFileDialog1.FileName
            End If
            OpenFileDialog1.Reset()
        Else
            PhotoChanged = True
            PictureBox1.Image = Nothing

        End If

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        If Not Isemptyol(urltxt.Text) Then
            ' Hands the URL, in quotes, to xdg-open.
            System.Diagnostics.Process.Start("xdg-open", """" & urltxt.Text & """")
        End If

    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
    End Sub
    Private Sub btnGrops_Click(sender As Object, e As EventArgs) Handles btnGrops.Click
        frmCleintGroup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each keystroke runs a new query.
    ''' </summary>
    Private Sub searchtxt_TextChanged(sender As Object, e As EventArgs) Handles searchtxt.TextChanged
        Call LoadExisting()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
    End Sub

    ''' <summary>
    ''' Moves to the smallest listed ID above mnextID; with IDs 3, 7 and 12 and mnextID 7, it loads
    ''' 12. With nothing loaded yet, mnextID is 0 and the smallest ID is chosen. Only the rows in
    ''' dtWebs count, so the current search filter applies.
    ''' </summary>
    Private Sub btnmoveNext_Click(sender As Object, e As EventArgs) Handles btnmoveNext.Click
        If Actionflag = "" Then
            Dim nextID As Long?
            ' Field(Of Integer) expects Website_ID to be a 32-bit integer column.
            Dim query = From dr As DataRow In dtWebs Where dr.Field(Of Integer)("Website_ID") > mnextID Order By dr.Field(Of Integer)("Website_ID") Select CType(dr.Field(Of Integer)("Website_ID"), Integer?)
            nextID = query.FirstOrDefault
            If nextID.HasValue Then
                Call CheckNload(nextID)
                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' Moves the grid selection and current cell to the loaded row so the grid
                    ' matches the form.
                    If Not row.IsNewRow AndAlso CInt(row.Cells("Website_ID").Value) = nextID Then
                        DataGridView1.ClearSelection()
                        row.Selected = True
                        DataGridView1.CurrentCell = row.Cells("Website_ID")
                        Exit For
                    End If
                Next row
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves to the largest listed ID below mnextID; with 3, 7 and 12 and mnextID 7, it loads 3. At
    ''' the smallest ID the query yields Nothing and the form does not change.
    ''' </summary>
    Private Sub btnmovePrev_Click(sender As Object, e As EventArgs) Handles btnmovePrev.Click
        If Actionflag = "" And mnextID > 0 Then
            Dim prevID As Long?
            Dim query = From dr As DataRow In dtWebs Where dr.Field(Of Integer)("Website_ID") < mnextID Order By dr.Field(Of Integer)("Website_ID") Descending Select CType(dr.Field(Of Integer)("Website_ID"), Integer?)
            prevID = query.FirstOrDefault
            If prevID.HasValue Then
                Call CheckNload(prevID)
                For Each row As DataGridViewRow In DataGridView1.Rows
                    If Not row.IsNewRow AndAlso CInt(row.Cells("Website_ID").Value) = prevID Then
                        DataGridView1.ClearSelection()
                        row.Selected = True
                        DataGridView1.CurrentCell = row.Cells("Website_ID")
                        Exit For
                    End If
                Next row
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicks on a header give index -1 and are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If Actionflag = "" Then
            ' Finds the ID cell by the column's name, so the grid's column order does not matter.
            Dim workingID As Long = DataGridView1.Item(DataGridView1.Columns.Item("Website_ID").Index, e.RowIndex).Value
            Call CheckNload(workingID)
        End If
    End Sub


End Class
