''' <summary>
''' Empties the ticked transaction tables of the open accounts database, leaving masters and
''' settings as they are.
''' </summary>
Public Class frmRemoveData

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If lstTables.CheckedItems.Count = 0 Then Exit Sub
        If MsgBox("Remove all rows of the ticked tables ?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "Remove Data") <> MsgBoxResult.Yes Then Exit Sub
        For Each t As String In lstTables.CheckedItems
            RunSQLcmd("delete from " & t)
        Next
        MsgBox("Data removed", MsgBoxStyle.Information)
        Me.Close()
    End Sub
End Class
