Public Class FrmLoginCo
    Inherits Form
End Class
