''' <summary>
''' Each helper below holds its operations as Shared delegates; a call hands the target, and the
''' value where there is one, to the operation and returns what it gives.
''' </summary>
Public MustInherit Class CallHelper
    Public Shared Sub Invoke(ByVal operation As Action)
        operation()
    End Sub

    Public Shared Function Invoke(Of TResult)(ByVal operation As Func(Of TResult)) As TResult
        Return operation()
    End Function

    Public Shared Sub Invoke(Of T)(ByVal target As T, ByVal operation As Action(Of T))
        operation(target)
    End Sub

    Public Shared Function Invoke(Of T, TResult)(ByVal target As T, ByVal operation As Func(Of T, TResult)) As TResult
        Return operation(target)
    End Function

    Public Shared Sub Invoke(Of T, TValue)(ByVal target As T, ByVal value As TValue, ByVal operation As Action(Of T, TValue))
        operation(target, value)
    End Sub
End Class

Friend NotInheritable Class CloseReasonHelper
    Inherits CallHelper
    Public Shared GetCloseReason As Func(Of FormClosingEventArgs, CloseReason) = Function(e) e.CloseReason
End Class

Friend NotInheritable Class CloseDialogHelper
    Inherits CallHelper
    Public Shared SetVisible As Action(Of NotifyIcon, Boolean) = Sub(icon, visible) icon.Visible = visible
    Public Shared SetCancel As Action(Of FormClosingEventArgs, Boolean) = Sub(e, cancel) e.Cancel = cancel
End Class

Friend NotInheritable Class TextBinder
    Inherits CallHelper
    Public Shared SetLinkText As Action(Of LinkLabel, String) = Sub(link, text) link.Text = text
    Public Shared SetMenuItemText As Action(Of ToolStripMenuItem, String) = Sub(item, text) item.Text = text
End Class

Friend NotInheritable Class ComponentBinder
    Inherits CallHelper
    Public Shared PerformClick As Action(Of ToolStripMenuItem) = Sub(item) item.PerformClick()
End Class

Friend NotInheritable Class MouseButtonHelper
    Inherits CallHelper
    Public Shared GetButton As Func(Of MouseEventArgs, MouseButtons) = Function(e) e.Button
End Class

Friend NotInheritable Class TimerHelper
    Inherits CallHelper
    Public Shared StopTimer As Action(Of Timer) = Sub(timer) timer.Stop()
    Public Shared StartTimer As Action(Of Timer) = Sub(timer) timer.Start()
    Public Shared StartStopwatch As Action(Of Stopwatch) = Sub(watch) watch.Start()
    Public Shared ResetStopwatch As Action(Of Stopwatch) = Sub(watch) watch.Reset()
    Public Shared KillProcess As Action(Of Process) = Sub(process) process.Kill()
End Class

Friend NotInheritable Class LabelHelper
    Inherits CallHelper
    Public Shared SetText As Action(Of Label, String) = Sub(label, text) label.Text = text
    Public Shared SetFileName As Action(Of ProcessStartInfo, String) = Sub(info, fileName) info.FileName = fileName
    Public Shared SetArguments As Action(Of ProcessStartInfo, String) = Sub(info, arguments) info.Arguments = arguments
End Class

Friend NotInheritable Class ProcessFactory
    Inherits CallHelper
    Public Shared NewProcess As Func(Of Process) = Function() New Process()
End Class

Friend NotInheritable Class StopwatchFactory
    Inherits CallHelper
    Public Shared NewStopwatch As Func(Of Stopwatch) = Function() New Stopwatch()
End Class

Friend NotInheritable Class StartInfoFactory
    Inherits CallHelper
    Public Shared GetStartInfo As Func(Of Process, ProcessStartInfo) = Function(process) process.StartInfo
End Class

Friend NotInheritable Class WindowStyleHelper
    Inherits CallHelper
    Public Shared SetWindowStyle As Action(Of ProcessStartInfo, ProcessWindowStyle) = Sub(info, style) info.WindowStyle = style
End Class

Friend NotInheritable Class ProcessHelper
    Inherits CallHelper
    Public Shared StartProcess As Func(Of Process, Boolean) = Function(process) process.Start()
    Public Shared HasExited As Func(Of Process, Boolean) = Function(process) process.HasExited
End Class

Friend NotInheritable Class StopwatchHelper
    Inherits CallHelper
    Public Shared ElapsedMilliseconds As Func(Of Stopwatch, Long) = Function(watch) watch.ElapsedMilliseconds
End Class

Friend NotInheritable Class TrayIconHelper
    Inherits CallHelper
    Public Shared SetIcon As Action(Of NotifyIcon, Icon) = Sub(icon, image) icon.Icon = image
End Class

''' <summary>
''' DoEvents lets the window handle its waiting messages, so it keeps answering while a repair
''' step runs.
''' </summary>
Friend NotInheritable Class StatusTag
    Inherits CallHelper
    Public Shared DoEvents As Action = AddressOf Application.DoEvents
End Class
