' Answers the modal forms that a test's clicks open. A WinForms Timer on the test's thread reads
' Application.OpenForms: under Mono each message box there is a MessageBox+MessageBoxForm whose Text
' is its title. Message boxes get OK; other dialogs go to the test's handler, or are closed. Form2,
' the progress dialog, is the program's to close: only past the deadline does the answerer close it,
' and every other modal form, and say TimedOut.
Friend Class ModalAnswerer
    Implements IDisposable

    Friend ReadOnly Seen As New List(Of String)
    Friend TimedOut As Boolean
    Private ReadOnly handler As Action(Of Form)
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly deadline As Date = Date.Now.AddSeconds(60)
    Private WithEvents timer As New Timer With {.Interval = 100}

    Friend Sub New(Optional handler As Action(Of Form) = Nothing)
        Me.handler = handler
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        Dim late As Boolean = Date.Now > deadline
        If late Then TimedOut = True
        Dim forms(Application.OpenForms.Count - 1) As Form
        Try
            CType(Application.OpenForms, ICollection).CopyTo(forms, 0)
        Catch ex As ArgumentException
            Exit Sub
        End Try
        For Each f As Form In forms
            If f Is Nothing OrElse Not f.Modal OrElse (answered.Contains(f) AndAlso Not late) Then Continue For
            If TypeOf f Is Form2 AndAlso Not late Then Continue For
            If answered.Add(f) Then Seen.Add(f.GetType().Name & ":" & f.Text)
            Dim form As Form = f
            If form.GetType().Name = "MessageBoxForm" OrElse handler Is Nothing OrElse late Then
                form.BeginInvoke(New MethodInvoker(Sub() form.DialogResult = DialogResult.OK))
            Else
                form.BeginInvoke(New MethodInvoker(Sub() handler(form)))
            End If
        Next
    End Sub

    ' Runs the test thread's messages until done() or the deadline.
    Friend Sub WaitFor(done As Func(Of Boolean))
        While Not done() AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class
