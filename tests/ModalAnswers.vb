''' <summary>
''' Answers the modal windows (MsgBox, the file and folder dialogs, ShowDialog) that the next
''' click opens, one answer each in turn, from a timer on the test's UI thread, and keeps each
''' window's caption.
''' </summary>
Friend Class ModalAnswers
    Implements IDisposable

    Private ReadOnly answers As Queue(Of Action(Of Form))
    Private ReadOnly timer As New Timer With {.Interval = 100}

    Public ReadOnly Property Captions As New List(Of String)

    Public Sub New(ParamArray answers As Action(Of Form)())
        Me.answers = New Queue(Of Action(Of Form))(answers)
        AddHandler timer.Tick, AddressOf AnswerNext
        timer.Start()
    End Sub

    ''' <summary>Closes a message box as its OK button would.</summary>
    Public Shared ReadOnly Property Ok As Action(Of Form) = Sub(box) box.Close()

    ''' <summary>Types a path into the focused box of a file dialog and presses Enter.</summary>
    Public Shared Function TypePath(path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.ActiveControl.Text = path
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    Private Sub AnswerNext(sender As Object, e As EventArgs)
        Dim modal = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None)
        If modal Is Nothing Then Return
        Captions.Add(modal.Text)
        ' A window that no answer was given for is closed, so that the test fails rather than hangs.
        Dim answer = If(answers.Count > 0, answers.Dequeue(), Ok)
        answer(modal)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        Assert.Empty(answers)
    End Sub
End Class
