Public Class frmRepStockLedger
    Inherits Form
End Class
