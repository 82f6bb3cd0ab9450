Public Class frmReportvieweBill

    Private Sub frmReportvieweBill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBillMDI
    End Sub

    Private Sub frmReportvieweBill_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmReportvieweBill_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
