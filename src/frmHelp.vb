Public Class frmHelp
    Inherits Form
    Public isCust As Boolean
    Public Sub LoadHelp(ByVal SQLstr As String, ByVal nCol As Integer, ByVal Caps() As String, ByVal Widths() As Integer, ByVal Title As String, ByVal Search As String, ByVal Callform As Form, ByVal mLeft As Integer, ByVal mTop As Integer)
    End Sub
End Class
