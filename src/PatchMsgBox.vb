''' <summary>
''' Gives the buttons of the next message box the captions passed, in the order the buttons stand.
''' A short timer on the calling thread ticks inside the message box's own modal loop and renames
''' the buttons once the box is showing.
''' </summary>
Module PatchMsgBoxModule
    Private Captions() As String
    Private WithEvents PatchTimer As New Timer With {.Interval = 20}

    Public Sub PatchMsgBox(ByVal NewCaptions() As String)
        Captions = NewCaptions
        PatchTimer.Start()
    End Sub

    Private Sub PatchTimer_Tick(sender As Object, e As EventArgs) Handles PatchTimer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim btns = f.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).ToList()
                For i = 0 To Math.Min(Captions.Length, btns.Count) - 1
                    btns(i).Text = Captions(i)
                Next
                PatchTimer.Stop()
                Exit For
            End If
        Next
    End Sub
End Module
