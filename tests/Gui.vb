Imports System.Reflection
Imports System.Runtime.ExceptionServices

' The forms share one message loop, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Answers the modal forms that a test's action shows, from within the loops that show them.</summary>
Friend Module Gui

    Private _failure As Exception
    Private ReadOnly _timers As New List(Of Timer)

    ''' <summary>Calls the answer on the first visible form that the test picks, once it is shown.</summary>
    Friend Sub WhenShown(ByVal pick As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        _timers.Add(timer)
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(form) form.Visible AndAlso pick(form))
                If shown Is Nothing Then Return
                timer.Stop()
                Try
                    answer(shown)
                Catch ex As Exception
                    Fail(ex)
                End Try
            End Sub
        timer.Start()
    End Sub

    Friend Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        WhenShown(Function(form) TypeOf form Is T, Sub(form) answer(CType(form, T)))
    End Sub

    ''' <summary>Answers the next message box with the button, after telling the test, if it asks, that it was shown.</summary>
    Friend Sub AnswerMessage(ByVal button As DialogResult, Optional ByVal shown As Action = Nothing)
        WhenShown(Function(form) form.GetType().Name = "MessageBoxForm",
                  Sub(form)
                      If shown IsNot Nothing Then shown()
                      form.DialogResult = button
                  End Sub)
    End Sub

    ''' <summary>Runs the action and rethrows what failed in it or in the answers; a form left open fails it.</summary>
    Friend Sub Run(ByVal action As Action)
        _failure = Nothing
        Dim watchdog As New Timer With {.Interval = 30000}
        _timers.Add(watchdog)
        AddHandler watchdog.Tick, Sub() Fail(New TimeoutException("A form was left open."))
        Dim onException As Threading.ThreadExceptionEventHandler = Sub(sender, e) Fail(e.Exception)
        AddHandler Application.ThreadException, onException
        watchdog.Start()
        Try
            action()
        Finally
            RemoveHandler Application.ThreadException, onException
            _timers.ForEach(Sub(timer) timer.Dispose())
            _timers.Clear()
        End Try
        If _failure IsNot Nothing Then ExceptionDispatchInfo.Capture(_failure).Throw()
    End Sub

    ''' <summary>Keeps the first failure and closes the modal forms, so that the action ends.</summary>
    Private Sub Fail(ByVal failure As Exception)
        _failure = If(_failure, failure)
        For Each form As Form In Application.OpenForms.Cast(Of Form)().Where(Function(open) open.Modal).ToList()
            form.Close()
        Next
    End Sub

    ''' <summary>Clicks the link as a user does.</summary>
    Friend Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Each item of the list as its text and sub-items, joined by "|".</summary>
    Friend Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(cell) cell.Text))).ToArray()
    End Function

End Module
