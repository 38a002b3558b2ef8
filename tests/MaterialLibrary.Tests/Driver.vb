Imports System.Threading

''' <summary>
''' Runs the tests, one after another, on one thread of their own with the Windows Forms
''' synchronization context, as the program's UI thread has, so Await and Progress continue on it
''' (Mono's context posts to the first thread that used it, so all tests share that thread).
''' </summary>
Friend Module UI
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)()
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim thread As New Thread(Sub()
                                     SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                                     For Each item As Action In work.GetConsumingEnumerable()
                                         item()
                                     Next
                                 End Sub) With {.IsBackground = True}
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub
End Module

''' <summary>One answer to a modal window: which window it is for, and what is done in it.</summary>
Friend Class DialogStep
    Public Matches As Func(Of Form, Boolean)
    Public Act As Action(Of Form)
    Public Again As Boolean ' may act on a window an earlier step acted on

    Shared Function Answer(result As DialogResult) As DialogStep
        Return New DialogStep With {.Matches = Function(f) f.GetType().Name = "MessageBoxForm", .Act = Sub(f) f.DialogResult = result}
    End Function

    Shared Function OnForm(Of T As Form)(act As Action(Of T), Optional again As Boolean = False) As DialogStep
        Return New DialogStep With {.Matches = Function(f) TypeOf f Is T AndAlso f.Enabled, .Act = Sub(f) act(CType(f, T)), .Again = again}
    End Function

    ''' <summary>Cancels a file dialog (its Cancel button).</summary>
    Shared Function CancelFileDialog() As DialogStep
        Return New DialogStep With {.Matches = Function(f) f.GetType().Name = "DialogForm", .Act = Sub(f) ClickCancel(f)}
    End Function

    Private Shared Function ClickCancel(c As Control) As Boolean
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text = "Cancel" Then
                CType(child, Button).PerformClick()
                Return True
            End If
            If ClickCancel(child) Then Return True
        Next
        Return False
    End Function
End Class

''' <summary>
''' Answers the modal windows the program opens, in order, as a user would: a background thread
''' looks at the newest modal window and hands the next matching step to the UI thread. The texts
''' of the message boxes are kept. A window no step expects is closed after a while and reported.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As Queue(Of DialogStep)
    Private ReadOnly actedOn As New HashSet(Of Form)
    Private ReadOnly errors As New List(Of Exception)
    Private ReadOnly ui As New Control()
    Private ReadOnly poller As Thread
    Private stopping As Boolean
    Private unexpectedSince As DateTime = DateTime.MaxValue

    Sub New(ParamArray answers As DialogStep())
        steps = New Queue(Of DialogStep)(answers)
        ui.CreateControl()
        Dim handle = ui.Handle
        For Each open As Form In Application.OpenForms
            actedOn.Add(open)
        Next
        poller = New Thread(AddressOf Poll) With {.IsBackground = True}
        poller.Start()
    End Sub

    Private Sub Poll()
        While Not stopping
            Thread.Sleep(150)
            Try
                If Not stopping Then ui.Invoke(New Action(AddressOf LookOnce))
            Catch ex As Exception
            End Try
        End While
    End Sub

    Private Sub LookOnce()
        Dim top As Form = Nothing
        For Each open As Form In Application.OpenForms
            If open.Visible AndAlso open.Modal Then top = open
        Next
        If top Is Nothing Then Return
        Dim nextStep As DialogStep = If(steps.Count > 0, steps.Peek(), Nothing)
        If nextStep IsNot Nothing AndAlso (nextStep.Again OrElse Not actedOn.Contains(top)) AndAlso nextStep.Matches(top) Then
            steps.Dequeue()
            actedOn.Add(top)
            unexpectedSince = DateTime.MaxValue
            If top.GetType().Name = "MessageBoxForm" Then Messages.Add(MessageText(top))
            Dim target As Form = top
            top.BeginInvoke(New Action(Sub()
                                           Try
                                               nextStep.Act(target)
                                           Catch ex As Exception
                                               errors.Add(ex)
                                               ' A failed step closes its window, so the program goes on and the test ends.
                                               If target.Visible Then target.DialogResult = DialogResult.Cancel
                                           End Try
                                       End Sub))
        ElseIf Not actedOn.Contains(top) Then
            If unexpectedSince = DateTime.MaxValue Then unexpectedSince = DateTime.Now
            If (DateTime.Now - unexpectedSince).TotalSeconds > 10 Then
                errors.Add(New Exception("Unexpected window: " & top.GetType().Name & " " & MessageText(top) & " steps left " & steps.Count & " seen " & String.Join("|", Messages)))
                actedOn.Add(top)
                top.DialogResult = DialogResult.Cancel
            End If
        End If
    End Sub

    Private Shared Function MessageText(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function

    ''' <summary>Lets the UI run until every step was taken and the condition holds.</summary>
    Sub WaitDone(Optional condition As Func(Of Boolean) = Nothing)
        Dim limit = DateTime.Now.AddSeconds(60)
        While (steps.Count > 0 OrElse (condition IsNot Nothing AndAlso Not condition())) AndAlso errors.Count = 0
            If DateTime.Now > limit Then Throw New TimeoutException($"{steps.Count} dialog step(s) left")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        If errors.Count > 0 Then Throw New Exception(errors(0).Message, errors(0))
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        stopping = True
        While Not poller.Join(20)
            Application.DoEvents()
        End While
        ui.Dispose()
        If errors.Count > 0 Then Throw New Exception(errors(0).Message, errors(0))
    End Sub
End Class
