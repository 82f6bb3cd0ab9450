Public Class frmpurchase
    Inherits Form
    Public Sub CheckNload(ByVal mNo As Long)
    End Sub
End Class
