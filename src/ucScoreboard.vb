' Drives a wrestling scoreboard display and keeps a second copy on
' frmController.ScoreboardController in step with it. Number and time handlers hold the scores,
' match, weight, period, period clock, advantage clock and timeout clock, and SetupControl binds
' each handler to both LED copies. Keys, clicks and the tmrClocks timer feed a few procedures
' (start/stop, reset, period change, timeout, game-clock switch, advantage side), and ShowMode
' decides which of these are allowed and which clock the shared period LED shows.
' UpdateControlScreenInterface copies that gating onto the controller's buttons. SetupControl must
' run before the handlers have any display, RecordProps must run before resizing stretches
' anything, and ApplyOptions pushes SBOptions colors, labels, sounds and clock settings to both
' screens.
Imports MD.Common
Imports MD.Timing
Imports MD.LED
Imports MD.Options
Imports MD.Handlers

Friend Class ucScoreboard
    ''' <summary>
    ''' Stays Nothing until RecordProps is called, and while it is Nothing, ucScoreboard_SizeChanged
    ''' does nothing at all: no stretch, no ApplyOptions and no font refresh.
    ''' </summary>
    Dim m_oStretch As Stretch
    ''' <summary>
    ''' Cover is called before the stretch in ucScoreboard_SizeChanged and Uncover after it, so the
    ''' relayout happens between the two calls.
    ''' </summary>
    Dim m_oCover As New RedrawCover(Me)
    ''' <summary>
    ''' ShowHelp shows this help over the controller form when it is visible, otherwise over this
    ''' control's parent form.
    ''' </summary>
    Friend Help As New HelpFile(frmSplash.Icon, "Wrestling Collegiate Scoreboard", Application.StartupPath & "\Wrestling Collegiate Scoreboard.rtf")

#Region "Type Declarations"
    ''' <summary>
    ''' Says which side is currently building up advantage time. None stops tkAdvantage without
    ''' clearing the balance it has built up.
    ''' </summary>
    Friend Enum TimeAdvantageEnum
        None
        Home
        Visitor
    End Enum

    ''' <summary>
    ''' Chooses what tmrClocks_Tick paints on the shared period-time LED. Timeout is entered only
    ''' through TimeOutPressed, and CurrentTime only through GameClockSwitch.
    ''' </summary>
    Friend Enum ShowModeEnum
        Period
        CurrentTime
        Timeout
    End Enum
#End Region

