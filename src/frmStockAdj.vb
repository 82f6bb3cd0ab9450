Public Class frmStockAdj
    Inherits Form
End Class
