Imports System.Reflection
Imports System.Threading
Imports sszip.My

' Test helper: runs the program's forms on a thread of their own, as the program does,
' and answers every modal message box that they raise, keeping its text.
Friend Module Ui
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of DialogResult)

    Public Sub Run(action As Action)
        Messages.Clear()
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf AnswerBoxes
                                timer.Start()
                                ' an exception that the forms' message loop catches fails the test too
                                Dim caught As ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
                                AddHandler System.Windows.Forms.Application.ThreadException, caught
                                Try
                                    action()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                RemoveHandler System.Windows.Forms.Application.ThreadException, caught
                                timer.Dispose()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException(String.Join(" | ", Messages))
        Answers.Clear()
        If failure IsNot Nothing Then Throw failure
    End Sub

    ' Starts Form1 as the program does, then runs the action on it; True when Form1 has closed.
    Public Function Start(Optional action As Action(Of sszip.Form1) = Nothing) As Boolean
        Dim closed As Boolean
        Run(Sub()
                Dim form = MyProject.Forms.Form1
                form.Show()
                If action IsNot Nothing Then action(form)
                closed = form.IsDisposed
            End Sub)
        Return closed
    End Function

    Private Sub AnswerBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing OrElse Not f.Visible Then Continue For
            Messages.Add(f.Text & ":" & CStr(text.GetValue(f)))
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.No)
        Next
    End Sub
End Module
