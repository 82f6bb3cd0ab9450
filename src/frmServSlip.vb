Public Class frmServSlip
    Inherits Form
End Class
