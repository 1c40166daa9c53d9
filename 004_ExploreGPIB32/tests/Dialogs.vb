''' <summary>
''' Drives the modal forms and message boxes a click opens: each step runs, in order, on the next
''' open form of its type, posted by a timer that the modal loops of ShowDialog and MessageBox.Show
''' keep ticking (posted, so that a step may open a message box the timer then answers). Captions
''' lists the caption of each form met.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly met As New List(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50, .Enabled = True}
    Public ReadOnly Captions As New List(Of String)

    Public Function Upon(ByVal formType As String, ByVal act As Action(Of Form)) As Dialogs
        steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(formType, act))
        Return Me
    End Function

    ''' <summary>
    ''' Answers the next message box.
    ''' </summary>
    Public Function Answer(ByVal result As DialogResult) As Dialogs
        Return Upon("MessageBoxForm", Sub(box) box.DialogResult = result)
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        If steps.Count = 0 Then Exit Sub
        For Each open As Form In Application.OpenForms
            If open.GetType().Name = steps.Peek().Key And open.Visible And Not met.Contains(open) Then
                met.Add(open)
                Captions.Add(open.Text)
                open.BeginInvoke(steps.Dequeue().Value, open)
                Exit Sub
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        Assert.Empty(steps)
    End Sub
End Class
