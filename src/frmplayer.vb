''' <summary>
''' Form class with no code of its own beyond this declaration.
''' </summary>
Public Class frmplayer

End Class
