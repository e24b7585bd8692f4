Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs every test's window code on one thread, as the program has one UI thread, and raises the
''' clicks that a user would give.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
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
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs body on the main window as the program makes it (My.Forms' MainForm), shown, and lets
    ''' that window go afterwards.
    ''' </summary>
    Public Sub WithMainForm(ByVal body As Action(Of MainForm))
        Run(Sub()
                Dim form = Global.___zalroto.My.MyProject.Forms.MainForm
                form.Show()
                Try
                    body(form)
                Finally
                    Global.___zalroto.My.MyProject.Forms.MainForm = Nothing
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Raises a control's click as a mouse click would; a LinkLabel gets LinkClicked.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        Dim link = TryCast(control, LinkLabel)
        If link Is Nothing Then
            CallHidden(control, "OnClick", EventArgs.Empty)
        Else
            CallHidden(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
        End If
    End Sub

    Public Function CallHidden(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>
    ''' Once the next ChoiceForm is up, clicks the control that pick names on it.
    ''' </summary>
    Public Sub AnswerChoice(ByVal pick As Func(Of ChoiceForm, Control))
        Dim poll As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  Dim dialog = Application.OpenForms.OfType(Of ChoiceForm)().FirstOrDefault()
                                  If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                  poll.Dispose()
                                  Click(pick(dialog))
                              End Sub
        poll.Start()
    End Sub
End Module
