''' <summary>
''' Print preview window of the sales invoice: the framework's preview dialog, with its preview
''' pane reachable as _preview.
''' </summary>
Public Class CoolPrintPreviewDialog
    Inherits PrintPreviewDialog

    Friend ReadOnly Property _preview As PrintPreviewControl
        Get
            Return PrintPreviewControl
        End Get
    End Property
End Class
