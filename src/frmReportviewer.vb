Public Class frmReportviewer

    ' The parent is set before the window is made: setting it later, in Load, makes the window again.
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmHome
    End Sub

    Private Sub frmReportviewer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmReportviewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
