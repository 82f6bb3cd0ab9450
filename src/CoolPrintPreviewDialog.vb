Public Class CoolPrintPreviewDialog
    Inherits PrintPreviewDialog
    Friend _preview As New PrintPreviewControl
End Class
