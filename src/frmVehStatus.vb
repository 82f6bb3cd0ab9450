Imports System.Data.OleDb
''' <summary>
''' Follow-up status of one policy, opened by frmVehReminder. The caller fills lblVehicle (its Tag
''' holds the Vehicle_Insurance pKey), the status list, the current status and the notes before
''' ShowDialog. The status is stored as the index of the chosen item.
''' </summary>
Public Class frmVehStatus
    Dim CmdMast As OleDbCommand = cnnAcc.CreateCommand
    Dim cb As New OleDbCommandBuilder
    Dim DAMast As New OleDbDataAdapter(CmdMast)
    Dim Dset As New DataSet

    Private Sub frmVehStatus_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dset.Dispose()
        cb.Dispose()
        CmdMast.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmVehStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        CmdMast.CommandText = "Select * from Vehicle_Insurance where pKey=?"
        CmdMast.Parameters.AddWithValue("@pKey", Val(lblVehicle.Tag))
        DAMast.SelectCommand = CmdMast
        DAMast.Fill(Dset, "Table1")
        If Dset.Tables(0).Rows.Count = 0 Then
            MsgBox("Policy not found", MsgBoxStyle.Exclamation)
            Me.Close()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If cmbstatus.SelectedIndex < 0 Then
            MsgBox("Select a status", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are you sure to update status ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Status Update") <> MsgBoxResult.Yes Then Exit Sub
        Dset.Tables(0).Rows(0)("status") = cmbstatus.SelectedIndex
        Dset.Tables(0).Rows(0)("notes") = notestxt.Text
        Try
            cb.DataAdapter = DAMast
            DAMast.UpdateCommand = cb.GetUpdateCommand
            DAMast.Update(Dset, "Table1")
            MsgBox("Status updated", MsgBoxStyle.Information)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox("Update Failed" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
