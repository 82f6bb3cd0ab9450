' Shows and saves one user's per-screen View, New, Edit and Delete flags in a grid. Entering a
' user code and leaving the box checks the user, then fills the "Serial" table from
' UserPermissions and adds a blank row for each UserScreens entry with no stored row. Saving drops
' rows with all four flags empty, then writes changes through the shared adapter. The adapter,
' command and dataset are form-level, so a save relies on the SELECT that the last load left in
' Comm.
Imports System.Data.OleDb
Imports System.ComponentModel
Public Class frmUserPermission
    Dim DsSerial As New DataSet
    Dim Comm As OleDbCommand = cnnAcc.CreateCommand
    Dim DA As New OleDb.OleDbDataAdapter
    Dim cb As New System.Data.OleDb.OleDbCommandBuilder

    Private Sub frmSettings_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors during disposal are ignored, so a failed Dispose does not stop the form from
        ' closing.
        On Error Resume Next
        cb.Dispose()
        DsSerial.Dispose()
        Comm.Dispose()
        Me.Dispose()
    End Sub

    Private Sub btnSaveSerial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSerial.Click
        ' No user has been loaded yet, so there is nothing to save.
        If DsSerial.Tables.Count = 0 Then Exit Sub

        ' The loop runs backwards because deleting a row added during the load removes it from
        ' Rows, which would shift later indexes.
        For l As Integer = DsSerial.Tables(0).Rows.Count - 1 To 0 Step -1

            With DsSerial.Tables(0).Rows(l)

                ' A blank row added during the load simply disappears here, while a stored row is
                ' marked for deletion from the database.
                If IsDBNull(.Item("Isnew")) And IsDBNull(.Item("IsEdit")) And IsDBNull(.Item("IsDelete")) And IsDBNull(.Item("IsView")) Then
                    DsSerial.Tables(0).Rows(l).Delete()
                End If
            End With
        Next
        If DsSerial.HasChanges Then
            Try

                ' The builder derives its commands from Comm's current SELECT, which only
                ' LoadUserPermissions sets.
                cb.DataAdapter = DA
                DA.SelectCommand = Comm
                DA.UpdateCommand = cb.GetUpdateCommand
                DA.Update(DsSerial, "Serial")
                MsgBox("Changes Saved", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Update failed :" & ex.Message, MsgBoxStyle.Information)
            End Try
        End If

    End Sub

    Private Sub codetxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codetxt.KeyPress
        ' Enter (character 13) moves focus to the next control, which raises Validating and loads
        ' the user's permissions.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Me.ProcessTabKey(True)
        End If

    End Sub
    Private Sub codetxt_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles codetxt.Validating
        LoadPermissions()
    End Sub
    Public Sub LoadPermissions()
        If Not Isempty(codetxt.Text) Then
            If UserCheck(codetxt.Text, "E", False) Then
                nametxt.Text = UserDetails.user_Name
                chkAdmin.Checked = UserDetails.IsAdmin
                LoadUserPermissions(codetxt.Text.Trim)
            Else
                DGEntry.DataSource = Nothing

            End If

        End If
    End Sub
    Private Sub LoadUserPermissions(ByVal UCode)
        ' Clearing the tables makes Tables(0) always the freshly filled "Serial" table.
        Me.DsSerial.Tables.Clear()
        Comm.CommandText = "Select screenno,ScreenName,user_id ,Isview,IsNew,IsEdit,IsDelete,pkey from UserPermissions where user_Id=? order by screenname;"
        Comm.Parameters.Clear()
        Comm.Parameters.AddWithValue("?", UCode)
        DA.SelectCommand = Comm
        DA.Fill(DsSerial, "Serial")
        Dim data As DataTable = GetDatatable("Select * from UserScreens  order by Menuname;", cnnAcc)
        For Each dr In data.Rows
            ' For example, a screen with pkey 5 gives the filter "screenno=5", and a row is added
            ' only when no stored row matches.
            If DsSerial.Tables(0).Select("screenno=" & dr("pkey")).Length = 0 Then
                Dim DNew As DataRow = DsSerial.Tables(0).NewRow
                DNew("User_ID") = UCode
                DNew("screenname") = dr("menuname")
                DNew("screenno") = dr("pkey")
                DsSerial.Tables(0).Rows.Add(DNew)
            End If
        Next
        data = Nothing
        DGEntry.DataSource = DsSerial.Tables(0)
        DGEntry.Sort(DGEntry.Columns("ScreenName"), ComponentModel.ListSortDirection.Ascending)
        DGEntry.Columns("ScreenName").ReadOnly = True
        DGEntry.Columns("ScreenName").HeaderText = "Screen Name"
        DGEntry.Columns("ScreenName").Width = 200
        DGEntry.Columns("screenno").ReadOnly = True
        DGEntry.Columns("screenno").Width = 80
        DGEntry.Columns("screenno").HeaderText = "Screen ID"
        DGEntry.Columns("screenno").Visible = False
        DGEntry.Columns("User_Id").Visible = False
        DGEntry.Columns("pkey").Visible = False
        DGEntry.Columns("IsNew").HeaderText = "New"
        DGEntry.Columns("IsEdit").HeaderText = "Modify"
        DGEntry.Columns("IsDelete").HeaderText = "Delete"
        DGEntry.Columns("IsView").HeaderText = "View"
        DGEntry.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
    End Sub

    Private Sub frmUserPermission_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Me.MdiParent = frmHome
    End Sub

    Private Sub codetxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codetxt.TextChanged

    End Sub
End Class
