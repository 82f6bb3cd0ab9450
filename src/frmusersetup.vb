Public Class frmusersetup
    Inherits Form
    Public setUserType As Integer
    Friend lblhead As New Label
End Class
