Partial Class frmBilling
    Private Sub InitialiseControls()
    End Sub
    Private Sub SetControls()
    End Sub
    Private Function SaveEntry() As Boolean
        Return False
    End Function
    Private Sub ClearScreen()
    End Sub
End Class
