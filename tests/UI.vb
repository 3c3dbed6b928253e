Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Runs test bodies on one long-lived UI thread, as the program's own forms expect, and answers
''' the modal dialogs (message boxes and ShowDialog forms) the code opens on the way.
''' </summary>
Public Module UI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private uiThread As Thread

    ' Texts of the message boxes answered during the current Run.
    Public ReadOnly Messages As New List(Of String)
    ' The first failure inside a dialog answer, or a dialog nothing was queued for.
    Private dialogFailure As Exception
    Private unanswered As New Dictionary(Of Form, Integer)
    ' How the next dialogs are answered, in order: a DialogResult for a message box, an
    ' Action(Of Form) for any other modal form. A message box with nothing queued gets OK. An
    ' action ends a modal form by clicking its button or setting its DialogResult (Close does not
    ' end a modal form under Mono).
    Private ReadOnly Answers As New Queue(Of Object)

    Public Sub Answer(ParamArray replies() As Object)
        For Each reply In replies
            Answers.Enqueue(reply)
        Next
    End Sub

    ' Runs body on the UI thread and waits for it; an exception in it fails the calling test.
    Public Sub Run(body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each item In Work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Using finished As New ManualResetEventSlim
            Work.Add(Sub()
                         Messages.Clear()
                         Answers.Clear()
                         unanswered.Clear()
                         dialogFailure = Nothing
                         Dim ticker As New Windows.Forms.Timer With {.Interval = 200}
                         AddHandler ticker.Tick, AddressOf AnswerDialogs
                         ticker.Start()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             If failure Is Nothing Then failure = dialogFailure
                             ticker.Dispose()
                             finished.Set()
                         End Try
                     End Sub)
            finished.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' An answer for a modal form: the steps run after the answer returns, inside the form's own
    ' modal loop, so the message boxes they open are answered in turn.
    Public Function Steps(Of T As Form)(body As Action(Of T)) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(New Action(Sub() body(CType(f, T))))
    End Function

    ' Lets the UI thread process its messages for the given time, e.g. while a worker thread runs.
    Public Sub Pump(milliseconds As Integer)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ' Dialogs whose answer is running; an answer may open a further dialog, which is answered
    ' from the nested message loop.
    Private ReadOnly busy As New HashSet(Of Form)

    ' Answers the topmost modal dialog only: a dialog opened by another one comes first.
    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        Dim frm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If frm Is Nothing OrElse busy.Contains(frm) Then Exit Sub
        busy.Add(frm)
        Try
            If frm.GetType().Name = "MessageBoxForm" Then
                Messages.Add(MessageText(frm))
                Dim reply As DialogResult = DialogResult.OK
                If Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is DialogResult Then reply = CType(Answers.Dequeue(), DialogResult)
                frm.DialogResult = reply
            ElseIf Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is Action(Of Form) Then
                Try
                    CType(Answers.Dequeue(), Action(Of Form))(frm)
                Catch ex As Exception
                    If dialogFailure Is Nothing Then dialogFailure = ex
                    frm.DialogResult = DialogResult.Cancel
                End Try
            Else
                ' A dialog nobody answers (an error dialog, a form not expected) is closed after
                ' about five seconds and fails the test.
                unanswered(frm) = If(unanswered.ContainsKey(frm), unanswered(frm), 0) + 1
                If unanswered(frm) > 25 Then
                    If dialogFailure Is Nothing Then dialogFailure = New Exception("Unanswered dialog " & frm.GetType().Name & ": " & frm.Text)
                    frm.DialogResult = DialogResult.Cancel
                End If
            End If
        Finally
            busy.Remove(frm)
        End Try
    End Sub

    ' Mono's message box keeps its text in a private field.
    Private Function MessageText(frm As Form) As String
        Dim field = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If field Is Nothing Then Return frm.Text
        Return CStr(field.GetValue(frm))
    End Function
End Module
