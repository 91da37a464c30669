Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

' Test helpers. All UI work runs on one thread, as in the program: the default form instances
' (My.Forms) belong to the thread that made them. The modal dialogs (MsgBox, InputBox, the file
' dialog) that open meanwhile are answered by a timer, so no test waits on one.
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)()
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each item In Work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs the action on the UI thread. Each modal dialog that opens meanwhile gets the next
    ''' reply: a MsgBoxResult for a message box, a String for an InputBox or a file dialog (typed
    ''' in and confirmed). A dialog with no reply left is cancelled. Returns the dialogs' texts.
    ''' </summary>
    Function Run(action As Action, ParamArray replies As Object()) As List(Of String)
        Dim shown As New List(Of String)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Dim pending As New Queue(Of Object)(replies)
                         Dim answered As New HashSet(Of Form)
                         Dim timer As New Windows.Forms.Timer With {.Interval = 30}
                         AddHandler timer.Tick, Sub()
                                                    For Each dialog In Application.OpenForms.Cast(Of Form)().ToList()
                                                        If dialog.Modal AndAlso dialog.Visible AndAlso answered.Add(dialog) Then
                                                            shown.Add(DialogText(dialog))
                                                            Reply(dialog, If(pending.Count > 0, pending.Dequeue(), Nothing))
                                                        End If
                                                    Next
                                                End Sub
                         timer.Start()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             timer.Dispose()
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        failure?.Throw()
        Return shown
    End Function

    ' Pumps messages for the given time, so that timers and the player's clock run.
    Sub Wait(milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        Do While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Raises a control's event as the user's action would, through its protected On... method.
    Sub Raise(control As Object, onMethod As String, e As EventArgs)
        control.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(control, {e})
    End Sub

    Private Function DialogText(dialog As Form) As String
        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If message IsNot Nothing Then Return CStr(message.GetValue(dialog))
        Return String.Join(" ", AllControls(dialog).OfType(Of Label)().Select(Function(l) l.Text))
    End Function

    Private Sub Reply(dialog As Form, answer As Object)
        If TypeOf answer Is MsgBoxResult Then
            dialog.DialogResult = CType(answer, DialogResult)
        ElseIf TypeOf answer Is String Then
            Dim box = AllControls(dialog).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList))
            box.Text = CStr(answer)
            AllControls(dialog).OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text = "Open").PerformClick()
        Else
            dialog.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandchild In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function
End Module
