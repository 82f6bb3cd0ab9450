' Provides a Windows Forms screen for maintaining rows of the Category table: a grid lists them,
' and entering a grid row loads that row's description, sort order and banner picture into the
' editing controls. New and Edit unlock the text boxes, and Save writes the row back through an
' OleDb data adapter whose commands come from a command builder. Delete removes the row after a
' confirmation and a check against the websites table. Actionflag holds the current mode ("",
' "NEW", "EDIT" or "DELETE"), mCategoryID holds the row the buttons act on, and PhotoChanged
' decides whether the picture column is written. CheckNload must set mCategoryID before Edit or
' Delete can act on a row.
Imports System.Security.Cryptography
Imports System.IO
Public Class frmcat
    Const MasterTable As String = "Category"
    Dim da As OleDb.OleDbDataAdapter
    Dim ds As DataSet
    Dim DtCo As DataTable
    ''' <summary>
    ''' Current mode. An empty string means browsing; FormClosing and UpdateRec branch on it.
    ''' </summary>
    Dim Actionflag As String
    ''' <summary>
    ''' Cat_ID of the loaded row; set by CheckNload and set to 0 by AddNewCall.
    ''' </summary>
    Dim mCategoryID As Long
    ''' <summary>
    ''' True only after a double-click on the picture since the last setcontrols call, so an
    ''' untouched banner_pic column is left as stored.
    ''' </summary>
    Dim PhotoChanged As Boolean
    Dim dtWebs As DataTable
    Dim m_OldActiveControl As Control
    ''' <summary>
    ''' Clears top-level text boxes and those one level down inside containers; deeper nesting is
    ''' not visited.
    ''' </summary>
    Private Sub ClearText()
        Dim c As Control
        For Each c In Me.Controls
            If c.HasChildren = True Then
                For Each s As Control In c.Controls
                    If TypeOf s Is TextBox Then
                        s.Text = ""
                    End If
                Next
            ElseIf TypeOf c Is TextBox Then
                c.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Switches the form between modes by enabling or disabling inputs and buttons; a flag with no
    ''' matching Case, such as "DELETE", leaves every control unchanged. Each mode resets
    ''' PhotoChanged.
    ''' </summary>
    Private Sub setcontrols(ByVal flag As Object)

        Select Case flag

            ' Blanks and unlocks the text boxes so a fresh row can be typed; the grid is disabled
            ' so row selection cannot swap the loaded record mid-entry.
            Case "NEW"
                Dim c As Control
                For Each c In Me.Controls
                    If c.HasChildren = True Then
                        For Each s As Control In c.Controls
                            If TypeOf s Is TextBox Or TypeOf c Is RichTextBox Then
                                s.Text = ""
                                s.Enabled = True
                            End If
                        Next
                    ElseIf TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then
                        c.Text = ""
                        c.Enabled = True
                    End If
                Next
                Me.Text = "Create New Category"

                btnSave.Enabled = True
                BtnAbort.Enabled = True
                BtnEdit.Enabled = False

                BtnDelete.Enabled = False
                BtnNew.Enabled = False
                BtnSearch.Enabled = False
                DataGridView1.Enabled = False
                PhotoChanged = False
                PictureBox1.Enabled = True


            ' Unlocks the text boxes but keeps their loaded values, so the record chosen in the
            ' grid is what gets edited.
            Case "EDIT"
                Dim c As Control
                For Each c In Me.Controls
                    If c.HasChildren = True Then
                        For Each s As Control In c.Controls
                            If TypeOf s Is TextBox Or TypeOf c Is RichTextBox Then
                                s.Enabled = True
                            End If
                        Next
                    ElseIf TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then
                        c.Enabled = True
                    End If
                Next

                Me.Text = "Modify Category"
                btnSave.Enabled = True
                BtnAbort.Enabled = True
                BtnEdit.Enabled = False

                BtnDelete.Enabled = False
                BtnNew.Enabled = False
                BtnSearch.Enabled = False
                DataGridView1.Enabled = False
                PhotoChanged = False
                PictureBox1.Enabled = True
            ' Browse mode: inputs are read-only, and only New, Search and the grid are usable.
            ' Edit and Delete stay off until CheckNload finds a row.
            Case ""

                Dim c As Control
                For Each c In Me.Controls
                    If c.HasChildren = True Then
                        For Each s As Control In c.Controls
                            If TypeOf s Is TextBox Or TypeOf c Is RichTextBox Then
                                s.Enabled = False
                            End If
                        Next
                    ElseIf TypeOf c Is TextBox Or TypeOf c Is RichTextBox Then
                        c.Enabled = False
                    End If
                Next
                Me.Text = "Manage Categorys"

                btnSave.Enabled = False
                BtnAbort.Enabled = False
                BtnEdit.Enabled = False

                BtnDelete.Enabled = False
                BtnNew.Enabled = True
                BtnSearch.Enabled = True
                DataGridView1.Enabled = True
                PhotoChanged = False
                PictureBox1.Enabled = False

        End Select

    End Sub
    Private Sub frmCategoryMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Prompts only while a New or Edit is under way; answering No cancels the close and keeps the
    ''' unsaved input.
    ''' </summary>
    Private Sub frmCategoryMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not Actionflag = "" Then
            If MsgBox("Abandon Changes ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter (character code 13) in a text box acts like Tab and moves focus to the next control.
    ''' </summary>
    Private Sub frmCategoryMaster_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If TypeOf Me.ActiveControl Is TextBox Then
            If Asc(e.KeyChar) = Keys.Enter Then
                e.Handled = True
                ProcessTabKey(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Function keys mirror the buttons, and each one is gated on its button's Enabled state, so
    ''' keyboard use obeys the same mode rules as clicking.
    ''' </summary>
    Private Sub frmCategoryMaster_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case Keys.F7
                If BtnNew.Enabled Then
                    AddNewCall()
                End If

            Case Keys.F6
                If BtnEdit.Enabled Then
                    EditCall()
                End If

            Case Keys.F8
                If btnSave.Enabled Then
                    SaveCall()
                End If

            Case Keys.F9
                If BtnDelete.Enabled Then
                    DeleteCall()
                End If

            ' Up and Down arrows move focus backward or forward through the tab order while a text
            ' box has focus.
            Case Keys.Up
                If TypeOf Me.ActiveControl Is TextBox Then
                    ProcessTabKey(False)
                End If
            Case Keys.Down
                If TypeOf Me.ActiveControl Is TextBox Then
                    ProcessTabKey(True)
                End If
            Case Keys.F10

            Case Keys.F11

            Case Keys.F12

        End Select
    End Sub

    Private Sub frmCategoryMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Records the form's normal background in Tag so SaveCall and UpdateRec can restore it
        ' after tinting the form green or red.
        Me.Hide()
        Me.Tag = Me.BackColor
        Me.Show()
        nametxt.Tag = nametxt.BackColor

        setcontrols("")
        ClearText()

        ' Filling the grid raises RowEnter, which loads the first listed category into the
        ' controls.
        LoadExisting(False)

    End Sub


    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        AddNewCall()
    End Sub
    ''' <summary>
    ''' mCategoryID is set to 0 and the picture is cleared so nothing from the previously selected
    ''' row carries into the new record.
    ''' </summary>
    Private Sub AddNewCall()

        Me.Text = "New Category"
        Actionflag = "NEW"
        setcontrols("NEW")

        mCategoryID = 0
        PictureBox1.Image = Nothing
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        EditCall()
    End Sub
    Private Sub EditCall()

        Me.Text = "Modify Category"
        Actionflag = "EDIT"
        setcontrols("EDIT")

    End Sub

    Private Sub Btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DeleteCall()
    End Sub
    ''' <summary>
    ''' Calls UpdateRec directly, which asks for confirmation. Whatever the outcome, the form then
    ''' returns to browse mode, clears the fields and reloads the grid.
    ''' </summary>
    Private Sub DeleteCall()

        Me.Text = "Delete Category"
        Actionflag = "DELETE"
        setcontrols("DELETE")
        UpdateRec(Actionflag)

        Actionflag = ""
        setcontrols("")
        ClearText()
        LoadExisting(False)

    End Sub

    ''' <summary>
    ''' Leaves the mode without saving; the fields keep whatever was typed until another grid row is
    ''' entered.
    ''' </summary>
    Private Sub BtnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbort.Click
        Me.Text = "Manage Category"
        Actionflag = ""
        setcontrols("")
        BtnNew.Focus()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveCall()
    End Sub
    ''' <summary>
    ''' Validates the name, then saves through UpdateRec. On success it returns to browse mode and
    ''' refreshes the grid. On failure Save is re-enabled so the user can correct the input and
    ''' retry.
    ''' </summary>
    Private Sub SaveCall()
        'check null fields

        If String.IsNullOrEmpty(nametxt.Text) = True Then
            MsgBox("Please enter  Description ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.BackColor = Color.GreenYellow


        btnSave.Enabled = False
        If UpdateRec(Actionflag) = True Then
            If Actionflag = "DELETE" Then
                ClearText()
            End If

            Actionflag = ""
            setcontrols(Actionflag)
            Me.Cursor = Cursors.Default
            btnSave.Enabled = False
            LoadExisting(False)

        Else
            btnSave.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        If BtnNew.Enabled = True Then BtnNew.Focus()
        Me.BackColor = Me.Tag
    End Sub
    ''' <summary>
    ''' Writes the form to the database according to actionflag and returns False when the save is
    ''' refused or fails. For NEW and EDIT, the query result supplies both the existing-row check
    ''' and the table schema that the command builder uses to generate INSERT and UPDATE commands.
    ''' </summary>
    Private Function UpdateRec(actionflag As String) As Boolean
        Me.Cursor = Cursors.WaitCursor

        Dim sSql As String
        If actionflag = "NEW" Then
            ' For NEW, the lookup is by the normalized description, so the result set doubles as a
            ' duplicate check. Example: typing " tea " becomes "TEA" and matches an existing "TEA"
            ' row.
            sSql = "Select * from Category where  Description=?;"
        Else
            sSql = "Select * from Category where Cat_ID=" & mCategoryID & ";"
        End If

        Dim cmd As New OleDb.OleDbCommand(sSql, cnnConnect)
        If actionflag = "NEW" Then
            cmd.Parameters.AddWithValue("@Description", Trim(UCase(nametxt.Text)))
        End If
        Dim da As New OleDb.OleDbDataAdapter(cmd)
        Dim iCount As Integer
        Dim ocmdbuilder As New OleDb.OleDbCommandBuilder(da)
        Dim dsOrdtl As New DataSet
        ' The filled table has zero or one row; zero is required for NEW and one is required for
        ' EDIT.
        da.Fill(dsOrdtl, MasterTable)
        Dim dr As DataRow
        Select Case actionflag

            Case "NEW", "EDIT"

                If actionflag = "NEW" Then
                    If dsOrdtl.Tables(MasterTable).Rows.Count <> 0 Then
                        MsgBox(dsOrdtl.Tables(MasterTable).Rows(0).Item("Description") & vbCr & " Aleady Exists", MsgBoxStyle.Information, "already exists")
                        nametxt.Focus()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default
                        da.Dispose()
                        Return False
                    Else
                        ' For NEW, an empty result still carries the column schema, so NewRow
                        ' builds a row with Category's columns.
                        dr = dsOrdtl.Tables(MasterTable).NewRow
                    End If
                Else
                    If dsOrdtl.Tables(MasterTable).Rows.Count = 0 Then
                        MsgBox(nametxt.Text, MsgBoxStyle.Information, " does not exist")
                        nametxt.Focus()
                        da.Dispose()
                        btnSave.Enabled = True
                        Me.Cursor = Cursors.Default

                        Return False
                    Else
                        dr = dsOrdtl.Tables(MasterTable).Rows(0)
                    End If

                End If
                ' The description is stored trimmed and upper-cased, the same form the duplicate
                ' query compares against.
                dr.Item("Description") = Trim(UCase(nametxt.Text))
                ' Val reads the leading number of the text: "12abc" gives 12 and an empty box
                ' gives 0.
                dr.Item("sortorder") = Val(ordertxt.Text)
                If PhotoChanged = True Then
                    ' A cleared picture sets the column to NULL; otherwise the image is re-encoded
                    ' as JPEG bytes regardless of the source file format.
                    If PictureBox1.Image Is Nothing Then
                        dr.Item("banner_pic") = DBNull.Value
                    Else
                        Try
                            Dim bytImage() As Byte
                            Dim ms As New System.IO.MemoryStream() ' - for pictureimage
                            ' The image is copied into a new Bitmap before saving, so the encoding
                            ' works from a separate bitmap rather than the PictureBox's own image
                            ' object.
                            Dim objPicBmp As System.Drawing.Bitmap = New System.Drawing.Bitmap(PictureBox1.Image)
                            objPicBmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                            bytImage = ms.ToArray()
                            objPicBmp.Dispose()
                            ms.Dispose()
                            dr.Item("banner_pic") = bytImage
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If




                ' Only a new row needs adding to the table; an edited row is already part of it,
                ' and Update sends the change as an UPDATE.
                If actionflag = "NEW" Then
                    dsOrdtl.Tables(MasterTable).Rows.Add(dr)
                End If

                Try
                    ' An update error is shown here and the function returns False.
                    da.Update(dsOrdtl, MasterTable)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    da.Dispose()
                    Return False
                End Try
            Case "DELETE"

                Me.BackColor = Color.Tomato
                ' Confirmation defaults to No (DefaultButton2), so pressing Enter does not delete.
                If MsgBox("Are you sure you want to delete ?...!", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Delete ?") = MsgBoxResult.Yes Then
                    Try

                        ' Refuses to delete a category that websites rows still point to, keeping
                        ' those rows from referring to a missing Cat_ID.
                        If GetRecordCountOL("select * from websites where cat_id=" & mCategoryID) > 0 Then
                            MsgBox("Records exists under this category", MsgBoxStyle.Information, "Records Exist")
                            Me.BackColor = Me.Tag
                            Me.Cursor = Cursors.Default
                            Return False
                        End If
                        sSql = "DELETE FROM  Category  WHERE Cat_ID=" & mCategoryID & ";"
                        Dim myCommand As New OleDb.OleDbCommand(sSql, cnnConnect)
                        myCommand.ExecuteNonQuery()
                        UpdateRec = True
                        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
                    Catch ex As Exception
                        MsgBox("Delete un successfull", MsgBoxStyle.Exclamation, ex.Message)
                    End Try

                End If

                Me.BackColor = Me.Tag
                Me.Cursor = Cursors.Default

        End Select

        ' Cleanup shared by every Case that does not return early; the adapter, builder and
        ' command are released here.
        Me.Cursor = Cursors.Default


        ocmdbuilder.Dispose()
        da.Dispose()
        cmd.Dispose()

        ' Every path that reaches this line returns True. Only the duplicate, missing-row,
        ' update-error and websites-exist branches return False.
        UpdateRec = True
    End Function
    ''' <summary>
    ''' Reloads every category, highest Cat_ID first, and binds the table to the grid. Any error is
    ''' shown in a message box instead of being raised.
    ''' </summary>
    Private Sub LoadExisting(Optional ByVal showAll = False)
        On Error GoTo err0
        Dim SQL As String = "Select Cat_ID,Description,SortOrder from Category"

        SQL = SQL & " order by Cat_ID desc;"
        dtWebs = GetDatatableOL(SQL, cnnConnect)
        DataGridView1.DataSource = dtWebs
        DataGridView1.AutoResizeColumns()
        Exit Sub
err0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Error in Loading")
    End Sub
    ''' <summary>
    ''' Loads the category whose Cat_ID equals code into the controls. When no row matches, the
    ''' picture is cleared but the text boxes and mCategoryID keep their previous values.
    ''' </summary>
    Private Function CheckNload(ByVal code) As Boolean

        Dim dt As DataTable = GetDatatableOL("Select * from Category where Cat_id=" & code, cnnConnect)
        PictureBox1.Image = Nothing
        If dt.Rows.Count > 0 Then
            mCategoryID = code

            With dt.Rows(0)
                ' Description and sortorder are assigned to Text directly; they are read as
                ' stored, without the NULL test that banner_pic gets.
                nametxt.Text = .Item("Description")
                ordertxt.Text = .Item("sortorder")

                Try
                    If Not IsDBNull(.Item("banner_pic")) Then
                        Dim bytImage() As Byte = .Item("banner_pic")

                        Dim ms As New System.IO.MemoryStream(bytImage)
                        Dim bmp As Image
                        ' Image.FromStream needs its stream kept open for the image's lifetime, so
                        ' a standalone Bitmap copy is made and the stream can be closed.
                        Using src As Image = Image.FromStream(ms)
                            bmp = New Bitmap(src)
                        End Using
                        ms.Close()
                        PictureBox1.Image = bmp
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End With
            ' Edit and Delete become available only once a row has actually been loaded.
            BtnEdit.Enabled = True
            BtnDelete.Enabled = True

        End If
        dt.Dispose()

    End Function

    ''' <summary>
    ''' Enter in the name box jumps to Save when saving is allowed. The form-level KeyPress also
    ''' handles Enter for text boxes.
    ''' </summary>
    Private Sub nametxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nametxt.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If btnSave.Enabled Then
                btnSave.Focus()
            End If
        End If
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Double-click toggles the banner: an empty box opens a file picker, and a filled box is
    ''' cleared. Both paths set PhotoChanged so UpdateRec writes the banner_pic column.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If PictureBox1.Image Is Nothing Then
            Dim OPF As New OpenFileDialog
            OPF.Filter = "PNG files|*.png|jpeg files|*.jpg|Gif files|*.gif"
            OPF.FileName = ""
            OPF.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so neither the picture nor PhotoChanged
            ' changes.
            If Not Isemptyol(OPF.FileName) Then
                PhotoChanged = True
                PictureBox1.ImageLocation = OPF.FileName
            End If
            OPF.Reset()
        Else
            PhotoChanged = True
            PictureBox1.Image = Nothing
        End If
    End Sub

    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Reads the Cat_ID cell of the entered row, located by column name, so this works wherever
        ' that column sits in the grid.
        Dim cname As Long = DataGridView1.Item(DataGridView1.Columns("Cat_ID").Index, e.RowIndex).Value
        CheckNload(cname)
    End Sub

End Class
