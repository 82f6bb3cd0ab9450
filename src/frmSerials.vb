' Shows the editable rows of the serial table in a grid and saves edits back through a command
' builder. Load fills DsSerial through DA, using Comm, which is created from the shared cnnAcc
' connection. Editing SL_No forces a value of at least 1. Saving first checks the user's Settings
' edit right, then refuses any prefix found on more than one row, and only then lets DA.Update
' write the changes.
Imports System.Data.OleDb
Public Class frmSerials
    Private DsSerial As New DataSet
    Private Comm As System.Data.Common.DbCommand = cnnAcc.CreateCommand
    Private DA As System.Data.Common.DbDataAdapter = New OleDbDataAdapter
    Private cb As System.Data.Common.DbCommandBuilder = New OleDbCommandBuilder
    Private Sub frmSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        cb.Dispose()
        DsSerial.Dispose()
        Comm.Dispose()
        Dispose()
    End Sub

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' pkey is fetched though hidden below, because the command builder needs a key column in
        ' the select to build the update.
        Comm.CommandText = "Select Description,Prefix,SL_No,Suffix,pkey from serial where editable<>0 order by Description;"
        DA.SelectCommand = Comm
        DA.Fill(DsSerial)
        DGEntry.DataSource = DsSerial.Tables(0)
        DGEntry.Columns.Item("Description").ReadOnly = True
        DGEntry.Columns.Item("pkey").Visible = False

        cb.ConflictOption = ConflictOption.OverwriteChanges
    End Sub

    Private Sub DGEntry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGEntry.CellEndEdit
        If DGEntry.Columns(e.ColumnIndex).Name = "SL_No" Then
            Dim row As DataRow = CType(DGEntry.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            ' A blank, zero or negative entry, such as -5, is stored as 1.
            If IsDBNull(row.Item("SL_No")) Then
                row.Item("SL_No") = 1
            ElseIf row.Item("SL_No") <= 0 Then
                row.Item("SL_No") = 1
            End If
        End If
    End Sub

    Private Sub btnSaveSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSerial.Click
        If CheckUserAccess(ActiveUser.userID, TodaysDt, "Settings", "Edit", False) = True Then

            Dim dt = DsSerial.Tables(0).Copy
            For Each dr As DataRow In dt.Rows
                ' The filter runs against the live table while looping over a copy; quotes are
                ' doubled so a prefix like O'K still parses. If two rows both hold INV, the count
                ' is 2 and nothing is saved.
                If DsSerial.Tables(0).Select("prefix='" & Replace(dr("prefix").ToString(), "'", "''") & "'").Count > 1 Then
                    MsgBox("Duplicate prefix not allowed, Save failed:" & dr("prefix"), MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Next

            If DsSerial.HasChanges Then
                Try
                    ' The builder is rebuilt on DA with OverwriteChanges, so the generated UPDATE
                    ' matches rows by key only and overwrites whatever is stored.
                    cb = New OleDbCommandBuilder
                    cb.ConflictOption = ConflictOption.OverwriteChanges
                    cb.DataAdapter = DA
                    DA.UpdateCommand = cb.GetUpdateCommand()
                    DA.Update(DsSerial)
                    MsgBox("Changes Saved", MsgBoxStyle.Information)
                Catch ex As Exception
                    MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
                End Try
            End If
            dt.Dispose()
        End If
    End Sub
End Class
