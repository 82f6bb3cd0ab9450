Public Class frmReportviewer

    Private Sub frmReportviewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
