''' <summary>
''' Gives the buttons of the next message box the captions passed, in the order the buttons stand.
''' A short timer on the calling thread ticks inside the message box's own modal loop and renames
''' the buttons once the box is showing.
''' </summary>
Module PatchMsgBoxModule
    Private Captions() As String
    Private WithEvents PatchTimer As New Timer

    Public Sub PatchMsgBox(ByVal NewCaptions() As String)
        Captions = NewCaptions
        PatchTimer.Interval = 20
        PatchTimer.Start()
    End Sub

    Private Sub PatchTimer_Tick(sender As Object, e As EventArgs) Handles PatchTimer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim btns As New List(Of Button)
                Dim lefts As New List(Of Integer)
                For Each c As Control In f.Controls
                    If TypeOf c Is Button Then
                        btns.Add(c)
                        lefts.Add(c.Left)
                    End If
                Next
                ' Sorted by position, left to right.
                Dim sorted() As Button = btns.ToArray
                Array.Sort(lefts.ToArray, sorted)
                For i = 0 To Math.Min(Captions.Length, sorted.Length) - 1
                    sorted(i).Text = Captions(i)
                Next
                PatchTimer.Stop()
                Exit For
            End If
        Next
    End Sub
End Module
