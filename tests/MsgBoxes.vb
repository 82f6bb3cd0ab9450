Imports System.Reflection

''' <summary>
''' Answers the message boxes that the program shows while a test runs, and keeps what they said.
''' A timer on the test's own thread fires inside the modal loop of each box.
''' </summary>
Public Module MsgBoxes
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    <ThreadStatic> Private watcher As Timer

    ''' <summary>Starts answering on this thread; each answer given is used once, in order, then the first button.</summary>
    Public Sub Start(ParamArray answersInOrder() As DialogResult)
        Said.Clear()
        Answers.Clear()
        For Each a In answersInOrder
            Answers.Enqueue(a)
        Next
        If watcher Is Nothing Then
            watcher = New Timer With {.Interval = 50}
            AddHandler watcher.Tick, AddressOf Dismiss
            watcher.Start()
        End If
    End Sub

    Public Function LastSaid() As String
        Return If(Said.Count = 0, "", Said(Said.Count - 1))
    End Function

    Private Sub Dismiss(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
            Said.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
            Dim buttons = CType(f.GetType().GetField("buttons", flags).GetValue(f), Button())
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), buttons.First(Function(b) b IsNot Nothing).DialogResult)
            f.Close()
        Next
    End Sub
End Module
