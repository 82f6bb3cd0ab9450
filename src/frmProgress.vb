Public Class frmProgress
    Inherits Form
    Friend lblhead As New Label
    Friend ProgressBar1 As New ProgressBar
    Friend ProgressBar2 As New ProgressBar
End Class
