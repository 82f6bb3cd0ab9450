Public Class frmBillLogin
    Inherits Form
End Class
