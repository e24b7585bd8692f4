Imports System.Management
Imports NicerProgressbar

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the four repair commands strictly one after another and returns only when all have
    ''' exited, one has run past its limit, or an exception is thrown. Each step may take up to
    ''' 120000 ms, so the call can block for about 480000 ms (8 minutes) in the worst case.
    ''' </summary>
    Private Sub RunRepair(Optional ByVal o As Boolean = True)
        ' RefreshTimer is stopped and PollTimer started for the duration of the run. Every exit
        ' path stops PollTimer again and restarts RefreshTimer only when _isFixRunning is set.
        TimerHelper.Invoke(RefreshTimer, TimerHelper.StopTimer)
        TimerHelper.Invoke(PollTimer, TimerHelper.StartTimer)

        ' _isAnimating stays true while commands run. Every exit path, including the catch blocks
        ' and the final fall-through, sets it back to false.
        _isAnimating = True
        Try
            RepairProgressBar.SetProgress(0, False)
            LabelHelper.Invoke(TitleLabel2, TextResources.StartingTitleText, LabelHelper.SetText)
            ' The limit applies to each step on its own, not to the whole run, because the
            ' stopwatch is reset before every step. 120000 ms is two minutes.
            Dim timeout As Integer = 120000

            ' Step 1
            Dim step1Process As Process = ProcessFactory.Invoke(ProcessFactory.NewProcess)
            ' One stopwatch is shared by all four steps. Each later step resets and restarts it.
            Dim sw As Stopwatch = StopwatchFactory.Invoke(StopwatchFactory.NewStopwatch)
            TimerHelper.Invoke(sw, TimerHelper.StartStopwatch)
            ' Progress rises by 20 at the start of each step (20, 40, 60, 80) and reaches 100 only
            ' after the fourth command exits. Any error puts it back to 0.
            RepairProgressBar.SetProgress(20, False)
            LabelHelper.Invoke(TitleLabel2, TextResources.WorkingTitleText, LabelHelper.SetText)
            ' The file name and arguments go on this step's own start info before Start, which
            ' uses them.
            LabelHelper.Invoke(StartInfoFactory.Invoke(step1Process, StartInfoFactory.GetStartInfo), StringTable.Decode("VO\PQYVX"), LabelHelper.SetFileName)
            LabelHelper.Invoke(StartInfoFactory.Invoke(step1Process, StartInfoFactory.GetStartInfo), StringTable.Decode(ChrW(16) & "MZSZ^LZ"), LabelHelper.SetArguments)
            ' The command runs with no visible window, so a stuck step shows only as stalled
            ' progress until the limit is hit.
            WindowStyleHelper.Invoke(StartInfoFactory.Invoke(step1Process, StartInfoFactory.GetStartInfo), ProcessWindowStyle.Hidden, WindowStyleHelper.SetWindowStyle)
            ProcessHelper.Invoke(step1Process, ProcessHelper.StartProcess)

            ' The exit state is polled in a busy loop with no wait between checks. The elapsed
            ' time is compared on every pass.
            Do While Not ProcessHelper.Invoke(step1Process, ProcessHelper.HasExited)
                ' The limit is exceeded only when elapsed time is strictly greater than the
                ' timeout, so exactly 120000 ms still counts as within it.
                If StopwatchHelper.Invoke(sw, StopwatchHelper.ElapsedMilliseconds) > timeout Then
                    ' If the kill itself throws, for example because the process ended between the
                    ' check and the kill, the catch below shows the same error state. A timed-out
                    ' step therefore always ends the run as an error.
                    Try
                        TimerHelper.Invoke(step1Process, TimerHelper.KillProcess)
                        RepairProgressBar.SetProgress(0, False)
                        LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                        LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                        ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                        TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                        ' The tray state after the run depends on _isFixRunning, not on the
                        ' result. RefreshTimer restarts with _okIcon when it is set, otherwise the
                        ' icon becomes _pausedIcon, even after an error.
                        If _isFixRunning Then
                            TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                            TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                        Else
                            TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                        End If
                        _isAnimating = False
                        ' When _closingHandled is set, a close request is finished here after the
                        ' run ends. The flag is cleared first so this branch runs once.
                        ' _exitRequested is set before Close so it is already true while the
                        ' closing events raised by Close run.
                        If _closingHandled Then
                            _closingHandled = False
                            _exitRequested = True
                            Me.Close()
                        End If
                        Return
                    Catch ex As Exception
                        RepairProgressBar.SetProgress(0, False)
                        LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                        LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                        ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                        TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                        If _isFixRunning Then
                            TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                            TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                        Else
                            TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                        End If
                        _isAnimating = False
                        If _closingHandled Then
                            _closingHandled = False
                            _exitRequested = True
                            Me.Close()
                        End If
                        Return
                    End Try
                End If
                StatusTag.Invoke(StatusTag.DoEvents)
            Loop

            ' The loop above ends only once the process has exited, so this check holds. The exit
            ' code is never read, so a command that fails but exits still lets the next step
            ' start.
            If ProcessHelper.Invoke(step1Process, ProcessHelper.HasExited) Then
                step1Process.Dispose()
                ' Step 2
                Dim step2Process As Process = ProcessFactory.Invoke(ProcessFactory.NewProcess)
                ' The stopwatch is reset before the restart so this step gets its own full two
                ' minutes.
                TimerHelper.Invoke(sw, TimerHelper.ResetStopwatch)
                TimerHelper.Invoke(sw, TimerHelper.StartStopwatch)
                RepairProgressBar.SetProgress(40, False)
                LabelHelper.Invoke(TitleLabel2, TextResources.WorkingTitleText, LabelHelper.SetText)
                LabelHelper.Invoke(StartInfoFactory.Invoke(step2Process, StartInfoFactory.GetStartInfo), StringTable.Decode("VO\PQYVX"), LabelHelper.SetFileName)
                LabelHelper.Invoke(StartInfoFactory.Invoke(step2Process, StartInfoFactory.GetStartInfo), StringTable.Decode(ChrW(16) & "MZQZH"), LabelHelper.SetArguments)
                WindowStyleHelper.Invoke(StartInfoFactory.Invoke(step2Process, StartInfoFactory.GetStartInfo), ProcessWindowStyle.Hidden, WindowStyleHelper.SetWindowStyle)
                ProcessHelper.Invoke(step2Process, ProcessHelper.StartProcess)

                Do While Not ProcessHelper.Invoke(step2Process, ProcessHelper.HasExited)
                    If StopwatchHelper.Invoke(sw, StopwatchHelper.ElapsedMilliseconds) > timeout Then
                        Try
                            TimerHelper.Invoke(step2Process, TimerHelper.KillProcess)
                            RepairProgressBar.SetProgress(0, False)
                            LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                            LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                            ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                            TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                            If _isFixRunning Then
                                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                            Else
                                TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                            End If
                            _isAnimating = False
                            If _closingHandled Then
                                _closingHandled = False
                                _exitRequested = True
                                Me.Close()
                            End If
                            Return
                        Catch ex As Exception
                            RepairProgressBar.SetProgress(0, False)
                            LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                            LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                            ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                            TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                            If _isFixRunning Then
                                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                            Else
                                TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                            End If
                            _isAnimating = False
                            If _closingHandled Then
                                _closingHandled = False
                                _exitRequested = True
                                Me.Close()
                            End If
                            Return
                        End Try
                    End If
                    StatusTag.Invoke(StatusTag.DoEvents)
                Loop

                ' As with step 1, only exit is checked, not success.
                If ProcessHelper.Invoke(step2Process, ProcessHelper.HasExited) Then
                    step2Process.Dispose()
                    ' Step 3
                    Dim step3Process As Process = ProcessFactory.Invoke(ProcessFactory.NewProcess)
                    TimerHelper.Invoke(sw, TimerHelper.ResetStopwatch)
                    TimerHelper.Invoke(sw, TimerHelper.StartStopwatch)
                    RepairProgressBar.SetProgress(60, False)
                    LabelHelper.Invoke(TitleLabel2, TextResources.WorkingTitleText, LabelHelper.SetText)
                    ' Steps 3 and 4 run a different executable from steps 1 and 2. Each pair uses
                    ' the same decoded file name.
                    LabelHelper.Invoke(StartInfoFactory.Invoke(step3Process, StartInfoFactory.GetStartInfo), StringTable.Decode("QZKLW"), LabelHelper.SetFileName)
                    LabelHelper.Invoke(StartInfoFactory.Invoke(step3Process, StartInfoFactory.GetStartInfo), StringTable.Decode("HVQLP\T" & ChrW(31) & "MZLZK" & ChrW(31) & "\^K^SPX"), LabelHelper.SetArguments)
                    WindowStyleHelper.Invoke(StartInfoFactory.Invoke(step3Process, StartInfoFactory.GetStartInfo), ProcessWindowStyle.Hidden, WindowStyleHelper.SetWindowStyle)
                    ProcessHelper.Invoke(step3Process, ProcessHelper.StartProcess)

                    Do While Not ProcessHelper.Invoke(step3Process, ProcessHelper.HasExited)
                        If StopwatchHelper.Invoke(sw, StopwatchHelper.ElapsedMilliseconds) > timeout Then
                            Try
                                TimerHelper.Invoke(step3Process, TimerHelper.KillProcess)
                                RepairProgressBar.SetProgress(0, False)
                                LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                                LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                                ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                                TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                                If _isFixRunning Then
                                    TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                    TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                                Else
                                    TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                                End If
                                _isAnimating = False
                                If _closingHandled Then
                                    _closingHandled = False
                                    _exitRequested = True
                                    Me.Close()
                                End If
                                Return
                            Catch ex As Exception
                                RepairProgressBar.SetProgress(0, False)
                                LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                                LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                                ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                                TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                                If _isFixRunning Then
                                    TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                    TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                                Else
                                    TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                                End If
                                _isAnimating = False
                                If _closingHandled Then
                                    _closingHandled = False
                                    _exitRequested = True
                                    Me.Close()
                                End If
                                Return
                            End Try
                        End If
                        StatusTag.Invoke(StatusTag.DoEvents)
                    Loop

                    ' Exit is the only condition checked before step 4 starts.
                    If ProcessHelper.Invoke(step3Process, ProcessHelper.HasExited) Then
                        step3Process.Dispose()
                        ' Step 4
                        Dim step4Process As Process = ProcessFactory.Invoke(ProcessFactory.NewProcess)
                        TimerHelper.Invoke(sw, TimerHelper.ResetStopwatch)
                        TimerHelper.Invoke(sw, TimerHelper.StartStopwatch)
                        RepairProgressBar.SetProgress(80, False)
                        LabelHelper.Invoke(TitleLabel2, TextResources.WorkingTitleText, LabelHelper.SetText)
                        LabelHelper.Invoke(StartInfoFactory.Invoke(step4Process, StartInfoFactory.GetStartInfo), StringTable.Decode("QZKLW"), LabelHelper.SetFileName)
                        LabelHelper.Invoke(StartInfoFactory.Invoke(step4Process, StartInfoFactory.GetStartInfo), StringTable.Decode("VQK" & ChrW(31) & "VO" & ChrW(31) & "MZLZK" & ChrW(17) & "SPX"), LabelHelper.SetArguments)
                        WindowStyleHelper.Invoke(StartInfoFactory.Invoke(step4Process, StartInfoFactory.GetStartInfo), ProcessWindowStyle.Hidden, WindowStyleHelper.SetWindowStyle)
                        ProcessHelper.Invoke(step4Process, ProcessHelper.StartProcess)

                        Do While Not ProcessHelper.Invoke(step4Process, ProcessHelper.HasExited)
                            If StopwatchHelper.Invoke(sw, StopwatchHelper.ElapsedMilliseconds) > timeout Then
                                Try
                                    TimerHelper.Invoke(step4Process, TimerHelper.KillProcess)
                                    RepairProgressBar.SetProgress(0, False)
                                    LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                                    LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                                    ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                                    TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                                    If _isFixRunning Then
                                        TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                        TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                                    Else
                                        TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                                    End If
                                    _isAnimating = False
                                    If _closingHandled Then
                                        _closingHandled = False
                                        _exitRequested = True
                                        Me.Close()
                                    End If
                                    Return
                                Catch ex As Exception
                                    RepairProgressBar.SetProgress(0, False)
                                    LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
                                    LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
                                    ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
                                    TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                                    If _isFixRunning Then
                                        TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                        TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                                    Else
                                        TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                                    End If
                                    _isAnimating = False
                                    If _closingHandled Then
                                        _closingHandled = False
                                        _exitRequested = True
                                        Me.Close()
                                    End If
                                    Return
                                End Try
                            End If
                            StatusTag.Invoke(StatusTag.DoEvents)
                        Loop

                        ' Success is reported only after all four commands have exited within
                        ' their limits. None of their exit codes affects this.
                        If ProcessHelper.Invoke(step4Process, ProcessHelper.HasExited) Then
                            step4Process.Dispose()
                            ' All steps done
                            RepairProgressBar.SetProgress(100, False)
                            LabelHelper.Invoke(TitleLabel2, TextResources.SuccessTitleText, LabelHelper.SetText)
                            LabelHelper.Invoke(PathLabel, TextResources.SuccessDetailText, LabelHelper.SetText)
                            ' The success state uses the refresh image, and the error paths use
                            ' icon_monitor_error.
                            ContentPanel.BackgroundImage = My.Resources.icon_monitor_refresh
                            TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
                            If _isFixRunning Then
                                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                                TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
                            Else
                                TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
                            End If
                            _isAnimating = False
                            If _closingHandled Then
                                _closingHandled = False
                                _exitRequested = True
                                Me.Close()
                            End If
                            Return
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception raised while creating, configuring or starting a process, or while
            ' updating the window, ends the whole run here in the error state. Steps after the
            ' failing one never start.
            RepairProgressBar.SetProgress(0, False)
            LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
            LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
            ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
            TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
            If _isFixRunning Then
                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
            Else
                TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
            End If
            _isAnimating = False
            If _closingHandled Then
                _closingHandled = False
                _exitRequested = True
                Me.Close()
            End If
            Return
        End Try

        ' This is reached only when one of the exit checks after a loop comes out false, so the
        ' run is reported as an error.
        RepairProgressBar.SetProgress(0, False)
        LabelHelper.Invoke(TitleLabel2, TextResources.ErrorTitleText, LabelHelper.SetText)
        LabelHelper.Invoke(PathLabel, TextResources.ErrorDetailText, LabelHelper.SetText)
        ContentPanel.BackgroundImage = My.Resources.icon_monitor_error
        TimerHelper.Invoke(PollTimer, TimerHelper.StopTimer)
        If _isFixRunning Then
            TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
            TrayIconHelper.Invoke(TrayIcon, _okIcon, TrayIconHelper.SetIcon)
        Else
            TrayIconHelper.Invoke(TrayIcon, _pausedIcon, TrayIconHelper.SetIcon)
        End If
        _isAnimating = False
        If _closingHandled Then
            _closingHandled = False
            _exitRequested = True
            Me.Close()
            ' Without a pending close the method reaches the end anyway, so this Return only
            ' matters inside the branch.
            Return
        End If
    End Sub

End Class
