''' <summary>
''' Edits the active company's name, two address lines, phone, UPI ID and code, plus a logo image.
''' On load, the text boxes are filled from ActiveCompany, and Logo.jpg in the application folder is
''' shown if it exists. Clicking the picture picks a new image and keeps its path in the picture's
''' Tag, and clicking Label21 clears the image. Both set PhotoChanged. OK writes each value to
''' settings, ActiveCompany and the registry, then copies or deletes Logo.jpg only when PhotoChanged
''' is set.
''' </summary>
Public Class frmmyinfo

    Private OpenFileDialog1 As New OpenFileDialog()
    ''' <summary>
    ''' True once the logo is picked or cleared, so that OK leaves Logo.jpg alone otherwise.
    ''' </summary>
    Private PhotoChanged As Boolean
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        SetMySetting("GENERAL", "ORG_NAME", Me.nametxt.Text)
        SetMySetting("GENERAL", "ORG_ADD1", Me.add1txt.Text)
        SetMySetting("GENERAL", "ORG_ADD2", Me.add2txt.Text)
        SetMySetting("GENERAL", "ORG_ADD3", Me.add3txt.Text)
        SetMySetting("GENERAL", "ORG_UPI", Me.upiidtxt.Text)
        SetMySetting("GENERAL", "ORG_MC", Me.mctxt.Text)

        'activecompany
        ActiveCompany.Name = Me.nametxt.Text
        ActiveCompany.Add1 = Me.add1txt.Text
        ActiveCompany.Add2 = Me.add2txt.Text
        ' The third box is saved as ORG_ADD3 elsewhere but held as Phone here, and Load reads it
        ' back from Phone.
        ActiveCompany.Phone = Me.add3txt.Text
        ActiveCompany.UpiID = Me.upiidtxt.Text
        ActiveCompany.MCode = mctxt.Text

        SetRegistryKeyOL("ORG_NAME", nametxt.Text)
        SetRegistryKeyOL("ORG_ADD1", add1txt.Text)
        SetRegistryKeyOL("ORG_ADD2", add2txt.Text)
        SetRegistryKeyOL("ORG_ADD3", add3txt.Text)
        SetRegistryKeyOL("ORG_UPI", upiidtxt.Text)
        SetRegistryKeyOL("ORG_MC", mctxt.Text)
        'logo
        If PhotoChanged Then
            ' Image is Nothing only after Clear Logo. A failed delete is reported and the old logo
            ' stays.
            If PicLogo.Image Is Nothing Then
                'delete logo file
                If My.Computer.FileSystem.FileExists(G_AppFolder & "\Logo.jpg") Then
                    Try
                        My.Computer.FileSystem.DeleteFile(G_AppFolder & "\Logo.jpg")
                    Catch ex As Exception
                        MsgBox("Error deleting Logo, " & ex.Message, vbExclamation)
                    End Try
                End If
            Else
                ' Tag holds the path picked in PicLogo_Click, and the file is copied unchanged
                ' under the name Logo.jpg, overwriting any earlier one.
                If My.Computer.FileSystem.FileExists(PicLogo.Tag) Then
                    Try
                        My.Computer.FileSystem.CopyFile(PicLogo.Tag, G_AppFolder & "\Logo.jpg", True)
                    Catch ex As Exception
                        MsgBox("Error copying Logo, " & ex.Message, vbExclamation)
                    End Try
                End If
            End If

            ' Cleared so that a second OK without a new pick does no file work.
            PhotoChanged = False
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmmyinfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ThemeSet(Me, G_BackColor, G_FontColor)
        Me.nametxt.Text = ActiveCompany.Name
        Me.add1txt.Text = ActiveCompany.Add1
        Me.add2txt.Text = ActiveCompany.Add2
        Me.add3txt.Text = ActiveCompany.Phone
        Me.upiidtxt.Text = ActiveCompany.UpiID
        Me.mctxt.Text = ActiveCompany.MCode

        Me.PicLogo.BackColor = Color.Green
        ' A file that fails to load is ignored, leaving the green empty box.
        If My.Computer.FileSystem.FileExists(G_AppFolder & "\Logo.jpg") Then
            Try
                Me.PicLogo.Image = ImageFromFile(G_AppFolder & "\Logo.jpg")
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub PicLogo_Click(sender As Object, e As EventArgs) Handles PicLogo.Click
        Me.OpenFileDialog1.Filter = "jpeg files|*.jpeg|jpg files|*.jpg|Gif files|*.gif|Bitmaps|*.bmp|PNG Files|*.png"
        Me.OpenFileDialog1.FileName = ""
        ' The result isn't checked, but FileName was just cleared, so a cancelled dialog fails the
        ' test below.
        Me.OpenFileDialog1.ShowDialog()
        ' If a file name has been selected
        If Not Isempty(Me.OpenFileDialog1.FileName) Then
            PhotoChanged = True
            Me.PicLogo.Image = ImageFromFile(Me.OpenFileDialog1.FileName)
            Me.PicLogo.Tag = Me.OpenFileDialog1.FileName
        End If
        Me.OpenFileDialog1.Reset()

    End Sub


    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        ' With PhotoChanged set, a Nothing image makes OK delete Logo.jpg.
        Me.PicLogo.Image = Nothing
        PhotoChanged = True
    End Sub
End Class
