''' <summary>
''' Progress of a running backup: ProgressBar1 counts the tables, ProgressBar2 the rows of the
''' table being copied. AutoBackup shows, fills and closes it.
''' </summary>
Public Class frmProgress
End Class
