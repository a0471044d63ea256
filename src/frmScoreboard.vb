''' <summary>
''' Main scoreboard window, which switches between a scoreboard panel and an injury panel and keeps
''' the matching panels on frmController in step. Load sets up registration, registers the option
''' defaults in SBOptions, reads saved options, restores or picks the window layout, and then
''' prepares the scoreboard control. Shown displays the splash, applies options again and starts
''' tmrReg, whose ticks run periodic registration checks. Key handling maps fixed function keys and
''' user-assignable option keys to scoreboard actions. ApplyOptions is the shared point that pushes
''' the current SBOptions values into both panels, the controller window and the buzzer sound.
''' </summary>
Friend Class frmScoreboard
    ''' <summary>
    ''' Stays Nothing until Load creates it after the options load, so FormClosed and the F11
    ''' handler depend on Load having reached that point.
    ''' </summary>
    Private m_oWindowState As MD.Common.WindowState
    Private Const cWindowName As String = "Scoreboard"
    ''' <summary>
    ''' Its SoundLocation is reset from the "Buzzer" sound option every time ApplyOptions runs.
    ''' </summary>
    Friend psBuzzer As New MD.Common.PlaySound
    Private m_InjuryShown As Boolean
    Friend Property InjuryShown() As Boolean
        Get
            Return m_InjuryShown
        End Get
        Set(ByVal value As Boolean)
            m_InjuryShown = value
            ' The setter reapplies the layout even when the value does not change. Each branch
            ' shows one panel on both forms, gives it focus and stops the running timers of the
            ' panel being hidden, so a hidden clock does not keep counting.
            Select Case m_InjuryShown
                Case False

                    ' The order of these lines is mirrored in the True branch: visibility is
                    ' changed on both forms first, then focus is moved, then the other panel's
                    ' timers are stopped.
                    ScoreboardControl.Visible = True
                    InjuryControl.Visible = False
                    frmController.ScoreboardController.Visible = True
                    frmController.InjuryController.Visible = False
                    ScoreboardControl.Focus()
                    frmController.ScoreboardController.Focus()
                    With InjuryControl
                        .hBloodH.Running = False
                        .hBloodV.Running = False
                        .hInjuryH.Running = False
                        .hInjuryV.Running = False
                        .hRecoveryH.Running = False
                        .hRecoveryV.Running = False
                    End With

                Case True
                    ScoreboardControl.Visible = False
                    InjuryControl.Visible = True
                    frmController.ScoreboardController.Visible = False
                    frmController.InjuryController.Visible = True
                    InjuryControl.Focus()
                    frmController.InjuryController.Focus()
                    ' Stops the period clock and the advantage timekeeper while injury timing is
                    ' on screen.
                    With ScoreboardControl
                        .hPeriodTime.Running = False
                        .tkAdvantage.Running = False
                    End With
            End Select
        End Set
    End Property

    Private Sub frmScoreboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Guards against a close that happens before Load assigned the window state, for example
        ' when registration verification ends the program early.
        If Not m_oWindowState Is Nothing Then
            m_oWindowState.Save()
        End If
    End Sub

    Private Sub frmScoreboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseScoreboard(e)
    End Sub
    ''' <summary>
    ''' The check on ApplicationExitCall matters because Application.Exit raises FormClosing again
    ''' with that reason. Without it, answering Yes would show the prompt a second time.
    ''' DefaultButton2 makes No the default answer, so pressing Enter keeps the scoreboard open.
    ''' </summary>
    Friend Sub CloseScoreboard(ByRef e As System.Windows.Forms.FormClosingEventArgs)
        If e.CloseReason <> System.Windows.Forms.CloseReason.ApplicationExitCall Then
            If MsgBox("Would you like to close the scoreboard?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Application.Exit()
            Else
                ' Cancelling the event passed ByRef keeps the form open.
                e.Cancel = True
            End If
        End If
    End Sub

    Friend Sub frmScoreboard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Cases are tested in order, so the fixed F1, F2 and F11 cases come before the option
        ' keys. DisallowedKeys keeps those function keys from being assigned as option keys, so
        ' they cannot shadow one another.
        Select Case e.KeyCode
            Case Keys.F1
                ScoreboardControl.ShowHelp()
            Case Keys.F2
                ScoreboardControl.ShowOptions()
            Case Keys.F11
                m_oWindowState.FlipFullScreen()

            Case SBOptions.Key("Buzzer")
                ScoreboardControl.BuzzerStart()
            Case SBOptions.Key("ShowHideInjury")
                InjuryShown = Not InjuryShown
        End Select
        ' Tested separately from the Select, so Ctrl+Alt+Shift+R runs the registration check
        ' whatever the Select matched.
        If e.Control AndAlso e.Alt AndAlso e.Shift AndAlso e.KeyCode = Keys.R Then
            ShowRegDuringRun()
        End If

    End Sub
    Friend Sub frmScoreboard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            ' Together with BuzzerStart in KeyDown, this makes the buzzer sound only while its key
            ' is held down.
            Case SBOptions.Key("Buzzer")
                ScoreboardControl.BuzzerStop()
        End Select
    End Sub


    Private Sub frmScoreboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ScoreboardControl.RecordProps()

        MyReg.AddLowerProgramCode(1007)
        'Add Scoreboard and Control registraion codes (using the lower scoreboard code as the value)
        MyReg.AddSiteLicenseProgramCode(1039, 1, 1007)
        MyReg.AddSiteLicenseProgramCode(1040, 1, 1008)
        MyReg.TrialUnlimited()
        MyReg.HideSerialReg = False
        MyReg.RegisterNowURL = "http://www.vendor.example/register"
        MyReg.Icon = Me.Icon
        ' Application.Exit only starts shutdown, so End is needed to stop at once and keep the
        ' rest of Load from running.
        If MyReg.VerifyRegStartUp = MD.Registration.RegMain.VerifyRegReturn.Quit Then
            Application.Exit()
            End
        End If

        ' The disallowed keys are registered in the store before any key defaults are added or
        ' stored keys are loaded.
        DisallowedKeys(SBOptions)

        ' Each *Add call registers a named option with a starting value before LoadFromRegistry
        ' runs. The names are the keys that the rest of the program reads back through Key, Color,
        ' Text, Time and Sound.
        SBOptions.KeyAdd("StartStopClock", Keys.S)
        SBOptions.KeyAdd("ResetClock", Keys.R)
        SBOptions.KeyAdd("ResetMatch", Keys.M)
        SBOptions.KeyAdd("HomeScorePlus1", Keys.Q)
        SBOptions.KeyAdd("VisitorScorePlus1", Keys.W)
        SBOptions.KeyAdd("PeriodPlus1", Keys.P)
        SBOptions.KeyAdd("Buzzer", Keys.B)
        SBOptions.KeyAdd("BloodHome", Keys.Insert)
        SBOptions.KeyAdd("BloodVisitor", Keys.Delete)
        SBOptions.KeyAdd("InjuryHome", Keys.Home)
        SBOptions.KeyAdd("InjuryVisitor", Keys.End)
        SBOptions.KeyAdd("RecoveryHome", Keys.PageUp)
        SBOptions.KeyAdd("RecoveryVisitor", Keys.PageDown)
        SBOptions.KeyAdd("NoAdvantage", Keys.A)
        SBOptions.KeyAdd("ShowHideInjury", Keys.I)
        SBOptions.KeyAdd("GameClockSwitch", Keys.C)
        SBOptions.KeyAdd("TimeOut", Keys.Pause)
        SBOptions.ColorAdd("FormBackground", Color.FromArgb(64, 64, 64))
        SBOptions.ColorAdd("NumberBackground", Color.Black)
        SBOptions.ColorAdd("MatchNumber", Color.Orange)
        SBOptions.ColorAdd("ScoresHome", Color.Green)
        SBOptions.ColorAdd("ScoresVisitor", Color.Red)
        SBOptions.ColorAdd("Text", Color.White)
        SBOptions.ColorAdd("PeriodTime", Color.Yellow)
        SBOptions.ColorAdd("SelectedElement", Color.Orange)
        SBOptions.TextAdd("SelectedThicknes", 0)
        SBOptions.TextAdd("TeamNameHome", "Home Team")
        SBOptions.TextAdd("TeamNameVisitor", "Visitor Team")
        SBOptions.TextAdd("PlayerNameHome", "Home Contender")
        SBOptions.TextAdd("PlayerNameVisitor", "Visitor Contender")
        SBOptions.TextAdd("Match", "Match #")
        SBOptions.TextAdd("Period", "Period")
        SBOptions.TextAdd("Weight", "Weight")
        SBOptions.TextAdd("TimeAdvantage", "Time Advantage")
        SBOptions.TextAdd("BloodTime", "Blood Time")
        SBOptions.TextAdd("InjuryTime", "Injury Time")
        SBOptions.TextAdd("RecoveryTime", "Recovery Time")
        SBOptions.TextAdd("SaveWindowState", 1)
        SBOptions.TimeAdd("BloodTime", New TimeSpan(0, 5, 0))        'Time given for blood injury time
        SBOptions.TimeAdd("InjuryTime", New TimeSpan(0, 1, 30))      'Time given for nonblood injury time
        SBOptions.TimeAdd("RecoveryTime", New TimeSpan(0, 2, 0))     'Time given for recovery after nonblood injury
        SBOptions.ClockDirectionAdd("PeriodDirection", MD.Timing.TimeKeeper.CountDirectionEnum.Down)
        SBOptions.TextAdd("ShowControlScreen", 1)
        SBOptions.TextAdd("ShowHelpAfterSplash", 1)
        SBOptions.TimeAdd("PeriodLength1", New TimeSpan(0, 2, 0)) 'Time given for first period
        SBOptions.TimeAdd("PeriodLength2", New TimeSpan(0, 2, 0)) 'Time given for second period
        SBOptions.TimeAdd("PeriodLength3", New TimeSpan(0, 2, 0)) 'Time given for third period
        SBOptions.TimeAdd("PeriodLength4", New TimeSpan(0, 1, 0)) 'Time given for fourth period
        SBOptions.TimeAdd("PeriodLength5", New TimeSpan(0, 0, 30)) 'Time given for fifth period
        SBOptions.TimeAdd("PeriodLength6", New TimeSpan(0, 0, 30)) 'Time given for sixth period
        SBOptions.TimeAdd("PeriodLength7", New TimeSpan(0, 1, 0)) 'Time given for seventh period
        SBOptions.TimeAdd("PeriodLength8", New TimeSpan(0, 0, 30)) 'Time given for eigth period
        SBOptions.TimeAdd("PeriodLength9", New TimeSpan(0, 0, 30)) 'Time given for ninth period
        SBOptions.TimeAdd("TimeOutLength", New TimeSpan(0, 0, 30)) 'Time for time outs
        SBOptions.SoundAdd("EndOfPeriod", My.Application.Info.DirectoryPath & "\Buzzer.wav")
        SBOptions.SoundAdd("Buzzer", My.Application.Info.DirectoryPath & "\BuzzerLoop.wav")
        SBOptions.SoundAdd("EndOfTimeOut", My.Application.Info.DirectoryPath & "\Horn.wav")
        SBOptions.DigitTypeAdd("DigitType", MD.LED.LEDTypeEnum.Segments)
        SBOptions.LoadFromRegistry("Wrestling Collegiate Scoreboard")


        'Save and restore the scoreboard window size, position and state
        'Must be done after options are loaded because options contains the boolean that says whether or not window state save operations and enabled or disabled.
        m_oWindowState = New MD.Common.WindowState("Wrestling Collegiate Scoreboard", cWindowName, Me)
        ' bState stays False when window-state saving is off or when Load finds nothing to
        ' restore. In that case the layout is chosen from the options: with ShowControlScreen set
        ' to 0 the scoreboard is the only window and is maximized, otherwise it opens Normal.
        Dim bState As Boolean = False
        If Wrestling_Scoreboard_Pro.SaveWindowState Then
            bState = m_oWindowState.Load()
        End If

        If bState = False Then
            If Wrestling_Scoreboard_Pro.SBOptions.Text("ShowControlScreen") = 0 Then
                WindowState = FormWindowState.Maximized
            Else
                WindowState = FormWindowState.Normal
            End If
        End If

        ' When this program code needs an override, the control screen is forced off and the
        ' change is written back to the registry, so it carries over to later runs.
        If MyReg.ProgramCodeRequiresOverride(1008) Then
            SBOptions.Text("ShowControlScreen") = 0
            SBOptions.SaveToRegistry("Wrestling Collegiate Scoreboard")
        End If

        ' Options are applied before ResetMatch, after the control has been set up.
        ScoreboardControl.SetupControl()
        ApplyOptions()
        ScoreboardControl.ResetMatch()

    End Sub

    ''' <summary>
    ''' Called once from Load, before option keys are added, to build the set of keys that the store
    ''' will not accept as option keys.
    ''' </summary>
    Private Sub DisallowedKeys(ByVal SBOptionStore As MD.Options.OptionStore)
        SBOptionStore.KeyDisallow(Keys.Escape)
        SBOptionStore.KeyDisallow(Keys.F1)
        SBOptionStore.KeyDisallow(Keys.F2)
        SBOptionStore.KeyDisallow(Keys.F10)
        SBOptionStore.KeyDisallow(Keys.F11)
        SBOptionStore.KeyDisallow(Keys.Capital)
        SBOptionStore.KeyDisallow(Keys.Tab)
        SBOptionStore.KeyDisallow(Keys.Menu)
        SBOptionStore.KeyDisallow(Keys.Oemplus)
        SBOptionStore.KeyDisallow(Keys.OemMinus)
        SBOptionStore.KeyDisallow(Keys.Return)
        SBOptionStore.KeyDisallow(Keys.Subtract)
        SBOptionStore.KeyDisallow(Keys.Add)
        SBOptionStore.KeyDisallow(Keys.OemPeriod)
        SBOptionStore.KeyDisallow(Keys.Decimal)
        SBOptionStore.KeyDisallow(Keys.NumLock)
        SBOptionStore.KeyDisallow(Keys.Scroll)
        SBOptionStore.KeyDisallow(Keys.LWin)
        SBOptionStore.KeyDisallow(Keys.RWin)
        SBOptionStore.KeyDisallow(Keys.Apps)
        SBOptionStore.KeyDisallow(Keys.D0)
        SBOptionStore.KeyDisallow(Keys.D1)
        SBOptionStore.KeyDisallow(Keys.D2)
        SBOptionStore.KeyDisallow(Keys.D3)
        SBOptionStore.KeyDisallow(Keys.D4)
        SBOptionStore.KeyDisallow(Keys.D5)
        SBOptionStore.KeyDisallow(Keys.D6)
        SBOptionStore.KeyDisallow(Keys.D7)
        SBOptionStore.KeyDisallow(Keys.D8)
        SBOptionStore.KeyDisallow(Keys.D9)
        SBOptionStore.KeyDisallow(Keys.NumPad0)
        SBOptionStore.KeyDisallow(Keys.NumPad1)
        SBOptionStore.KeyDisallow(Keys.NumPad2)
        SBOptionStore.KeyDisallow(Keys.NumPad3)
        SBOptionStore.KeyDisallow(Keys.NumPad4)
        SBOptionStore.KeyDisallow(Keys.NumPad5)
        SBOptionStore.KeyDisallow(Keys.NumPad6)
        SBOptionStore.KeyDisallow(Keys.NumPad7)
        SBOptionStore.KeyDisallow(Keys.NumPad8)
        SBOptionStore.KeyDisallow(Keys.NumPad9)
        SBOptionStore.KeyDisallow(Keys.Up)  'Veto up
        SBOptionStore.KeyDisallow(Keys.Down)  'Veto down
        SBOptionStore.KeyDisallow(Keys.Left)  'Veto left
        SBOptionStore.KeyDisallow(Keys.Right)  'Veto right
        SBOptionStore.KeyDisallow(Keys.OemSemicolon) 'Veto SemiColon
        SBOptionStore.KeyDisallow(Keys.Space) 'Veto Space Bar because BB control is dependent on having it
    End Sub

    Private Sub frmScoreboard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' ShowDialog blocks until the splash closes. The splash is owned by the controller when
        ' the controller is showing, so it appears over that window.
        If frmController.Visible Then
            frmController.Focus()
            frmSplash.ShowDialog(frmController)
        Else
            frmSplash.ShowDialog(Me)
        End If

        ' Options are applied again once the splash has closed, after Load already applied them
        ' once.
        ApplyOptions()

        ' Periodic registration checks begin only after the splash has been dismissed.
        tmrReg.Enabled = True

        ScoreboardControl.Focus()
        ScoreboardControl.Focus()
        frmController.ScoreboardController.Focus()

        ' The stored value is used directly as a condition, so a value of 1 shows help and 0 skips
        ' it.
        If SBOptions.Text("ShowHelpAfterSplash") Then
            ScoreboardControl.ShowHelp()
        End If


        ' Both windows are registered so that registration notices can be placed on either of
        ' them.
        MyReg.UnlicensedNoticeContainers.Add(frmController)
        MyReg.UnlicensedNoticeContainers.Add(Me)

    End Sub
    ''' <summary>
    ''' Called from Load and Shown, and it is also reachable from other code. It pushes the current
    ''' SBOptions values to the controller's visibility, both panels and the buzzer.
    ''' </summary>
    Friend Sub ApplyOptions()

        ' Val turns the stored text into a number, so only a value of 1 shows the controller and
        ' any other value hides it.
        If Val(SBOptions.Text("ShowControlScreen")) = 1 Then
            frmController.Show()
        Else
            frmController.Hide()
        End If

        ScoreboardControl.ApplyOptions()
        InjuryControl.ApplyOptions()
        psBuzzer.SoundLocation = SBOptions.Sound("Buzzer")
    End Sub

    Private Sub ScoreboardControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tmrReg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReg.Tick
        ShowRegDuringRun()
    End Sub

    Private Sub ShowRegDuringRun()
        Dim oNames As New Microsoft.VisualBasic.Collection
        Dim nCode As Long

        ' The timer is turned off during the check so that ticks cannot start another check while
        ' VerifyRegDuringRun is in progress. It is turned back on afterwards, and this also
        ' happens when the check comes from the Ctrl+Alt+Shift+R key combination.
        Me.tmrReg.Enabled = False

        ' The code to verify depends on the control screen setting: "1" selects 1008 and any other
        ' value selects 1007.
        If SBOptions.Text("ShowControlScreen") = "1" Then
            nCode = 1008
        Else
            nCode = 1007
        End If

        ' "Control Screen" is passed in oNames only when code 1008 needs an override and the
        ' control screen is turned on. Otherwise the collection is passed empty.
        If MyReg.ProgramCodeRequiresOverride(1008) Then
            If SBOptions.Text("ShowControlScreen") = "1" Then
                oNames.Add("Control Screen")
            End If
        End If

        MyReg.VerifyRegDuringRun(15, nCode, oNames)

        tmrReg.Enabled = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tmrReg_Tick(sender, e)
    End Sub
End Class