#Region "NumberHandlers"
    Friend WithEvents hPlayerScoreH As New NumberHandler(0, 99)
    Friend WithEvents hPlayerScoreV As New NumberHandler(0, 99)
    Friend WithEvents hTeamScoreH As New NumberHandler(0, 199)
    Friend WithEvents hTeamScoreV As New NumberHandler(0, 199)
    Friend WithEvents hMatchNumber As New NumberHandler(0, 9999)
    Friend WithEvents hWeight As New NumberHandler(0, 999)
    ''' <summary>
    ''' GetCurrentPeriodLength reads this value: 1 to 8 each pick their own option, and anything
    ''' above 8 falls back to PeriodLength9.
    ''' </summary>
    Friend WithEvents hPeriod As New NumberHandler(1, 9)
    ''' <summary>
    ''' hPeriodTime and hTimeOutTime are both attached to ledtPeriodTime in SetupControl, so their
    ''' Enabled flags and ShowMode decide which one drives it. hAdvantageTime only ever shows the
    ''' size of tkAdvantage's signed balance.
    ''' </summary>
    Friend WithEvents hPeriodTime As New TimeHandler(New System.TimeSpan(0, 99, 59), False, 2)
    Friend WithEvents hAdvantageTime As New TimeHandler(New System.TimeSpan(0, 99, 59), False, 2)
    Friend WithEvents hTimeOutTime As New TimeHandler(New System.TimeSpan(0, 99, 59), False, 2)
#End Region

    ''' <summary>
    ''' Sign rule for tkAdvantage.ClockTime: a positive value is Home's net advantage and a negative
    ''' value is Visitor's. Home counts Up and Visitor counts Down, so one keeper carries the net
    ''' balance. Example: Home runs 0:30, then Visitor runs 0:10, leaving +0:20 shown in the home
    ''' color.
    ''' </summary>
    Friend m_TimeAdvantage As TimeAdvantageEnum
    Friend tkAdvantage As New TimeKeeper

    ''' <summary>
    ''' Its sound file is set in ApplyOptions, and hTimeOutTime_TimeTicked plays it once when a
    ''' timeout reaches zero.
    ''' </summary>
    Private psEndOfTimeOutHorn As New PlaySound

#Region "TextAutoSize Declarations"
    ''' <summary>
    ''' Created in ucScoreboard_Load. All six are created together, so the SizeChanged handler
    ''' checks only tasPlayerName before refreshing every font.
    ''' </summary>
    Dim tasPlayerName As TextAutoSize
    Dim tasMatch As TextAutoSize
    Dim tasPeriod As TextAutoSize
    Dim tasWeight As TextAutoSize
    Dim tasTeamName As TextAutoSize
    Dim tasTimeAdvantage As TextAutoSize
#End Region

    Friend ShowMode As ShowModeEnum = ShowModeEnum.Period
    Private psEndOfPeriodBuzzer As New PlaySound

#Region "Public Procedures"

    ''' <summary>
    ''' Stores the chosen side, then lets UpdateTimeAdvantage apply its colors, direction and
    ''' running state.
    ''' </summary>
    Friend Sub TimeAdvantage(ByVal TimeAdvantageTeam As TimeAdvantageEnum)
        m_TimeAdvantage = TimeAdvantageTeam
        UpdateTimeAdvantage()
    End Sub

    ''' <summary>
    ''' First, the selected side colors the two indicator shapes and sets tkAdvantage's direction.
    ''' Running is copied from the period clock, so advantage time only builds up while the period
    ''' runs. Then the sign of the net ClockTime picks the LED color and the size shown, and both
    ''' are mirrored to the controller.
    ''' </summary>
    Friend Sub UpdateTimeAdvantage()
        Select Case m_TimeAdvantage
            Case TimeAdvantageEnum.None
                shpTimeAdvantageHome.FillColor = SBOptions.Color("FormBackground")
                shpTimeAdvantageVisitor.FillColor = SBOptions.Color("FormBackground")
                tkAdvantage.Running = False
            Case TimeAdvantageEnum.Home
                shpTimeAdvantageHome.FillColor = SBOptions.Color("ScoresHome")
                shpTimeAdvantageVisitor.FillColor = SBOptions.Color("FormBackground")
                tkAdvantage.Direction = TimeKeeper.CountDirectionEnum.Up
                ' Picking a side while the period clock is stopped sets the direction but does not
                ' start counting.
                tkAdvantage.Running = hPeriodTime.Running
            Case Else
                shpTimeAdvantageHome.FillColor = SBOptions.Color("FormBackground")
                shpTimeAdvantageVisitor.FillColor = SBOptions.Color("ScoresVisitor")

                tkAdvantage.Direction = TimeKeeper.CountDirectionEnum.Down
                tkAdvantage.Running = hPeriodTime.Running
        End Select

        'Sync the frmController screen
        frmController.ScoreboardController.shpTimeAdvantageHome.FillColor = shpTimeAdvantageHome.FillColor
        frmController.ScoreboardController.shpTimeAdvantageVisitor.FillColor = shpTimeAdvantageVisitor.FillColor

        Dim NewDirection As TimeKeeper.CountDirectionEnum
        ' A positive net value means Home leads, so the value is shown as is in the home color.
        If tkAdvantage.ClockTime.Ticks > 0 Then
            'Home
            ledtTimeAdvantage.ForeColor = SBOptions.Color("ScoresHome")
            'Sync the frmController screen
            frmController.ScoreboardController.ledtTimeAdvantage.ForeColor = SBOptions.Color("ScoresHome")

            hAdvantageTime.Time = tkAdvantage.ClockTime
            ' When Home leads and the keeper counts Up, the shown size grows, so the display also
            ' counts Up. When Visitor's side is selected instead, the Home lead shrinks, so the
            ' display counts Down.
            If tkAdvantage.Direction = TimeKeeper.CountDirectionEnum.Up Then
                NewDirection = TimeKeeper.CountDirectionEnum.Up
            Else
                NewDirection = TimeKeeper.CountDirectionEnum.Down
            End If
        Else
            If tkAdvantage.ClockTime.Ticks < 0 Then
                'Visitor
                ledtTimeAdvantage.ForeColor = SBOptions.Color("ScoresVisitor")
                'Sync the frmController screen
                frmController.ScoreboardController.ledtTimeAdvantage.ForeColor = SBOptions.Color("ScoresVisitor")

                ' A Visitor lead is stored as a negative value and shown as a positive one.
                ' Example: net -0:15 with Visitor selected (counting Down) grows to -0:16, so the
                ' display counts Up. With Home selected, it shrinks toward zero, so the display
                ' counts Down.
                hAdvantageTime.Time = tkAdvantage.ClockTime.Negate
                If tkAdvantage.Direction = TimeKeeper.CountDirectionEnum.Down Then
                    NewDirection = TimeKeeper.CountDirectionEnum.Up
                Else
                    NewDirection = TimeKeeper.CountDirectionEnum.Down
                End If
            Else
                'None
                'Turn the time back right
                ledtTimeAdvantage.ForeColor = SBOptions.Color("PeriodTime")
                'Sync the frmController screen
                frmController.ScoreboardController.ledtTimeAdvantage.ForeColor = SBOptions.Color("PeriodTime")


                ' A zero balance shows 0 in the neutral period-time color, whichever side is
                ' selected.
                hAdvantageTime.Time = TimeSpan.Zero
            End If
        End If
        ' The direction is pushed to the display handler only while the keeper runs. When stopped,
        ' the display just holds the copied time.
        If tkAdvantage.Running Then
            'Set the direction of the Advantage time to be the exact opposite of the period timer
            hAdvantageTime.CountDirection = NewDirection
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Also used by UpdateControlScreenInterface to enable the controller's start/stop, time entry
    ''' and time-set controls.
    ''' </summary>
    Private Function CanStartStopPeriodClock() As Boolean
        Return ShowMode = ShowModeEnum.Period
    End Function

    Friend Sub PeriodClockStartStop()
        PeriodClockSetRunning(Not hPeriodTime.Running)
    End Sub

    ''' <summary>
    ''' Returns False when the mode blocks the change or the clock is already at its end, and True
    ''' otherwise, even when Running was already NewRunning. Stopping is never blocked by the
    ''' end-of-clock checks.
    ''' </summary>
    Friend Function PeriodClockSetRunning(ByVal NewRunning As Boolean) As Boolean
        If Not CanStartStopPeriodClock() Then Return False
        If NewRunning Then
            Select Case SBOptions.ClockDirection("PeriodDirection")
                Case TimeKeeper.CountDirectionEnum.Down
                    ' A count-down clock at 0:00 has nothing left to run, so starting is refused
                    ' until PeriodClockReset reloads the period length.
                    If hPeriodTime.Time = TimeSpan.Zero Then Return False
                Case TimeKeeper.CountDirectionEnum.Up
                    ' A count-up clock that has reached the period length is treated as finished
                    ' in the same way.
                    If hPeriodTime.Time = hPeriodTime.CountUpToTime Then Return False
            End Select
        End If
        ' UpdateTimeAdvantage runs right after this and re-reads hPeriodTime.Running, so the
        ' advantage clock pauses and resumes with the period.
        hPeriodTime.Running = NewRunning
        'The Time Advantage is not being stopped but is being paused.  The time advantage should always be the opposite of the period
        'Set the direction of the Advantage time to be the exact opposite of the period timer
        UpdateTimeAdvantage()
        Return True
    End Function


    Private Function CanResetPeriodClock() As Boolean
        Return ShowMode = ShowModeEnum.Period
    End Function

    ''' <summary>
    ''' CountUpToTime is always loaded from the current period, and the start value depends on
    ''' direction. Example: period 2 with PeriodLength2 = 2:00 counting down shows 2:00, while
    ''' counting up it shows 0:00 and stops at 2:00. Running is not changed here.
    ''' </summary>
    Friend Sub PeriodClockReset()
        If Not CanResetPeriodClock() Then Exit Sub
        hPeriodTime.CountUpToTime = GetCurrentPeriodLength()
        Select Case SBOptions.ClockDirection("PeriodDirection")
            Case TimeKeeper.CountDirectionEnum.Down
                hPeriodTime.Time = GetCurrentPeriodLength()
            Case Else
                hPeriodTime.Time = TimeSpan.Zero
        End Select
    End Sub

    ''' <summary>
    ''' Saved when a timeout starts so that ending it returns to Period or CurrentTime, whichever
    ''' was showing before.
    ''' </summary>
    Private OldShowMode As ShowModeEnum
    ''' <summary>
    ''' Toggles timeout mode: the first call starts a timeout and the next call (from a key or the
    ''' timeout reaching zero) ends it.
    ''' </summary>
    Friend Sub TimeOutPressed()
        If Not ShowMode = ShowModeEnum.Timeout Then
            ' The period clock must be stopped while ShowMode is still the old mode, because
            ' PeriodClockSetRunning refuses outside Period mode. In CurrentTime mode the call is
            ' refused, and the period clock stays stopped anyway, since CanSwitchGameClock only
            ' switches to CurrentTime while it is stopped.
            PeriodClockSetRunning(False)
            'When in Timeout mode the Period clock is disabled
            hPeriodTime.Enabled = False
            ' Each timeout starts fresh from the configured length and begins running at once.
            ' hTimeOutTime_TimeTicked ends it at zero.
            hTimeOutTime.Time = SBOptions.Time("TimeOutLength")
            hTimeOutTime.Enabled = True
            hTimeOutTime.Running = True

            'Backup the old ShowMode and set it to timeout
            OldShowMode = ShowMode
            ShowMode = ShowModeEnum.Timeout
        Else
            hTimeOutTime.Enabled = False
            hTimeOutTime.Running = False

            'Restore to the previous showmode
            ShowMode = OldShowMode

            'When exited Timeout mode the Period clock may be turned back on
            hPeriodTime.Enabled = ShowMode = ShowModeEnum.Period
        End If

        ' The TIMEOUT label is visible only in Timeout mode, on both screens.
        lblTimeout.Visible = ShowMode = ShowModeEnum.Timeout
        'Sync the frmController screen
        frmController.ScoreboardController.lblTimeout.Visible = lblTimeout.Visible

        ' Every controller button depends on ShowMode, so they are re-evaluated after each toggle.
        UpdateControlScreenInterface()

    End Sub

    ''' <summary>
    ''' Maps hPeriod.Value to a period-length option. A value below 1 matches no case, and the
    ''' function then returns a zero TimeSpan.
    ''' </summary>
    Friend Function GetCurrentPeriodLength() As TimeSpan
        Select Case hPeriod.Value
            Case 1
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength1")
            Case 2
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength2")
            Case 3
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength3")
            Case 4
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength4")
            Case 5
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength5")
            Case 6
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength6")
            Case 7
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength7")
            Case 8
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength8")
            Case Is > 8
                GetCurrentPeriodLength = SBOptions.Time("PeriodLength9")
        End Select
    End Function

    ''' <summary>
    ''' Adds one. Any upper limit is left to the NumberHandler.
    ''' </summary>
    Friend Sub ScorePlayerHomePlus1()
        hPlayerScoreH.Value = hPlayerScoreH.Value + 1
    End Sub

    Friend Sub ScorePlayerVisitorPlus1()
        hPlayerScoreV.Value = hPlayerScoreV.Value + 1
    End Sub

    ''' <summary>
    ''' Leaves timeout first through TimeOutPressed so its clock stops and ShowMode is restored.
    ''' Then Period mode is forced so that PeriodClockReset is not refused.
    ''' </summary>
    Friend Sub ResetMatch()
        'Turn off timeout if it is on
        If frmScoreboard.ScoreboardControl.ShowMode = ShowModeEnum.Timeout Then TimeOutPressed()

        ' Covers the CurrentTime case, which TimeOutPressed does not undo. It also re-enables the
        ' period clock disabled there.
        If ShowMode <> ShowModeEnum.Period Then
            ShowMode = ShowModeEnum.Period
            hPeriodTime.Enabled = True
        End If

        hPlayerScoreH.Value = "0"
        hPlayerScoreV.Value = "0"
        ' The period is set back to 1 before PeriodClockReset, so the reset loads PeriodLength1.
        hPeriod.Value = "1"
        PeriodClockReset()
        ' Both the keeper and the display are zeroed before TimeAdvantage(None).
        ' UpdateTimeAdvantage then takes its zero branch and restores the neutral color.
        tkAdvantage.ClockTime = TimeSpan.Zero
        hAdvantageTime.Time = TimeSpan.Zero
        TimeAdvantage(TimeAdvantageEnum.None)

        frmScoreboard.InjuryControl.ResetInjuryClocks()
    End Sub

    ''' <summary>
    ''' The period length can differ per period, so the clock is reloaded for the new value.
    ''' </summary>
    Friend Sub PeriodPlus1()
        hPeriod.Value = hPeriod.Value + 1
        PeriodClockReset()
    End Sub

    Friend Sub PeriodMinus1()
        hPeriod.Value = hPeriod.Value - 1
        PeriodClockReset()
    End Sub


    Private Sub ledtPeriodTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledtPeriodTime.Click

    End Sub

#Region "Key Handling"
    ''' <summary>
    ''' Configured keys from SBOptions are tested in order, and the first matching Case wins. If two
    ''' actions share a key, only the earlier one fires. Left and Right are fixed to the Home and
    ''' Visitor advantage, and they reach this handler because ArrowKeys_PreviewKeyDown marks them
    ''' as input keys.
    ''' </summary>
    Friend Sub ucScoreboard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, ledtPeriodTime.KeyDown, lednPeriod.KeyDown, lednWeight.KeyDown, lednPlayerScoreVisitor.KeyDown, lednPlayerScoreHome.KeyDown, lednTeamScoreVisitor.KeyDown, lednTeamScoreHome.KeyDown, ledtTimeAdvantage.KeyDown, lednMatchNumber.KeyDown, shpTimeAdvantageVisitor.KeyDown, shpTimeAdvantageHome.KeyDown, shpInner.KeyDown
        Select Case e.KeyCode
            Case SBOptions.Key("StartStopClock")
                PeriodClockStartStop()
            Case SBOptions.Key("ResetClock")
                PeriodClockReset()
            Case SBOptions.Key("ResetMatch")
                ResetMatch()
            Case SBOptions.Key("PeriodPlus1")
                PeriodPlus1()
            Case SBOptions.Key("HomeScorePlus1")
                ScorePlayerHomePlus1()
            Case SBOptions.Key("VisitorScorePlus1")
                ScorePlayerVisitorPlus1()
            Case Keys.Left
                TimeAdvantage(TimeAdvantageEnum.Home)
            Case Keys.Right
                TimeAdvantage(TimeAdvantageEnum.Visitor)
            Case SBOptions.Key("NoAdvantage")
                TimeAdvantage(TimeAdvantageEnum.None)
            Case SBOptions.Key("GameClockSwitch")
                GameClockSwitch()
            Case SBOptions.Key("TimeOut")
                TimeOutPressed()
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Starts looping only when the buzzer is not already looping, so repeated calls do not restart
    ''' the sound.
    ''' </summary>
    Friend Sub BuzzerStart()
        With frmScoreboard.psBuzzer
            If Not .IsLooping Then .PlayLooping()
        End With
    End Sub

    Friend Sub BuzzerStop()
        frmScoreboard.psBuzzer.StopPlaying()
    End Sub

    ''' <summary>
    ''' The help is owned by whichever form the operator is working on: the controller when shown,
    ''' otherwise the scoreboard's form.
    ''' </summary>
    Friend Sub ShowHelp()
        If frmController.Visible Then
            Help.Show(frmController)
        Else
            Help.Show(Me.ParentForm)
        End If
    End Sub

    ''' <summary>
    ''' An already open options form is only brought forward. Otherwise it opens modally over the
    ''' visible form, and only an OK result reapplies the options through
    ''' frmScoreboard.ApplyOptions.
    ''' </summary>
    Friend Sub ShowOptions()
        If frmOptions.Visible Then
            frmOptions.Activate()
        Else
            Dim oFormToShow As Form
            If frmController.Visible = False Then
                oFormToShow = Me.ParentForm
            Else
                oFormToShow = frmController
            End If

            If frmOptions.ShowDialog(oFormToShow) = Windows.Forms.DialogResult.OK Then
                'Process all the new options
                frmScoreboard.ApplyOptions()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The game clock can be switched only while the period clock is stopped and no timeout is
    ''' active.
    ''' </summary>
    Private Function CanSwitchGameClock() As Boolean
        Return ((hPeriodTime.Running = False) And (Not ShowMode = ShowModeEnum.Timeout))
    End Function

    Friend Sub GameClockSwitch()
        If Not CanSwitchGameClock() Then Exit Sub

        ' Toggles between Period and CurrentTime and leaves Timeout untouched. CanSwitchGameClock
        ' has already excluded Timeout.
        If ShowMode = ShowModeEnum.Period Then
            ShowMode = ShowModeEnum.CurrentTime
        ElseIf ShowMode = ShowModeEnum.CurrentTime Then
            ShowMode = ShowModeEnum.Period
        End If

        ' The period handler is enabled only in Period mode, the same rule TimeOutPressed uses
        ' when a timeout ends.
        hPeriodTime.Enabled = ShowMode = ShowModeEnum.Period
        UpdateControlScreenInterface()
    End Sub

    ''' <summary>
    ''' Called after every ShowMode change and whenever hPeriodTime starts or stops, since switching
    ''' the game clock also depends on the period clock's running state.
    ''' </summary>
    Private Sub UpdateControlScreenInterface()
        With frmController.ScoreboardController
            .btnPeriodClockStartStop.Enabled = CanStartStopPeriodClock()
            .btnPeriodClockReset.Enabled = CanResetPeriodClock()
            .tsPeriodTime.Enabled = Me.CanStartStopPeriodClock()
            .btnPeriodTimeSet.Enabled = Me.CanStartStopPeriodClock()
            .btnGameClock.Enabled = CanSwitchGameClock()
        End With
    End Sub

    ''' <summary>
    ''' Each handler gets two displays, this control's LED and the controller's twin, so one value
    ''' change updates both screens.
    ''' </summary>
    Friend Sub SetupControl()
        hPeriodTime.AddLEDTime(ledtPeriodTime)
        hPeriodTime.AddLEDTime(frmController.ScoreboardController.ledtPeriodTime)
        ' Starting direction and decimals. ApplyOptions later overwrites both from the
        ' PeriodDirection option.
        hPeriodTime.CountDirection = TimeKeeper.CountDirectionEnum.Down
        hPeriodTime.DecimalsUnderMinute = 1

        hAdvantageTime.AddLEDTime(ledtTimeAdvantage)
        hAdvantageTime.AddLEDTime(frmController.ScoreboardController.ledtTimeAdvantage)

        hAdvantageTime.DecimalsUnderMinute = 1


        hPlayerScoreH.AddLEDNumber(lednPlayerScoreHome)
        hPlayerScoreH.AddLEDNumber(frmController.ScoreboardController.lednPlayerScoreHome)

        hPlayerScoreV.AddLEDNumber(lednPlayerScoreVisitor)
        hPlayerScoreV.AddLEDNumber(frmController.ScoreboardController.lednPlayerScoreVisitor)

        hTeamScoreH.AddLEDNumber(lednTeamScoreHome)
        hTeamScoreH.AddLEDNumber(frmController.ScoreboardController.lednTeamScoreHome)

        hTeamScoreV.AddLEDNumber(lednTeamScoreVisitor)
        hTeamScoreV.AddLEDNumber(frmController.ScoreboardController.lednTeamScoreVisitor)

        hMatchNumber.AddLEDNumber(lednMatchNumber)
        hMatchNumber.AddLEDNumber(frmController.ScoreboardController.lednMatchNumber)

        hWeight.AddLEDNumber(lednWeight)
        hWeight.AddLEDNumber(frmController.ScoreboardController.lednWeight)

        hPeriod.AddLEDNumber(lednPeriod)
        hPeriod.AddLEDNumber(frmController.ScoreboardController.lednPeriod)

        ' The timeout clock shares the period LED, starts disabled and cannot be typed into.
        ' TimeOutPressed enables it only for the length of a timeout.
        hTimeOutTime.Enabled = False
        hTimeOutTime.AllowUserEntry = False
        hTimeOutTime.AddLEDTime(ledtPeriodTime)
        hTimeOutTime.AddLEDTime(frmController.ScoreboardController.ledtPeriodTime)
    End Sub

    ''' <summary>
    ''' On each resize: stretch the recorded layout between Cover and Uncover, then reapply all
    ''' options, then refit the label fonts if Load has already created the TextAutoSize objects.
    ''' </summary>
    Private Sub ucScoreboard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Not IsNothing(m_oStretch) Then
            m_oCover.Cover()
            m_oStretch.StretchProps()

            m_oCover.Uncover()

            ApplyOptions()

            If Not IsNothing(tasPlayerName) Then
                tasPlayerName.RefreshFont()
                tasMatch.RefreshFont()
                tasPeriod.RefreshFont()
                tasWeight.RefreshFont()
                tasTeamName.RefreshFont()
                tasTimeAdvantage.RefreshFont()
            End If
        End If
    End Sub

    Friend Sub ApplyOptions()
        ' Val("1") gives 1, so only text that reads as 1 turns the control screen on. Any other
        ' text, including blank, leaves it hidden.
        Dim blnShowControlScreen As Boolean = Val(SBOptions.Text("ShowControlScreen")) = 1

        Me.BackColor = SBOptions.Color("FormBackground")

        'Sync the frmController screen
        frmController.ScoreboardController.BackColor = SBOptions.Color("FormBackground")

        SetProperty(Me, GetType(LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        'Sync the frmController screen
        SetProperty(frmController, GetType(LEDNumber), "BackColor", SBOptions.Color("NumberBackground"))

        ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtPeriodTime.ForeColor = SBOptions.Color("PeriodTime")

        ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtPeriodTime.BackColor = SBOptions.Color("NumberBackground")
        ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtPeriodTime.SeparatorColor = SBOptions.Color("Text")

        ' Reset to the neutral color here. UpdateTimeAdvantage near the end of this method
        ' recolors it by the sign of the current balance.
        ledtTimeAdvantage.ForeColor = SBOptions.Color("PeriodTime")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtTimeAdvantage.ForeColor = SBOptions.Color("PeriodTime")
        ledtTimeAdvantage.BackColor = SBOptions.Color("NumberBackground")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtTimeAdvantage.BackColor = SBOptions.Color("NumberBackground")
        ledtTimeAdvantage.SeparatorColor = SBOptions.Color("Text")
        'Sync the frmController screen
        frmController.ScoreboardController.ledtTimeAdvantage.SeparatorColor = SBOptions.Color("Text")

        SetProperty(Me, GetType(Label), "ForeColor", SBOptions.Color("Text"))
        'Sync the frmController screen
        SetProperty(frmController.ScoreboardController, GetType(Label), "ForeColor", SBOptions.Color("Text"))
        shpInner.BorderColor = SBOptions.Color("Text")

        lednPlayerScoreHome.ForeColor = SBOptions.Color("ScoresHome")
        'Sync the frmController screen
        frmController.ScoreboardController.lednPlayerScoreHome.ForeColor = SBOptions.Color("ScoresHome")

        lednPlayerScoreVisitor.ForeColor = SBOptions.Color("ScoresVisitor")
        'Sync the frmController screen
        frmController.ScoreboardController.lednPlayerScoreVisitor.ForeColor = SBOptions.Color("ScoresVisitor")

        lednTeamScoreHome.ForeColor = SBOptions.Color("ScoresHome")
        'Sync the frmController screen
        frmController.ScoreboardController.lednTeamScoreHome.ForeColor = SBOptions.Color("ScoresHome")

        lednTeamScoreVisitor.ForeColor = SBOptions.Color("ScoresVisitor")
        'Sync the frmController screen
        frmController.ScoreboardController.lednTeamScoreVisitor.ForeColor = SBOptions.Color("ScoresVisitor")

        lednPeriod.ForeColor = SBOptions.Color("PeriodTime")
        'Sync the frmController screen
        frmController.ScoreboardController.lednPeriod.ForeColor = SBOptions.Color("PeriodTime")

        lednMatchNumber.ForeColor = SBOptions.Color("MatchNumber")
        'Sync the frmController screen
        frmController.ScoreboardController.lednMatchNumber.ForeColor = SBOptions.Color("MatchNumber")

        lednWeight.ForeColor = SBOptions.Color("MatchNumber")
        'Sync the frmController screen
        frmController.ScoreboardController.lednWeight.ForeColor = SBOptions.Color("MatchNumber")

        MyHighlight.BackColor = SBOptions.Color("SelectedElement")
        'Sync the frmController screen
        frmController.ScoreboardController.MyHighlight.BackColor = SBOptions.Color("SelectedElement")

        ' The option key is read as "SelectedThicknes"; Val turns non-numeric text into 0.
        MyHighlight.Thickness = Val(SBOptions.Text("SelectedThicknes"))
        'Sync the frmController screen
        frmController.ScoreboardController.MyHighlight.Thickness = Val(SBOptions.Text("SelectedThicknes"))

        frmScoreboard.InjuryControl.MyHighlight.BackColor = SBOptions.Color("SelectedElement")
        frmController.InjuryController.MyHighlight.BackColor = SBOptions.Color("SelectedElement")

        frmScoreboard.InjuryControl.MyHighlight.Thickness = Val(SBOptions.Text("SelectedThicknes"))
        frmController.InjuryController.MyHighlight.Thickness = Val(SBOptions.Text("SelectedThicknes"))

        ' When the control screen is on, the selection highlight is hidden on this scoreboard and
        ' its injury control. The controller's highlights are not hidden here.
        MyHighlight.HideHighlight = blnShowControlScreen
        MyHighlight.SelectedElement()
        'Sync the frmController screen
        frmController.ScoreboardController.MyHighlight.SelectedElement()

        frmScoreboard.InjuryControl.MyHighlight.HideHighlight = blnShowControlScreen
        frmScoreboard.InjuryControl.MyHighlight.SelectedElement()
        frmController.InjuryController.MyHighlight.SelectedElement()

        'Sync the frmController screen
        frmController.ScoreboardController.tsPeriodTime.ForeColor = SBOptions.Color("Text")

        lblTimeout.BackColor = SBOptions.Color("NumberBackground")
        'Sync the frmController screen
        frmController.ScoreboardController.lblTimeout.BackColor = SBOptions.Color("NumberBackground")
        lblTimeout.ForeColor = SBOptions.Color("PeriodTime")
        'Sync the frmController screen
        frmController.ScoreboardController.lblTimeout.ForeColor = SBOptions.Color("PeriodTime")

        lblPlayerNameHome.Text = SBOptions.Text("PlayerNameHome")
        'Sync the frmController screen
        frmController.ScoreboardController.lblPlayerNameHome.Text = SBOptions.Text("PlayerNameHome")
        lblPlayerNameVisitor.Text = SBOptions.Text("PlayerNameVisitor")
        'Sync the frmController screen
        frmController.ScoreboardController.lblPlayerNameVisitor.Text = SBOptions.Text("PlayerNameVisitor")

        lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        'Sync the frmController screen
        frmController.ScoreboardController.lblTeamNameHome.Text = SBOptions.Text("TeamNameHome")
        lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")
        'Sync the frmController screen
        frmController.ScoreboardController.lblTeamNameVisitor.Text = SBOptions.Text("TeamNameVisitor")

        lblMatchNumber.Text = SBOptions.Text("Match")
        'Sync the frmController screen
        frmController.ScoreboardController.lblMatchNumber.Text = SBOptions.Text("Match")
        lblPeriod.Text = SBOptions.Text("Period")
        'Sync the frmController screen
        frmController.ScoreboardController.lblPeriod.Text = SBOptions.Text("Period")

        lblWeight.Text = SBOptions.Text("Weight")
        'Sync the frmController screen
        frmController.ScoreboardController.lblWeight.Text = SBOptions.Text("Weight")
        lblTimeAdvantage.Text = SBOptions.Text("TimeAdvantage")
        'Sync the frmController screen
        frmController.ScoreboardController.lblTimeAdvantage.Text = SBOptions.Text("TimeAdvantage")

        psEndOfPeriodBuzzer.SoundLocation = SBOptions.Sound("EndOfPeriod")
        psEndOfTimeOutHorn.SoundLocation = SBOptions.Sound("EndOfTimeOut")

        ' The digit style is applied to all four displays: this control, its controller twin and
        ' both injury controls.
        SetDigitType(Me, SBOptions.DigitType("DigitType"))
        'Sync the frmController screen
        SetDigitType(frmController.ScoreboardController, SBOptions.DigitType("DigitType"))
        SetDigitType(frmScoreboard.InjuryControl, SBOptions.DigitType("DigitType"))
        'Sync the frmController screen
        SetDigitType(frmController.InjuryController, SBOptions.DigitType("DigitType"))

        ' Clock settings come last. Decimals under a minute are shown only when the period counts
        ' down, and the count-up limit is the current period's length.
        hTimeOutTime.CountUpToTime = SBOptions.Time("TimeOutLength")
        hPeriodTime.CountDirection = SBOptions.ClockDirection("PeriodDirection")
        hPeriodTime.CountUpToTime = GetCurrentPeriodLength()
        If SBOptions.ClockDirection("PeriodDirection") = TimeKeeper.CountDirectionEnum.Down Then
            hPeriodTime.DecimalsUnderMinute = 1
        Else
            hPeriodTime.DecimalsUnderMinute = 0
        End If

        ' Recomputes the advantage colors and direction with the freshly loaded colors and period
        ' state.
        UpdateTimeAdvantage()

        shpTimeAdvantageHome.BorderColor = SBOptions.Color("NumberBackground")
        shpTimeAdvantageVisitor.BorderColor = SBOptions.Color("NumberBackground")

        ' ShowControlScreen decides whether the controller form is shown. Because ApplyOptions
        ' runs on every resize, this is reasserted each time.
        If blnShowControlScreen Then
            frmController.Show()
        Else
            frmController.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Whether the game clock may be switched depends on the period clock running, so the
    ''' controller buttons are refreshed whenever it starts or stops.
    ''' </summary>
    Private Sub hPeriodTime_RunningChanged(ByVal NewRunning As Boolean) Handles hPeriodTime.RunningChanged
        UpdateControlScreenInterface()
    End Sub

    ''' <summary>
    ''' Finds the moment the period ends by comparing with the previous tick (kept in a Static), so
    ''' the buzzer sounds once on the crossing rather than on every tick at the end value. Counting
    ''' down: 0:00.1 then 0:00 stops both clocks and buzzes. Counting up: 1:59.9 then 2:00, with a
    ''' 2:00 period, does the same.
    ''' </summary>
    Private Sub hPeriodTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hPeriodTime.TimeTicked
        Static TimeAtLastPass As TimeSpan
        If SBOptions.ClockDirection("PeriodDirection") = TimeKeeper.CountDirectionEnum.Down Then
            If (TimeAtLastPass > TimeSpan.Zero) AndAlso (NewTime = TimeSpan.Zero) Then
                hPeriodTime.Running = False
                tkAdvantage.Running = False
                psEndOfPeriodBuzzer.PlayOnce()
            End If
        Else
            If (TimeAtLastPass < GetCurrentPeriodLength()) AndAlso (NewTime >= GetCurrentPeriodLength()) Then
                hPeriodTime.Running = False
                tkAdvantage.Running = False
                psEndOfPeriodBuzzer.PlayOnce()
            End If
        End If
        ' Saved for the next tick's edge test, whatever the direction.
        TimeAtLastPass = NewTime
    End Sub


    ''' <summary>
    ''' Repaints the shared LED from whichever source ShowMode selects, then refreshes the advantage
    ''' display on every tick.
    ''' </summary>
    Private Sub tmrClocks_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClocks.Tick
        If ShowMode = ShowModeEnum.Period Then
            hPeriodTime.UpdateDisplay()
        ElseIf ShowMode = ShowModeEnum.CurrentTime Then
            ' In CurrentTime mode the text is written straight into both LEDs, bypassing the
            ' period and timeout handlers.
            ledtPeriodTime.Text = GetCurrentTimeForLed()
            'Sync the frmController screen
            frmController.ScoreboardController.ledtPeriodTime.Text = ledtPeriodTime.Text
        Else
            hTimeOutTime.UpdateDisplay()
        End If

        ' While running, UpdateTimeAdvantage copies the keeper's time to the display and recolors
        ' it when the sign flips. Example: net -0:01 with Home selected crosses zero and turns to
        ' the home color.
        If tkAdvantage.Running Then UpdateTimeAdvantage()
        hAdvantageTime.UpdateDisplay()
    End Sub

    Private Sub ledtTimeAdvantage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledtTimeAdvantage.Load

    End Sub


    ''' <summary>
    ''' Only typed-in values are converted back into the signed balance, using the selected side:
    ''' Home stores the value as is and Visitor stores it negated. With no side selected, a non-zero
    ''' entry leaves tkAdvantage unchanged, and the following UpdateTimeAdvantage shows the keeper's
    ''' value again.
    ''' </summary>
    Private Sub hAdvantageTime_TimeChanged(ByVal NewTime As System.TimeSpan, ByVal Reason As MD.Handlers.TimeHandler.TimeChangedReason) Handles hAdvantageTime.TimeChanged
        If Reason = TimeHandler.TimeChangedReason.UserEntry Then
            'Convert the new time into TimeAdvantage dependant clock time
            Select Case m_TimeAdvantage
                Case TimeAdvantageEnum.Home
                    tkAdvantage.ClockTime = NewTime
                Case TimeAdvantageEnum.Visitor
                    tkAdvantage.ClockTime = NewTime.Negate
            End Select

            ' Zero clears the balance whatever side is selected, since a zero has no sign.
            If NewTime = TimeSpan.Zero Then tkAdvantage.ClockTime = NewTime
            'Update the screen
            UpdateTimeAdvantage()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a side's shape selects that side, the same as the Left and Right keys.
    ''' </summary>
    Private Sub shpTimeAdvantageHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageHome.Click
        TimeAdvantage(TimeAdvantageEnum.Home)
    End Sub

    Private Sub shpTimeAdvantageVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageVisitor.Click
        TimeAdvantage(TimeAdvantageEnum.Visitor)
    End Sub


    ''' <summary>
    ''' Clicking the advantage label clears the side and stops the advantage count.
    ''' </summary>
    Private Sub lblTimeAdvantage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeAdvantage.Click
        TimeAdvantage(TimeAdvantageEnum.None)
    End Sub

    Private Sub shpTimeAdvantageHome_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyHighlight.SelectNothing()
    End Sub

    ''' <summary>
    ''' Every period change, including one typed on the LED, reloads the period clock for the new
    ''' period.
    ''' </summary>
    Private Sub hPeriod_ValueChanged(ByVal NewValue As String, ByVal Reason As NumberHandler.ValueChangedReason) Handles hPeriod.ValueChanged
        PeriodClockReset()
    End Sub

    ''' <summary>
    ''' Focusing a shape that cannot be edited clears the selection highlight.
    ''' </summary>
    Private Sub HighlightNothing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageVisitor.Enter, shpTimeAdvantageHome.Enter, shpInner.Enter
        MyHighlight.SelectNothing()
    End Sub

    ''' <summary>
    ''' Focusing an editable LED moves the selection highlight onto it.
    ''' </summary>
    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ledtPeriodTime.Enter, lednPeriod.Enter, lednWeight.Enter, lednPlayerScoreVisitor.Enter, lednPlayerScoreHome.Enter, lednTeamScoreVisitor.Enter, lednTeamScoreHome.Enter, ledtTimeAdvantage.Enter, lednMatchNumber.Enter
        MyHighlight.SelectedElement(sender)
    End Sub

    ''' <summary>
    ''' Arrow keys would normally be used to move focus between controls. Marking them as input keys
    ''' lets the KeyDown handler receive Left and Right for the advantage side.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown, shpTimeAdvantageVisitor.PreviewKeyDown, shpTimeAdvantageHome.PreviewKeyDown, shpInner.PreviewKeyDown
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.IsInputKey = True
        End If
    End Sub

    ''' <summary>
    ''' Shapes in ShapeContainer1 are scaled through ScaleShapes before the base class scales the
    ''' ordinary child controls.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ScaleShapes(Me.ShapeContainer1, factor, specified)
        MyBase.ScaleControl(factor, specified)
    End Sub

    ''' <summary>
    ''' Records the current layout as the base for stretching. From now on, SizeChanged stretches
    ''' the control to each new size.
    ''' </summary>
    Public Sub RecordProps()
        m_oStretch = New Stretch(Me)

        m_oStretch.RecordProps()
    End Sub
    ''' <summary>
    ''' A timeout ends on the tick that crosses from above zero to zero or below while still in
    ''' Timeout mode. The clock is stopped, the horn plays, and TimeOutPressed takes its exit branch
    ''' to restore the earlier mode. The ShowMode check keeps a late tick from calling
    ''' TimeOutPressed after a manual exit, which would start a new timeout.
    ''' </summary>
    Private Sub hTimeOutTime_TimeTicked(ByVal NewTime As System.TimeSpan) Handles hTimeOutTime.TimeTicked
        Static TimeAtLastPass As TimeSpan
        If (TimeAtLastPass > TimeSpan.Zero) AndAlso (NewTime <= TimeSpan.Zero) AndAlso (ShowMode = ShowModeEnum.Timeout) Then
            hTimeOutTime.Running = False
            psEndOfTimeOutHorn.PlayOnce()
            TimeOutPressed()
        End If
        TimeAtLastPass = NewTime
    End Sub

    ''' <summary>
    ''' Builds the font fitters once the labels exist. The SizeChanged handler skips font refreshes
    ''' until this has run.
    ''' </summary>
    Private Sub ucScoreboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tasPlayerName = New TextAutoSize(False, lblPlayerNameHome, lblPlayerNameVisitor)
        tasMatch = New TextAutoSize(False, lblMatchNumber)
        tasPeriod = New TextAutoSize(False, lblPeriod)
        tasWeight = New TextAutoSize(False, lblWeight)
        tasTeamName = New TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)
        tasTimeAdvantage = New TextAutoSize(False, lblTimeAdvantage)

    End Sub
End Class
