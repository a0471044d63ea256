Imports Wrestling_Scoreboard_Pro

''' <summary>
''' What the operator does, each through the program's own forms as frmScoreboard's default
''' instance joins them, from the defaults.
''' </summary>
Public Class OperatorTests

    ''' <summary>
    ''' The control screen, shown: the licence keeps it hidden, so the test shows it, behind the
    ''' licence check.
    ''' </summary>
    Private Shared Function Controller() As frmController
        ' The default instance from My.Forms is used rather than a new frmController, so the
        ' checks read the very form the scoreboard updates; it is shown only when it isn't visible
        ' already.
        Dim Screen As frmController = Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmController
        If Not Screen.Visible Then
            Screen.Show()
            ' The pause lets the newly shown form finish showing before the caller reads or clicks
            ' its controls.
            UiThread.Pump(100)
        End If
        Return Screen
    End Function

    <Fact>
    Public Sub PeriodClockStartsStopsAndEndsAtZeroOrAtTheLengthCountingUp()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Panel = Board.ScoreboardControl
                         ' S starts and then stops the period clock; a reading between 119 and
                         ' 119.8 s shows it counted down from the 2:00 default while running and
                         ' the second press stopped it.
                         UiThread.Press(Panel, Keys.S)
                         UiThread.Pump(300)
                         UiThread.Press(Panel, Keys.S)
                         Assert.False(Panel.hPeriodTime.Running)
                         Assert.InRange(Panel.hPeriodTime.Time, TimeSpan.FromSeconds(119), TimeSpan.FromSeconds(119.8))

                         ' With half a second left, Left picks the home side for riding time, so
                         ' the S that follows starts the advantage keeper together with the period
                         ' clock.
                         Panel.hPeriodTime.Time = TimeSpan.FromSeconds(0.5)
                         UiThread.Press(Panel, Keys.Left)
                         UiThread.Press(Panel, Keys.S)
                         Assert.True(Panel.tkAdvantage.Running)
                         UiThread.Pump(150)
                         ' About 150 ms in, the tenths display must read 0.0 to 0.4: the half
                         ' second less the time run, rounded up because the clock counts down.
                         Assert.Matches("^0\.[0-4]$", Panel.ledtPeriodTime.Text)
                         UiThread.Pump(700)
                         ' By about 850 ms the clock has reached zero and stopped by itself, the
                         ' riding-time keeper has stopped with it, and the display reads exactly
                         ' 0.0.
                         Assert.False(Panel.hPeriodTime.Running)
                         Assert.False(Panel.tkAdvantage.Running)
                         Assert.Equal("0.0", Panel.ledtPeriodTime.Text)
                         UiThread.Press(Panel, Keys.S)
                         ' At zero, S no longer starts the clock.
                         Assert.False(Panel.hPeriodTime.Running)

                         ' Counting up, each period stops at its own length.
                         SBOptions.ClockDirection("PeriodDirection") = MD.Timing.TimeKeeper.CountDirectionEnum.Up
                         ' Counting up, period 1 is given 0.4 s and period 2 is given 0.8 s;
                         ' ApplyOptions makes the board take the changed options before P moves
                         ' from period 1 to period 2.
                         SBOptions.Time("PeriodLength1") = TimeSpan.FromSeconds(0.4)
                         SBOptions.Time("PeriodLength2") = TimeSpan.FromSeconds(0.8)
                         Board.ApplyOptions()
                         UiThread.Press(Panel, Keys.P)
                         ' Counting up, the new period starts from 0:00 rather than from its
                         ' length.
                         Assert.Equal("0:00", Panel.ledtPeriodTime.Text)
                         UiThread.Press(Panel, Keys.S)
                         UiThread.Pump(600)
                         ' At about 600 ms the clock is still under period 2's 0.8 s, so it runs.
                         Assert.True(Panel.hPeriodTime.Running)
                         UiThread.Pump(500)
                         Assert.False(Panel.hPeriodTime.Running)
                         ' By about 1.1 s it has stopped at exactly 0.8 s: the length of period 2,
                         ' not period 1's 0.4 s, so each period keeps its own length.
                         Assert.Equal(TimeSpan.FromSeconds(0.8), Panel.hPeriodTime.Time)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ResetClockAndSetItFromTheControlScreen()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         ' Three P presses move from period 1 to period 4.
                         UiThread.Press(Panel, Keys.P)
                         UiThread.Press(Panel, Keys.P)
                         UiThread.Press(Panel, Keys.P)
                         Panel.hPeriodTime.Time = TimeSpan.FromSeconds(5)
                         ' R puts back the current period's length, which reads 1:00 here, and
                         ' drops the 5 s set just before.
                         UiThread.Press(Panel, Keys.R)
                         Assert.Equal("1:00", Panel.ledtPeriodTime.Text)
                         Controller.ScoreboardController.tsPeriodTime.Time = New TimeSpan(0, 1, 23)
                         ' Setting the spinner and clicking Set on the control screen changes the
                         ' board's clock; after the pump both screens show 1:23.
                         Controller.ScoreboardController.btnPeriodTimeSet.PerformClick()
                         UiThread.Pump(100)
                         Assert.Equal("1:23", Panel.ledtPeriodTime.Text)
                         Assert.Equal("1:23", Controller.ScoreboardController.ledtPeriodTime.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub WrestlersScoresWithinZeroTo99()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         Dim Buttons = Controller.ScoreboardController
                         ' Q and W add one each to home and visitor, and the control screen's plus
                         ' button adds a second to the visitor, giving 1 and 2.
                         UiThread.Press(Panel, Keys.Q)
                         UiThread.Press(Panel, Keys.W)
                         Buttons.btnScoreVisitorPlus1.PerformClick()
                         Assert.Equal("1", Panel.lednPlayerScoreHome.Text)
                         Assert.Equal("2", Panel.lednPlayerScoreVisitor.Text)
                         Buttons.btnScoreHomeMinus1.PerformClick()
                         ' Two minus clicks from 1 end at 0, not -1.
                         Buttons.btnScoreHomeMinus1.PerformClick()
                         Assert.Equal("0", Panel.lednPlayerScoreHome.Text)
                         ' The visitor score is set to 99 straight through its handler; a further
                         ' W leaves it at 99, read from the control screen's mirror.
                         Panel.hPlayerScoreV.Value = "99"
                         UiThread.Press(Panel, Keys.W)
                         Assert.Equal("99", Buttons.lednPlayerScoreVisitor.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TeamScoresWithinZeroTo199()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         Dim Buttons = Controller.ScoreboardController
                         ' Plus and then two minus clicks from 0 come back to 0: a team score
                         ' doesn't go below zero.
                         Buttons.btnTeamScoreHomePlus1.PerformClick()
                         Buttons.btnTeamScoreHomeMinus1.PerformClick()
                         Buttons.btnTeamScoreHomeMinus1.PerformClick()
                         Assert.Equal("0", Panel.lednTeamScoreHome.Text)
                         ' From 198, two plus clicks stop at the 199 ceiling, and one minus goes
                         ' back to 198.
                         Panel.hTeamScoreV.Value = "198"
                         Buttons.btnTeamScoreVisitorPlus1.PerformClick()
                         Buttons.btnTeamScoreVisitorPlus1.PerformClick()
                         Assert.Equal("199", Panel.lednTeamScoreVisitor.Text)
                         Buttons.btnTeamScoreVisitorMinus1.PerformClick()
                         Assert.Equal("198", Panel.lednTeamScoreVisitor.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub PeriodLoadsItsLengthAndStaysAtLeastOne()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         For Period As Integer = 2 To 9
                             ' Eight P presses move from period 1 to period 9.
                             UiThread.Press(Panel, Keys.P)
                         Next
                         Assert.Equal("9", Panel.lednPeriod.Text)
                         ' Period 9's length is under a minute, so it shows with one decimal as
                         ' 30.0.
                         Assert.Equal("30.0", Panel.ledtPeriodTime.Text)
                         ' The control screen's minus button steps the period down to 8.
                         Controller.ScoreboardController.btnPeriodMinus1.PerformClick()
                         Assert.Equal("8", Panel.lednPeriod.Text)
                         Panel.hPeriod.Value = "1"
                         ' From period 1, minus stays at 1 and loads period 1's 2:00 length.
                         Controller.ScoreboardController.btnPeriodMinus1.PerformClick()
                         Assert.Equal("1", Panel.lednPeriod.Text)
                         Assert.Equal("2:00", Panel.ledtPeriodTime.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TypedValuesAreTakenWithEnterAndDroppedWithEscape()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         ' Selecting a display shows the highlight frame, placed so that it
                         ' encloses the display's bounds.
                         Panel.lednMatchNumber.Select()
                         UiThread.Pump(50)
                         Assert.True(Panel.MyHighlight.Visible)
                         Assert.True(Panel.MyHighlight.Bounds.Contains(Panel.lednMatchNumber.Bounds))
                         ' The digits and Return are pressed on the display itself; 12 is taken as
                         ' the match number and mirrored on the control screen.
                         For Each Key As Keys In {Keys.D1, Keys.D2, Keys.Return}
                             UiThread.Press(Panel.lednMatchNumber, Key)
                         Next
                         Assert.Equal("12", Controller.ScoreboardController.lednMatchNumber.Text)
                         ' A digit followed by Escape drops the typing and leaves 12.
                         For Each Key As Keys In {Keys.D7, Keys.Escape}
                             UiThread.Press(Panel.lednMatchNumber, Key)
                         Next
                         Assert.Equal("12", Panel.lednMatchNumber.Text)

                         ' The riding time typed goes to the side chosen.
                         UiThread.Press(Panel, Keys.Right)
                         ' Right picks the visitor, so the 1, 3, 0 typed, read as 1:30, is kept as
                         ' negative time: the keeper holds -90 s while the display shows 1:30 in
                         ' the visitor's score colour.
                         Panel.ledtTimeAdvantage.Select()
                         For Each Key As Keys In {Keys.D1, Keys.D3, Keys.D0, Keys.Return}
                             UiThread.Press(Panel.ledtTimeAdvantage, Key)
                         Next
                         Assert.Equal(New TimeSpan(0, -1, -30), Panel.tkAdvantage.ClockTime)
                         Assert.Equal("1:30", Panel.ledtTimeAdvantage.Text)
                         Assert.Equal(SBOptions.Color("ScoresVisitor"), Panel.ledtTimeAdvantage.ForeColor)
                     End Sub)
    End Sub

    <Fact>
    Public Sub RidingTimeRunsWithThePeriodClockForTheSideChosen()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         UiThread.Press(Panel, Keys.Left)
                         ' Left fills the home indicator in the home score colour and blanks the
                         ' visitor's to the background colour; picking a side by itself does not
                         ' start the keeper.
                         Assert.Equal(SBOptions.Color("ScoresHome"), Panel.shpTimeAdvantageHome.FillColor)
                         Assert.Equal(SBOptions.Color("FormBackground"), Panel.shpTimeAdvantageVisitor.FillColor)
                         Assert.False(Panel.tkAdvantage.Running)
                         ' Running the period clock for about 300 ms runs riding time with it; the
                         ' 0.2 to 0.6 s range allows for timer delays.
                         UiThread.Press(Panel, Keys.S)
                         UiThread.Pump(300)
                         UiThread.Press(Panel, Keys.S)
                         Assert.False(Panel.tkAdvantage.Running)
                         Assert.InRange(Panel.tkAdvantage.ClockTime, TimeSpan.FromSeconds(0.2), TimeSpan.FromSeconds(0.6))
                         ' Positive riding time belongs to home, so the control screen's display
                         ' takes the home colour.
                         Assert.Equal(SBOptions.Color("ScoresHome"), Controller.ScoreboardController.ledtTimeAdvantage.ForeColor)

                         ' The visitor riding takes the home advantage down, through zero.
                         Controller.ScoreboardController.tsTimeAdvantage.Time = TimeSpan.FromSeconds(0.2)
                         ' After the home advantage is set to 0.2 s from the control screen, the
                         ' click goes straight to the shape container at the centre of the visitor
                         ' shape: a shape is not a control and gets clicks only through its
                         ' container's hit test.
                         Controller.ScoreboardController.btnTimeAdvantageSetH.PerformClick()
                         UiThread.CallProtected(Panel.ShapeContainer1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, Panel.shpTimeAdvantageVisitor.Location.X + Panel.shpTimeAdvantageVisitor.Size.Width \ 2, Panel.shpTimeAdvantageVisitor.Location.Y + Panel.shpTimeAdvantageVisitor.Size.Height \ 2, 0))
                         Assert.Equal(SBOptions.Color("ScoresVisitor"), Panel.shpTimeAdvantageVisitor.FillColor)
                         ' About 600 ms of visitor riding takes 0.2 s down past zero; the keeper
                         ' goes negative and the display turns to the visitor's colour.
                         UiThread.Press(Panel, Keys.S)
                         UiThread.Pump(600)
                         UiThread.Press(Panel, Keys.S)
                         Assert.True(Panel.tkAdvantage.ClockTime < TimeSpan.Zero)
                         Assert.Equal(SBOptions.Color("ScoresVisitor"), Panel.ledtTimeAdvantage.ForeColor)

                         ' A clears the chosen side and blanks the visitor's indicator.
                         UiThread.Press(Panel, Keys.A)
                         Assert.Equal(SBOptions.Color("FormBackground"), Panel.shpTimeAdvantageVisitor.FillColor)
                         ' Once Right has picked the visitor again, a click on the riding-time
                         ' label blanks the indicator too, as the control screen's mirror shows.
                         UiThread.Press(Panel, Keys.Right)
                         UiThread.CallProtected(Panel.lblTimeAdvantage, "OnClick", EventArgs.Empty)
                         Assert.Equal(SBOptions.Color("FormBackground"), Controller.ScoreboardController.shpTimeAdvantageVisitor.FillColor)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TimeoutCountsDownOnThePeriodDisplayAndGivesItBack()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         ' A one-second timeout keeps the test short.
                         SBOptions.Time("TimeOutLength") = TimeSpan.FromSeconds(1)
                         UiThread.Press(Panel, Keys.S)
                         ' With the clock running, Pause stops it and shows the timeout label.
                         UiThread.Press(Panel, Keys.Pause)
                         Assert.False(Panel.hPeriodTime.Running)
                         Assert.True(Panel.lblTimeout.Visible)
                         UiThread.Pump(200)
                         ' During the timeout the period display counts the timeout down: about
                         ' 200 ms in, 0.8 s is left, which rounds up to 0:01.
                         Assert.Equal("0:01", Panel.ledtPeriodTime.Text)
                         ' Neither clock takes a time typed during the timeout.
                         Panel.ledtPeriodTime.Select()
                         For Each Key As Keys In {Keys.D5, Keys.Return}
                             UiThread.Press(Panel.ledtPeriodTime, Key)
                         Next
                         ' Once the timeout has run out, the label hides and the display goes back
                         ' to the period clock, at 2:00 or 1:59 depending on how long it ran
                         ' before Pause.
                         UiThread.Pump(1000)
                         Assert.False(Panel.lblTimeout.Visible)
                         Assert.Matches("^1:59$|^2:00$", Panel.ledtPeriodTime.Text)

                         ' Two Pause presses start a timeout and end it by hand, and the display
                         ' is left in Period mode.
                         UiThread.Press(Panel, Keys.Pause)
                         UiThread.Press(Panel, Keys.Pause)
                         Assert.False(Panel.lblTimeout.Visible)
                         Assert.Equal(ucScoreboard.ShowModeEnum.Period, Panel.ShowMode)
                     End Sub)
    End Sub

    <Fact>
    Public Sub GameClockSwitchShowsTheTimeOfDayWhileTheClockIsStopped()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         ' With the clock stopped, C shows the time of day in the form the LED
                         ' uses.
                         UiThread.Press(Panel, Keys.C)
                         UiThread.Pump(100)
                         Assert.Equal(MD.Common.CommonFunctions.GetCurrentTimeForLed(), Panel.ledtPeriodTime.Text)
                         UiThread.Press(Panel, Keys.C)
                         ' C again goes back to the period time, still the 2:00 default.
                         Assert.Equal("2:00", Panel.ledtPeriodTime.Text)
                         ' With the clock running, C does not switch: the mode stays Period.
                         UiThread.Press(Panel, Keys.S)
                         UiThread.Press(Panel, Keys.C)
                         Assert.Equal(ucScoreboard.ShowModeEnum.Period, Panel.ShowMode)
                     End Sub)
    End Sub

    <Fact>
    Public Sub BuzzerLoopsWhileItsKeyOrButtonIsHeld()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         ' Key events go in through the form's protected OnKeyDown and OnKeyUp, so
                         ' the form's own handling of a held key runs.
                         UiThread.CallProtected(Board, "OnKeyDown", New KeyEventArgs(Keys.B))
                         ' The buzzer loops while B is down and stops when it comes up.
                         Assert.True(Board.psBuzzer.IsLooping)
                         UiThread.CallProtected(Board, "OnKeyUp", New KeyEventArgs(Keys.B))
                         Assert.False(Board.psBuzzer.IsLooping)
                         ' Pressed again and again before the sound has ended, it plays on.
                         For Press As Integer = 1 To 100
                             ' Sleeps of 0 to 4 ms between down and up make each press far shorter
                             ' than the sound; there is no assertion here, but the button checks
                             ' that follow must still work.
                             UiThread.CallProtected(Board, "OnKeyDown", New KeyEventArgs(Keys.B))
                             Threading.Thread.Sleep(Press Mod 5)
                             UiThread.CallProtected(Board, "OnKeyUp", New KeyEventArgs(Keys.B))
                         Next
                         Dim Button = Controller.ScoreboardController.btnBuzzer
                         ' Holding the control screen's buzzer button loops the same buzzer, and
                         ' releasing it stops it.
                         UiThread.CallProtected(Button, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                         Assert.True(Board.psBuzzer.IsLooping)
                         UiThread.CallProtected(Button, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                         Assert.False(Board.psBuzzer.IsLooping)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InjuryPanelRunsItsClocksAndStopsThemWhenHidden()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Injury = Board.InjuryControl
                         UiThread.Press(Board.ScoreboardControl, Keys.S)
                         UiThread.Press(Board.ScoreboardControl, Keys.I)
                         Assert.True(Injury.Visible)
                         Assert.True(Controller.InjuryController.Visible)
                         Assert.False(Board.ScoreboardControl.hPeriodTime.Running)
                         ' The six keys start the six injury clocks: blood, injury and recovery
                         ' for each side.
                         For Each Key As Keys In {Keys.Insert, Keys.Delete, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown}
                             UiThread.Press(Injury, Key)
                         Next
                         ' After about 1.1 s every clock runs; blood reads 4:59 and injury 1:29,
                         ' counting down from 5:00 and 1:30 with the display rounded up.
                         UiThread.Pump(1100)
                         For Each Clock In {Injury.hBloodH, Injury.hBloodV, Injury.hInjuryH, Injury.hInjuryV, Injury.hRecoveryH, Injury.hRecoveryV}
                             Assert.True(Clock.Running)
                         Next
                         Assert.Equal("4:59", Controller.InjuryController.ledtBloodV.Text)
                         Assert.Equal("1:29", Injury.ledtInjuryH.Text)
                         ' The recovery button for the visitor stops that clock only.
                         Controller.InjuryController.btnRecoveryStartStopVisitor.PerformClick()
                         Assert.False(Injury.hRecoveryV.Running)
                         UiThread.Press(Injury, Keys.I)
                         Assert.False(Injury.Visible)
                         Assert.False(Injury.hBloodH.Running)

                         ' Shown from the control screen, a blood clock started by its button is
                         ' stopped by Resume Match, which brings back the scoreboard panel.
                         Controller.ScoreboardController.btnShowInjury.PerformClick()
                         Controller.InjuryController.btnBloodStartStopHome.PerformClick()
                         Assert.True(Injury.hBloodH.Running)
                         Controller.InjuryController.btnResumeMatch.PerformClick()
                         Assert.False(Injury.hBloodH.Running)
                         Assert.True(Board.ScoreboardControl.Visible)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InjuryPanelShownFirstInFullScreenFillsTheScreen()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         ' A panel not shown yet, joined to the scoreboard as its designer joins InjuryControl.
                         Dim Injury As New ucInjury With {.Dock = DockStyle.Fill, .Size = New Size(952, 532), .Visible = False}
                         ' The panel goes full screen with F11 before it is first shown, so its
                         ' first layout is done at full-screen size.
                         Board.Controls.Add(Injury)
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         Injury.Visible = True
                         UiThread.Pump(100)
                         ' The visitor's clocks end as far from the right edge as the home clocks start from the left.
                         Dim Margins As Integer() = {Board.ClientSize.Width - Injury.ledtBloodV.Right - Injury.ledtBloodH.Left, Board.ClientSize.Height - Injury.ledtRecoveryV.Bottom}
                         ' The panel is removed and full screen left before the asserts, so the
                         ' board is back in its window whatever they find.
                         Injury.Dispose()
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         ' The two side margins may differ by up to 3 pixels, and the recovery
                         ' clocks must end within 20 pixels above the bottom.
                         Assert.InRange(Margins(0), -3, 3)
                         Assert.InRange(Margins(1), 0, 20)
                     End Sub)
    End Sub

    <Fact>
    Public Sub NewMatchResetsTheBoutAndKeepsTeamScoresMatchAndWeight()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Panel = Board.ScoreboardControl
                         ' Team score, match number and weight are set straight through their
                         ' handlers; these are what M must keep.
                         Panel.hTeamScoreH.Value = "12"
                         Panel.hMatchNumber.Value = "7"
                         Panel.hWeight.Value = "157"
                         ' Q, W, P, Left and S give scores, period 2, a riding side and a running
                         ' clock, all of which M must clear.
                         For Each Key As Keys In {Keys.Q, Keys.W, Keys.P, Keys.Left, Keys.S}
                             UiThread.Press(Panel, Key)
                         Next
                         UiThread.Pump(200)
                         ' A timeout is left running and the home blood clock is moved off 5:00
                         ' before the reset.
                         UiThread.Press(Panel, Keys.Pause)
                         Board.InjuryControl.hBloodH.Time = TimeSpan.FromSeconds(3)
                         UiThread.Press(Panel, Keys.M)
                         ' M restores player scores 0, period 1, 2:00, riding time 0.0 and blood
                         ' 5:00, and ends the timeout.
                         Assert.Equal({"0", "0", "1", "2:00", "0.0", "5:00"}, {Panel.lednPlayerScoreHome.Text, Panel.lednPlayerScoreVisitor.Text, Panel.lednPeriod.Text, Panel.ledtPeriodTime.Text, Panel.ledtTimeAdvantage.Text, Board.InjuryControl.ledtBloodH.Text})
                         Assert.False(Panel.lblTimeout.Visible)
                         Assert.Equal({"12", "7", "157"}, {Panel.lednTeamScoreHome.Text, Panel.lednMatchNumber.Text, Panel.lednWeight.Text})
                         Panel.hPlayerScoreH.Value = "3"
                         ' The control screen's reset button clears a player score the same way.
                         Controller.ScoreboardController.btnResetMatch.PerformClick()
                         Assert.Equal("0", Panel.lednPlayerScoreHome.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpFile()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         ' Help windows left open by earlier tests are closed first, so
                         ' HelpWindow's Single finds only the new one.
                         CloseHelp()
                         UiThread.Press(Board.ScoreboardControl, Keys.F1)
                         Dim Help = HelpWindow()
                         Assert.Contains("Start or stop the period clock", Help.Controls(0).Text)
                         ' The help window is owned by the form that asked for it.
                         Assert.Same(Board, Help.Owner)
                     End Sub)
    End Sub

    <Fact>
    Public Sub FullScreenAndBackAndTheWindowStateSavedOnClose()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Before As Rectangle = Board.Bounds
                         ' F11 drops the border and fills the screen, and F11 again restores the
                         ' exact bounds from before.
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         Assert.Equal(FormBorderStyle.None, Board.FormBorderStyle)
                         Assert.Equal(Screen.FromControl(Board).Bounds, Board.Bounds)
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         Assert.Equal(Before, Board.Bounds)
                         ' F11 on the control screen toggles it the same way, back to a sizable
                         ' border.
                         UiThread.Press(Controller.ScoreboardController, Keys.F11)
                         Assert.Equal(FormBorderStyle.None, Controller.FormBorderStyle)
                         UiThread.Press(Controller.ScoreboardController, Keys.F11)
                         Assert.Equal(FormBorderStyle.Sizable, Controller.FormBorderStyle)

                         ' Closed in full screen, it keeps the bounds from before.
                         Board.Bounds = New Rectangle(40, 30, 700, 420)
                         ' The board gets known bounds, 40, 30, 700 by 420, before it goes full
                         ' screen.
                         Before = Board.Bounds
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         ' Closing is simulated through OnFormClosed, so the form stays usable;
                         ' the state saved must be the windowed bounds, not the screen-sized ones.
                         UiThread.CallProtected(Board, "OnFormClosed", New FormClosedEventArgs(CloseReason.UserClosing))
                         UiThread.Press(Board.ScoreboardControl, Keys.F11)
                         Dim Restarted As New Form With {.StartPosition = FormStartPosition.Manual}
                         ' A new form with a manual start position loads the state saved under the
                         ' program's name and must take the bounds from before full screen.
                         Assert.True(New MD.Common.WindowState("Wrestling Collegiate Scoreboard", "Scoreboard", Restarted).Load())
                         Assert.Equal(Before, Restarted.Bounds)
                         Restarted.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub LicenceCheckShowsItsNoticeWithoutStoppingTheMatch()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         ' The licence timer is already enabled once the board starts.
                         Assert.True(Board.tmrReg.Enabled)
                         UiThread.Press(Board.ScoreboardControl, Keys.S)
                         ' Ctrl+Alt+Shift+R runs the licence check at once; the board gains a
                         ' control whose text contains Unregistered, and the period clock started
                         ' by S keeps running.
                         UiThread.Press(Board.ScoreboardControl, Keys.R Or Keys.Control Or Keys.Alt Or Keys.Shift)
                         Assert.Contains(Board.Controls.Cast(Of Control), Function(c) c.Text.Contains("Unregistered"))
                         Assert.True(Board.ScoreboardControl.hPeriodTime.Running)
                         ' S stops the clock again.
                         UiThread.Press(Board.ScoreboardControl, Keys.S)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ResizingStretchesThePanelAndFitsTheNames()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Panel = Board.ScoreboardControl
                         ' The long home name has to shrink to fit the name label once
                         ' ApplyOptions takes it.
                         SBOptions.Text("TeamNameHome") = "A rather long name for the home team"
                         Board.ApplyOptions()
                         ' At 600 by 340 every child of the panel must stay inside its client
                         ' area; a failure names the child.
                         Board.ClientSize = New Size(600, 340)
                         UiThread.Pump(100)
                         For Each Child As Control In Panel.Controls
                             Assert.True(Panel.ClientRectangle.Contains(Child.Bounds), Child.Name)
                         Next
                         ' The shape's rectangle is built from Location and Size because a shape
                         ' is not a control and exposes no public Bounds.
                         Assert.True(New Rectangle(Panel.shpInner.Location, Panel.shpInner.Size).Contains(Panel.ledtPeriodTime.Bounds))
                         ' The long name's measured width fits its label, and both team names
                         ' share one font size.
                         Assert.True(TextRenderer.MeasureText(Panel.lblTeamNameHome.Text, Panel.lblTeamNameHome.Font).Width <= Panel.lblTeamNameHome.Width)
                         Assert.Equal(Panel.lblTeamNameHome.Font.Size, Panel.lblTeamNameVisitor.Font.Size)
                         ' At 1000 by 560 the period time's font grows above 100.
                         Board.ClientSize = New Size(1000, 560)
                         UiThread.Pump(100)
                         Assert.True(Panel.ledtPeriodTime.FontSize > 100)
                         ' The control screen's children must likewise stay inside it at 500 by
                         ' 300.
                         Controller.ClientSize = New Size(500, 300)
                         UiThread.Pump(100)
                         For Each Child As Control In Controller.ScoreboardController.Controls
                             Assert.True(Controller.ScoreboardController.ClientRectangle.Contains(Child.Bounds), Child.Name)
                         Next
                     End Sub)
    End Sub

    Private Shared Function AllControls(ByVal root As Control) As IEnumerable(Of Control)
        ' Depth first: each control comes before its own descendants, through every level.
        Return root.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Sub CloseHelp()
        ' ToList copies OpenForms first, because Close removes forms from that collection during
        ' the loop.
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A help window is recognised as a form whose first control is a RichTextBox.
            If Open.Controls.Count > 0 AndAlso TypeOf Open.Controls(0) Is RichTextBox Then Open.Close()
        Next
    End Sub

    Private Shared Function HelpWindow() As Form
        UiThread.Pump(200)
        ' Single throws unless exactly one visible help window is open, so it also checks that a
        ' single one opened.
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.Visible AndAlso f.Controls.Count > 0 AndAlso TypeOf f.Controls(0) Is RichTextBox)
    End Function

    Private Shared Function Options() As frmOptions
        ' A function rather than a stored form, so each use reads My.Forms again and gets the
        ' default instance current at that moment.
        Return Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmOptions
    End Function

    <Fact>
    Public Sub OptionsTakenWithOkAreSavedAndTakeEffectAndCancelChangesNothing()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         Dim Panel = Board.ScoreboardControl
                         ' The last lambda, F2, opens the options dialog and the middle one acts
                         ' in it; typing a name and then cancelling must leave Home Team.
                         UiThread.InDialog(AddressOf Options, Sub()
                                                                 Options.tsTeamNameHome.Text = "Lions"
                                                                 Options.btnCancel.PerformClick()
                                                             End Sub, Sub() UiThread.Press(Panel, Keys.F2))
                         Assert.Equal("Home Team", Panel.lblTeamNameHome.Text)

                         UiThread.InDialog(AddressOf Options, Sub()
                                                                 Dim Dialog = Options()
                                                                 ' The dialog shows the defaults: Home Team, and Q
                                                                 ' for home plus one.
                                                                 Assert.Equal("Home Team", Dialog.tsTeamNameHome.Text)
                                                                 Assert.Equal(Keys.Q, Dialog.ksHomePlus1.KeyCode)
                                                                 Dialog.tsTeamNameHome.Text = "Lions"
                                                                 ' Key boxes are driven through their inner TextBox's
                                                                 ' OnKeyDown: J is taken for home plus one.
                                                                 UiThread.CallProtected(Dialog.ksHomePlus1.Controls.OfType(Of TextBox).Single(), "OnKeyDown", New KeyEventArgs(Keys.J))
                                                                 ' F1 is not taken for visitor plus one, which stays
                                                                 ' W.
                                                                 UiThread.CallProtected(Dialog.ksVisitorPlus1.Controls.OfType(Of TextBox).Single(), "OnKeyDown", New KeyEventArgs(Keys.F1))
                                                                 Assert.Equal(Keys.W, Dialog.ksVisitorPlus1.KeyCode)
                                                                 ' One click on the check box unticks showing the
                                                                 ' control screen.
                                                                 UiThread.CallProtected(Dialog.chkShowControlScreen, "OnClick", EventArgs.Empty)
                                                                 Assert.Equal(CheckState.Unchecked, Dialog.chkShowControlScreen.CheckState)
                                                                 Dialog.udSelectedThickness.Value = 3
                                                                 Dialog.btnOk.PerformClick()
                                                             End Sub, Sub() UiThread.Press(Panel, Keys.F2))
                         ' After OK the name reaches both screens, the highlight is 3 thick and
                         ' the control screen is hidden.
                         Assert.Equal("Lions", Panel.lblTeamNameHome.Text)
                         Assert.Equal("Lions", Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmController.ScoreboardController.lblTeamNameHome.Text)
                         Assert.Equal(3L, Panel.MyHighlight.Thickness)
                         Assert.False(Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmController.Visible)
                         ' J now scores for home and W for the visitor.
                         UiThread.Press(Panel, Keys.J)
                         UiThread.Press(Panel, Keys.W)
                         Assert.Equal({"1", "1"}, {Panel.lednPlayerScoreHome.Text, Panel.lednPlayerScoreVisitor.Text})

                         ' A fresh OptionStore declares the two options with their defaults before
                         ' loading, as a restarted program would, and finds the saved Lions and J.
                         Dim Restarted As New MD.Options.OptionStore
                         Restarted.TextAdd("TeamNameHome", "")
                         Restarted.KeyAdd("HomeScorePlus1", Keys.Q)
                         Restarted.LoadFromRegistry("Wrestling Collegiate Scoreboard")
                         Assert.Equal("Lions", Restarted.Text("TeamNameHome"))
                         Assert.Equal(Keys.J, Restarted.Key("HomeScorePlus1"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub DigitTypeChosenInTheOptionsRedrawsEveryDisplay()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Fresh()
                         UiThread.InDialog(AddressOf Options, Sub()
                                                                 ' Among the LEDNumbers in the digit-type picker, the
                                                                 ' FontDigit sample is the one whose parent's Tag is
                                                                 ' FontDigit; a click on it picks that type.
                                                                 Dim Sample = AllControls(Options.dsDigitType).OfType(Of MD.LED.LEDNumber).Single(Function(d) d.Parent.Tag.Equals(MD.LED.LEDTypeEnum.FontDigit))
                                                                 UiThread.CallProtected(Sample, "OnClick", EventArgs.Empty)
                                                                 Options.btnOk.PerformClick()
                                                             End Sub, Sub() UiThread.Press(Board.ScoreboardControl, Keys.F2))
                         Dim Displays = AllControls(Board).Concat(AllControls(Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmController)).OfType(Of MD.LED.LEDBase).ToList()
                         ' The board and the control screen hold 30 LED displays between them, and
                         ' every one must take the chosen digit type.
                         Assert.Equal(30, Displays.Count)
                         Assert.All(Displays, Sub(d) Assert.Equal(MD.LED.LEDTypeEnum.FontDigit, d.DigitType))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ControlScreenMirrorsTheScoreboardAndItsButtonsAndKeysDriveIt()
        UiThread.Run(Sub()
                         Dim Panel = UiThread.Fresh().ScoreboardControl
                         Dim Screen = Controller.ScoreboardController
                         ' Q pressed on a control-screen button still scores for home.
                         UiThread.Press(Screen.btnScoreHomePlus1, Keys.Q)
                         Assert.Equal("1", Screen.lednPlayerScoreHome.Text)
                         ' The control screen mirrors the board's colours.
                         Assert.Equal(Panel.ledtPeriodTime.ForeColor, Screen.ledtPeriodTime.ForeColor)
                         Assert.Equal(Panel.BackColor, Screen.BackColor)
                         ' Period goes to 2, and the control screen's start/stop runs the board's
                         ' clock.
                         Screen.btnPeriodPlus1.PerformClick()
                         Screen.btnPeriodClockStartStop.PerformClick()
                         Assert.True(Panel.hPeriodTime.Running)
                         ' During a timeout the control screen shows its own label and disables
                         ' its start/stop button.
                         Screen.btnTimeOut.PerformClick()
                         Assert.True(Screen.lblTimeout.Visible)
                         Assert.False(Screen.btnPeriodClockStartStop.Enabled)
                         Screen.btnTimeOut.PerformClick()
                         ' After the timeout is ended, the game clock button switches the board to
                         ' the time of day, and a second click switches it back.
                         Screen.btnGameClock.PerformClick()
                         Assert.Equal(ucScoreboard.ShowModeEnum.CurrentTime, Panel.ShowMode)
                         Screen.btnGameClock.PerformClick()
                         ' Reset loads period 2's length, 2:00, shown on the control screen.
                         Screen.btnPeriodClockReset.PerformClick()
                         UiThread.Pump(100)
                         Assert.Equal({"2", "2:00"}, {Screen.lednPeriod.Text, Screen.ledtPeriodTime.Text})
                         CloseHelp()
                         Screen.btnHelp.PerformClick()
                         ' Help opened from the control screen is owned by the control screen's
                         ' form.
                         Assert.Same(Screen.ParentForm, HelpWindow().Owner)
                     End Sub)
    End Sub

End Class
