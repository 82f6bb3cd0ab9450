Module PatchMsgBoxModule
    Public Sub PatchMsgBox(ByVal Captions() As String)
    End Sub
End Module
