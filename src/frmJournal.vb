Public Class frmJournal
    Inherits Form
    Public Sub CheckNload(ByVal mNo As Long, ByVal mType As String)
    End Sub
End Class
