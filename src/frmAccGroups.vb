Public Class frmAccGroups
    Inherits Form
End Class
