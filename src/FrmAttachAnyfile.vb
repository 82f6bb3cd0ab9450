' Lets the user attach files to the voucher named by VoucherNo, and preview, copy out or delete
' them. Each attached file is copied into PhotoFolder and recorded as a DocImages row. LoadDoc
' fills the shared DSet and grid with the voucher's rows and proposes the next serial number.
' SelectFile and the attach button pass that number to SaveFileAtt, which copies the file and
' inserts the row, then LoadDoc runs again to refresh the grid. Grid button clicks work on the
' same DSet and reload it after a delete.
Imports System.IO
Imports System.Data.OleDb

Public Class FrmAttachAnyfile
    Public VoucherNo As String
    Private ImgList As New List(Of String)
    Private CurrRow As Long = 0
    ''' <summary>
    ''' Holds the voucher's DocImages rows loaded by LoadDoc; the grid's buttons look up rows here
    ''' by pkey.
    ''' </summary>
    Private DSet As New DataSet
    Private stream As MemoryStream
    Private Cmd As New OleDbCommand
    Private DA As New OleDbDataAdapter(Cmd)
    Private cb As New OleDbCommandBuilder(DA)
    ''' <summary>
    ''' Every voucher's files sit together in this one folder, told apart only by their generated
    ''' names.
    ''' </summary>
    Private PhotoFolder As String = G_AppFolder & "\Photos\"
    Public TmpfilesList As New List(Of String)

    Private Sub SelectFile()
        Dim TFile As New OpenFileDialog

        TFile.Filter = "jpg File|*.jpg|jpeg File|*.jpeg|PDF File|*.pdf|All Files|*.*"
        TFile.FileName = ""
        TFile.ShowDialog()
        If Not Functions.Isempty(TFile.FileName) Then
            txtFilename.Text = TFile.FileName
            txtFilename.Tag = Path.GetFileName(TFile.FileName)
            Btnattach.Enabled = DSet.Tables.Count > 0 AndAlso DSet.Tables(0).Rows.Count <= 9
        Else
            Btnattach.Enabled = False
        End If
        TFile.Reset()
    End Sub

    Private Sub FrmAttach_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors in any cleanup step are skipped so the remaining disposals still run, for example
        ' when stream was never assigned.
        On Error Resume Next

        stream.Close()
        stream.Dispose()
        DA = Nothing
        cb.Dispose()
        Cmd.Dispose()
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Copies the file into PhotoFolder and inserts its DocImages row. It returns True only when
    ''' both the copy and the insert succeed. A missing source file or any exception produces a
    ''' message and False.
    ''' </summary>
    Private Function SaveFileAtt(ByRef EntryNo As Long, ByVal VoucherNo As String, ByVal Sfile As String) As Boolean


        ' This local DSet shadows the form's DSet, so adding the row here does not change the grid
        ' until LoadDoc reloads it.
        Dim DSet As New DataSet, DR As DataRow, Success As Boolean

        If Not My.Computer.FileSystem.FileExists(Sfile) Then
            MsgBox("Source file not found", MsgBoxStyle.Exclamation)
            Return (False)
        End If
        Try

            Cmd.Connection = cnnAcc
            'DocImages(ID_Str Text ,SL_No Long ,DocFileName text,Pkey long)

            Cmd.CommandText = "Select * from DocImages where pkey=0;"
            DA.SelectCommand = Cmd
            ' The fill loads DocImages' columns, so NewRow has the right schema and the command
            ' builder can derive an INSERT from the same select.
            DA.Fill(DSet)
            Try

                Me.Cursor = Cursors.WaitCursor
                ' LoadDoc replaces DA with a new adapter, so the builder is rebound to the current
                ' one before the insert command is built.
                cb.DataAdapter = DA
                cb.GetInsertCommand()
                Dim ext = Path.GetExtension(Sfile), DstFile As String
                ' For example, entry 3 on voucher "V12" with source "a.pdf" gives "3-V12.pdf" in
                ' PhotoFolder.
                DstFile = PhotoFolder & EntryNo.ToString.Trim & "-" & VoucherNo & ext
                ' An older file with the same name is removed first, because CopyFile without
                ' overwrite would fail on it.
                If My.Computer.FileSystem.FileExists(DstFile) Then
                    My.Computer.FileSystem.DeleteFile(DstFile)
                    MsgBox("Deleted old file")
                End If
                My.Computer.FileSystem.CopyFile(Sfile, DstFile)

                DR = DSet.Tables(0).NewRow
                DR("SL_No") = EntryNo : DR("ID_STR") = VoucherNo
                DR("DocFileName") = EntryNo.ToString.Trim & "-" & VoucherNo & ext


                DSet.Tables(0).Rows.Add(DR) : DA.Update(DSet)
                Success = True
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message)
                Success = False
            End Try
            DSet.Dispose()
            Return Success

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Success
        End Try


    End Function

    Private Sub FrmAttach_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ThemeSet(Me, G_BackColor, G_FontColor)

        ' The handler covers only LoadDoc and positioning; a failure in ThemeSet above it is not
        ' caught here.
        On Error GoTo 1
        StartPosition = FormStartPosition.CenterScreen
        LoadDoc()

        Return

1:
        MsgBox(Err.Description)

    End Sub

    Private Sub LoadDoc()

        ' SlNo is a Short, so the next serial number comes from SL_No values that must fit in that
        ' range.
        Dim SqlStr As String, C As OleDbCommand, SlNo As Short

        SqlStr = "SELECT ID_STR,SL_No,DocFileName,pkey FROM DocImages WHERE ID_STR =? order by Sl_no "

        C = cnnAcc.CreateCommand
        C.CommandText = SqlStr
        C.Parameters.AddWithValue("?", If(VoucherNo, ""))
        DA = New OleDbDataAdapter
        DA.SelectCommand = C
        DSet.Tables.Clear()
        ' Tables are cleared before the fill so DSet.Tables(0) is always this voucher's fresh
        ' result.
        DA.Fill(DSet)
        C.Dispose()
        ' Clearing the columns lets the table's own columns regenerate each reload, and the button
        ' columns below are then added again.
        DG1.CurrentCell = Nothing ' Mono paints a current cell of removed columns and fails
        DG1.Columns.Clear()
        DG1.DataSource = DSet.Tables(0)

        DG1.Columns("DocFileName").Width = 300


        Dim btnSaveAs As New DataGridViewButtonColumn
        DG1.Columns.Insert(3, btnSaveAs)
        btnSaveAs.HeaderText = "Save Copy"
        btnSaveAs.Text = "Save Copy"
        btnSaveAs.Name = "btnSaveAs"
        btnSaveAs.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnSaveAs.UseColumnTextForButtonValue = True

        Dim btndel As New DataGridViewButtonColumn
        DG1.Columns.Insert(4, btndel)
        btndel.HeaderText = "Delete"
        btndel.Text = "Delete"
        btndel.Name = "btnDel"
        btndel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btndel.UseColumnTextForButtonValue = True

        Dim btnPreview As New DataGridViewButtonColumn
        ' Inserted last at index 3, Preview pushes the other two right. The final order is ID_STR,
        ' SL_No, DocFileName, Preview, Save Copy, Delete, pkey.
        DG1.Columns.Insert(3, btnPreview)
        btnPreview.HeaderText = "Preview"
        btnPreview.Text = "Preview"
        btnPreview.Name = "btnPreview"
        btnPreview.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        btnPreview.UseColumnTextForButtonValue = True
        SlNo = 0
        For Each R As DataRow In DSet.Tables(0).Rows

            ' The next serial is the highest SL_No plus one. Rows with 1, 2 and 5 give 6, and a
            ' voucher with no rows gives 1.
            If R("SL_NO") > SlNo Then SlNo = R("SL_NO")

        Next
        SlNo += 1
        slnotxt.Text = SlNo

        ' Attach stays off until a file is browsed, and SelectFile enables it only while there
        ' are nine or fewer, which caps a voucher at ten attachments.
        Btnattach.Enabled = False

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SelectFile()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btnattach.Click

        ' Val turns the proposed serial into the Long that SaveFileAtt takes. On success the grid
        ' and serial refresh, and Attach is disabled until another file is chosen.
        If SaveFileAtt(Val(slnotxt.Text), VoucherNo, txtFilename.Text) Then LoadDoc() : Btnattach.Enabled = False


    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)

    End Sub


    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG1.CellClick

        ' The row's key and file name are read before the clicked column is checked, so this runs
        ' for every cell click.
        Dim pkey As String = DG1(DG1.Columns("pkey").Index, e.RowIndex).Value
        Dim ImgFile As String = GetTempDir() & DG1(DG1.Columns("DocFileName").Index, e.RowIndex).Value
        Const PreviewTitle = "Preview"

        Try
            ' The action is chosen by matching the column's header text, so these strings must
            ' match the headers set in LoadDoc.
            If DG1.Columns(e.ColumnIndex).HeaderText = PreviewTitle Then
                Me.Cursor = Cursors.WaitCursor
                Dim DRC As DataRow() = DSet.Tables(0).Select("pkey=" & pkey)
                If DRC.Length = 0 Then Exit Sub
                ' The file is opened from a copy in the temp directory instead of from
                ' PhotoFolder.
                ImgFile = GetTempDir() & DRC(0).Item("DocFileName")
                Dim ImgSource As String = PhotoFolder & DRC(0).Item("DocFileName")
                If My.Computer.FileSystem.FileExists(ImgSource) Then
                    My.Computer.FileSystem.CopyFile(ImgSource, ImgFile)
                    System.Diagnostics.Process.Start("xdg-open", """" & ImgFile & """")
                    ' The temp copy's path is appended to the public list; this class never
                    ' removes the file itself.
                    TmpfilesList.Add(ImgFile)
                End If
                Me.Cursor = Cursors.Default
            ElseIf DG1.Columns(e.ColumnIndex).HeaderText = "Save Copy" Then
                Dim DRC As DataRow() = DSet.Tables(0).Select("pkey=" & pkey)
                If DRC.Length = 0 Then Exit Sub
                Dim SaveFileSelect As New SaveFileDialog
                SaveFileSelect.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                SaveFileSelect.FileName = DRC(0).Item("DocFileName")
                Dim ImgSource As String = PhotoFolder & DRC(0).Item("DocFileName")

                If SaveFileSelect.ShowDialog = DialogResult.Cancel Then Exit Sub
                ' The True argument lets the copy overwrite a file the user picked in the dialog.
                My.Computer.FileSystem.CopyFile(ImgSource, SaveFileSelect.FileName, True)
                Me.Cursor = Cursors.Default
                MsgBox("File Saved as :" & SaveFileSelect.FileName)
            ElseIf DG1.Columns(e.ColumnIndex).HeaderText = "Delete" Then
                If MsgBox("Are you sure to delete this attachment ", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Dim DRC As DataRow() = DSet.Tables(0).Select("pkey=" & pkey)
                    If DRC.Length = 0 Then Exit Sub
                    Me.Cursor = Cursors.WaitCursor
                    Dim DelFile As String = PhotoFolder & DRC(0).Item("DocFileName")
                    ' The stored file is removed before the row; a row whose file is already
                    ' missing is still deleted.
                    If My.Computer.FileSystem.FileExists(DelFile) Then My.Computer.FileSystem.DeleteFile(DelFile)
                    Dim Cmd = cnnAcc.CreateCommand
                    Cmd.CommandText = "Delete from docImages where pkey=?"
                    Cmd.Parameters.AddWithValue("?", DRC(0).Item("pkey"))
                    Cmd.ExecuteNonQuery()
                    ' Reloading refreshes the grid and the next serial number after the removal.
                    LoadDoc()
                    Me.Cursor = Cursors.Default
                End If

            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Action failed")
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DG1.DataError
        ' Setting Cancel suppresses the grid's default error dialog for values it cannot display.
        e.Cancel = True
    End Sub
End Class
