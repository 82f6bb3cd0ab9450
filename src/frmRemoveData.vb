Public Class frmRemoveData
    Inherits Form
End Class
