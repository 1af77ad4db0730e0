'Answers the program's MsgBox and InputBox dialogs in turn, as a user would, and keeps their
'captions. An InputBox answer is typed and OK is clicked; with no answers left, the last button
'(No, Cancel or OK) is clicked, so no test hangs.
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly myAnswers As Queue(Of String)
    Private WithEvents myTimer As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray answers() As String)
        myAnswers = New Queue(Of String)(answers)
        myTimer.Start()
    End Sub

    Private Sub myTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles myTimer.Tick
        Dim myDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal And f.Visible)
        If myDialog Is Nothing Then Return
        Captions.Add(myDialog.Text.Trim())
        Dim myAnswer As String = If(myAnswers.Count > 0, myAnswers.Dequeue(), "")
        Dim myBox As TextBox = myDialog.Controls.OfType(Of TextBox).FirstOrDefault()
        If myBox IsNot Nothing Then
            myBox.Text = myAnswer
            myAnswer = "OK"
        End If
        Dim myButtons As List(Of Button) = myDialog.Controls.OfType(Of Button).ToList()
        Dim myButton As Button = myButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = myAnswer)
        Call If(myButton, myButtons.Last()).PerformClick()
    End Sub

    'Lets the program's timers and other threads' Invoke calls run until the condition holds.
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim myEnd As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > myEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        myTimer.Dispose()
    End Sub
End Class
