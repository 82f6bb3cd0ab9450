Imports System.Web

Public Class frmWAMess

    Private Sub frmWAMess_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ThemeSet(Me, G_BackColor, G_FontColor)
    End Sub

    Private Sub btnCustSearch_Click(sender As Object, e As EventArgs) Handles btnCustSearch.Click
        Call HelpCustomer("", Me, 0, 0)
        ' HelpCustomer leaves the chosen customer in HelpSelectStr; when it is empty, the phone
        ' box is left unchanged.
        If Not Isempty(HelpSelectStr) Then
            If AccCheck(CInt(HelpSelectStr), "E", False) = True Then
                Phonetxt.Text = AccValues.Mobile
            End If
        End If
    End Sub


    Private Sub picWA_Click(sender As Object, e As EventArgs) Handles picWA.Click
        Dim str As String, str1 As String, str2 As String
        If Not Isempty(Phonetxt.Text) Then
            Me.Cursor = Cursors.WaitCursor

            str = Messagetxt.Text
            str &= vbCrLf & ActiveCompany.Name & vbCrLf & ActiveCompany.Add2 & vbCrLf & ActiveCompany.Phone

            str1 = HttpUtility.UrlEncode(str)

            str2 = Phonetxt.Text
            ' Example: "00971..." becomes "971...", "+44..." becomes "44...", and "98..." becomes
            ' "9198...".
            If str2.StartsWith("00") Then
                str2 = Mid(str2, 3)
            ElseIf str2.StartsWith("+") Then
                str2 = Mid(str2, 2)
            Else
                str2 = "91" + str2
            End If

            Clipboard.SetData(DataFormats.Text, str)

            ' This first link has only the phone; the second also carries the URL-encoded message.
            Process.Start("xdg-open", """whatsapp://send?phone=" + str2 + """")

            Process.Start("xdg-open", """whatsapp://send?phone=" + str2 + "&text=" + str1 + """")
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
