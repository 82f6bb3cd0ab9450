Public Class frmprintsetup
    Inherits Form
End Class
