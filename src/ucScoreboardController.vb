' Operator panel for the scoreboard: each button, shape and label handler here forwards its action
' to frmScoreboard.ScoreboardControl, which changes scores, period, clocks, time advantage, buzzer
' and dialogs. Key presses from the panel and from most of its child controls go through one
' KeyDown handler into the scoreboard's own key handler, and PreviewKeyDown marks arrow keys as
' input keys on the buttons and shapes so they reach it. Layout depends on call order: Load
' creates the auto-size font helpers, RecordProps must run before resizing has any effect, and
' from then on each SizeChanged re-stretches the children, clears the highlight and refreshes the
' fonts.
Partial Friend Class ucScoreboardController


#Region " Common "

    ''' <summary>
    ''' Stays Nothing until RecordProps runs, and SizeChanged skips all layout work while it is
    ''' Nothing.
    ''' </summary>
    Private m_oStretch As MD.Common.Stretch
    ''' <summary>
    ''' Built around this control and used in SizeChanged to bracket the stretch between Cover and
    ''' Uncover.
    ''' </summary>
    Private m_oCover As New MD.Common.RedrawCover(Me)

#End Region

#Region " User Controls Events "

    Private Sub btnScoreHomePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomePlus1.Click
        frmScoreboard.ScoreboardControl.ScorePlayerHomePlus1()
    End Sub

    Private Sub btnScoreVisitorPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorPlus1.Click
        frmScoreboard.ScoreboardControl.ScorePlayerVisitorPlus1()
    End Sub

    Private Sub btnPeriodPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodPlus1.Click
        frmScoreboard.ScoreboardControl.PeriodPlus1()
    End Sub

    Private Sub btnPeriodMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodMinus1.Click
        frmScoreboard.ScoreboardControl.PeriodMinus1()
    End Sub

    Private Sub btnPeriodClockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodClockReset.Click
        frmScoreboard.ScoreboardControl.PeriodClockReset()
    End Sub

    Private Sub btnPeriodClockStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodClockStartStop.Click
        frmScoreboard.ScoreboardControl.PeriodClockStartStop()
    End Sub

    Private Sub btnResetMatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetMatch.Click
        frmScoreboard.ScoreboardControl.ResetMatch()
    End Sub

    Private Sub btnTeamScorePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamScoreHomePlus1.Click
        ' Read-modify-write of the display value with no bound checked here, so any limit is up to
        ' the Value setter of hTeamScoreH.
        frmScoreboard.ScoreboardControl.hTeamScoreH.Value = frmScoreboard.ScoreboardControl.hTeamScoreH.Value + 1

    End Sub

    Private Sub btnTeamScoreMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamScoreHomeMinus1.Click
        ' Nothing here stops the value from going below zero; whatever range applies is enforced,
        ' if at all, by the Value setter.
        frmScoreboard.ScoreboardControl.hTeamScoreH.Value = frmScoreboard.ScoreboardControl.hTeamScoreH.Value - 1
    End Sub

    Private Sub btnTeamScoreVisitorPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamScoreVisitorPlus1.Click
        frmScoreboard.ScoreboardControl.hTeamScoreV.Value = frmScoreboard.ScoreboardControl.hTeamScoreV.Value + 1
    End Sub

    Private Sub btnTeamScoreVisitorMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamScoreVisitorMinus1.Click
        frmScoreboard.ScoreboardControl.hTeamScoreV.Value = frmScoreboard.ScoreboardControl.hTeamScoreV.Value - 1
    End Sub

    ''' <summary>
    ''' Shared by the panel itself and the listed displays, buttons, shapes and time selectors, so a
    ''' key goes to the scoreboard whichever of them has focus.
    ''' </summary>
    Friend Sub ucScoreboardController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, lednMatchNumber.KeyDown, lednWeight.KeyDown, lednTeamScoreVisitor.KeyDown, lednTeamScoreHome.KeyDown, lednPeriod.KeyDown, lednPlayerScoreVisitor.KeyDown, lednPlayerScoreHome.KeyDown, ledtPeriodTime.KeyDown, ledtTimeAdvantage.KeyDown, btnScoreHomePlus1.KeyDown, btnScoreVisitorPlus1.KeyDown, btnPeriodPlus1.KeyDown, btnPeriodMinus1.KeyDown, btnPeriodClockReset.KeyDown, btnPeriodClockStartStop.KeyDown, btnResetMatch.KeyDown, btnTeamScoreHomeMinus1.KeyDown, btnTeamScoreHomePlus1.KeyDown, btnTeamScoreVisitorMinus1.KeyDown, btnTeamScoreVisitorPlus1.KeyDown, shpTimeAdvantageHome.KeyDown, shpTimeAdvantageVisitor.KeyDown, tsPeriodTime.KeyDown, btnPeriodTimeSet.KeyDown, btnTimeAdvantageSetH.KeyDown, tsTimeAdvantage.KeyDown, btnTimeAdvantageSetV.KeyDown, btnScoreHomeMinus1.KeyDown, btnScoreVisitorMinus1.KeyDown, btnShowInjury.KeyDown, btnExit.KeyDown, btnTimeOut.KeyDown, btnGameClock.KeyDown, btnOptions.KeyDown, btnHelp.KeyDown, btnBuzzer.KeyDown

        ' Left and Right are kept back while a text box or time selector is active so they can be
        ' used for editing there; Up, Down and every other key are always forwarded.
        Select Case e.KeyCode
            Case Keys.Left, Keys.Right
                If ActiveControlIsInputField() = True Then Exit Sub
        End Select

        ' send key to control window
        frmScoreboard.ScoreboardControl.ucScoreboard_KeyDown(sender, e)

    End Sub

    ''' <summary>
    ''' Returns True only when the focused child is a TextBox or an MD.Options.TimeSelect (or a type
    ''' derived from either); when no child is active, both TypeOf tests fail and the result is
    ''' False.
    ''' </summary>
    Private Function ActiveControlIsInputField() As Boolean

        Dim oControl As Object = ActiveControl

        ' is control a text box or time select field?
        If TypeOf oControl Is System.Windows.Forms.TextBox Then
            Return True
        End If
        If TypeOf oControl Is MD.Options.TimeSelect Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Font helpers created in Load, each bound to one label or to a home/visitor pair of labels,
    ''' and refreshed together after every stretch.
    ''' </summary>
    Private tasPlayerName As MD.Common.TextAutoSize
    Private tasMatch As MD.Common.TextAutoSize
    Private tasPeriod As MD.Common.TextAutoSize
    Private tasWeight As MD.Common.TextAutoSize
    Private tasTeamName As MD.Common.TextAutoSize
    Private tasTimeAdvantage As MD.Common.TextAutoSize


    ''' <summary>
    ''' All six helpers are assigned together here, which is why SizeChanged tests only
    ''' tasPlayerName before refreshing all of them.
    ''' </summary>
    Private Sub ucScoreboardController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tasPlayerName = New MD.Common.TextAutoSize(False, lblPlayerNameHome, lblPlayerNameVisitor)
        tasMatch = New MD.Common.TextAutoSize(False, lblMatchNumber)
        tasPeriod = New MD.Common.TextAutoSize(False, lblPeriod)
        tasWeight = New MD.Common.TextAutoSize(False, lblWeight)
        tasTeamName = New MD.Common.TextAutoSize(False, lblTeamNameHome, lblTeamNameVisitor)
        tasTimeAdvantage = New MD.Common.TextAutoSize(False, lblTimeAdvantage)
    End Sub

    Private Sub lednPlayerScoreVisitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lednPlayerScoreVisitor.Load

    End Sub

    ''' <summary>
    ''' Order matters: the children are stretched under the cover, the highlight is cleared, and
    ''' only then are the fonts refreshed, so the helpers work on the labels' stretched sizes.
    ''' </summary>
    Private Sub ucScoreboardController_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        If Not IsNothing(m_oStretch) Then

            m_oCover.Cover()
            m_oStretch.StretchProps(Nothing)
            m_oCover.Uncover()

            ' Passes Nothing, where HighlightElement_Enter passes the focused display, so no
            ' element is left selected after the layout changes.
            MyHighlight.SelectedElement(Nothing, False)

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

    Private Sub btnPeriodTimeSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodTimeSet.Click
        ' Copies the time picked in the period-time selector into the scoreboard's period time
        ' display.
        frmScoreboard.ScoreboardControl.hPeriodTime.Time = tsPeriodTime.Time
    End Sub

    Private Sub btnTimeAdvantageSetH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeAdvantageSetH.Click
        ' For home the selector time is stored as is; the visitor button stores it negated, so the
        ' sign of ClockTime records the side, e.g. a selection of 0:30 gives +0:30 here and -0:30
        ' for visitor.
        frmScoreboard.ScoreboardControl.tkAdvantage.ClockTime = tsTimeAdvantage.Time
        frmScoreboard.ScoreboardControl.TimeAdvantage(ucScoreboard.TimeAdvantageEnum.Home)
        ' Runs after both the clock time and the side are set, so the update sees the new values.
        frmScoreboard.ScoreboardControl.UpdateTimeAdvantage()
    End Sub

    Private Sub btnTimeAdvantageSetV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeAdvantageSetV.Click
        ' Same steps as the home button, but with the time negated before it is stored.
        frmScoreboard.ScoreboardControl.tkAdvantage.ClockTime = tsTimeAdvantage.Time.Negate
        frmScoreboard.ScoreboardControl.TimeAdvantage(ucScoreboard.TimeAdvantageEnum.Visitor)
        frmScoreboard.ScoreboardControl.UpdateTimeAdvantage()
    End Sub

    Private Sub btnScoreHomeMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreHomeMinus1.Click
        ' Same unchecked decrement as the team score buttons, applied to the home player score.
        frmScoreboard.ScoreboardControl.hPlayerScoreH.Value = frmScoreboard.ScoreboardControl.hPlayerScoreH.Value - 1
    End Sub

    Private Sub btnScoreVisitorMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreVisitorMinus1.Click
        frmScoreboard.ScoreboardControl.hPlayerScoreV.Value = frmScoreboard.ScoreboardControl.hPlayerScoreV.Value - 1
    End Sub

    ''' <summary>
    ''' Clicking a side's shape only changes which side holds the advantage; unlike the Set buttons
    ''' it leaves the advantage clock time unchanged and does not call UpdateTimeAdvantage.
    ''' </summary>
    Private Sub shpTimeAdvantageHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageHome.Click
        frmScoreboard.ScoreboardControl.TimeAdvantage(ucScoreboard.TimeAdvantageEnum.Home)
    End Sub

    Private Sub shpTimeAdvantageVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageVisitor.Click
        frmScoreboard.ScoreboardControl.TimeAdvantage(ucScoreboard.TimeAdvantageEnum.Visitor)
    End Sub

    ''' <summary>
    ''' Clicking the advantage label passes None, so neither side holds the advantage.
    ''' </summary>
    Private Sub lblTimeAdvantage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeAdvantage.Click
        frmScoreboard.ScoreboardControl.TimeAdvantage(ucScoreboard.TimeAdvantageEnum.None)
    End Sub


    Private Sub btnShowInjury_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInjury.Click
        ' Only sets the flag to True; nothing in this control sets it back.
        frmScoreboard.InjuryShown = True
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closes the whole scoreboard form, not just this panel.
        frmScoreboard.Close()
    End Sub

#Region " Highlight "

    ''' <summary>
    ''' Buttons, shapes and time selectors clear the highlight when they take focus, while the value
    ''' displays below select themselves instead.
    ''' </summary>
    Private Sub HighlightNothing_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shpTimeAdvantageHome.Enter, shpTimeAdvantageVisitor.Enter, tsPeriodTime.Enter, btnPeriodTimeSet.Enter, btnTimeAdvantageSetH.Enter, tsTimeAdvantage.Enter, btnTimeAdvantageSetV.Enter, btnScoreHomeMinus1.Enter, btnScoreVisitorMinus1.Enter, btnShowInjury.Enter, btnExit.Enter, btnTimeOut.Enter, btnGameClock.Enter, btnOptions.Enter, btnHelp.Enter, btnBuzzer.Enter, btnScoreHomePlus1.Enter, btnScoreVisitorPlus1.Enter, btnPeriodPlus1.Enter, btnPeriodMinus1.Enter, btnPeriodClockReset.Enter, btnPeriodClockStartStop.Enter, btnResetMatch.Enter, btnTeamScoreHomeMinus1.Enter, btnTeamScoreHomePlus1.Enter, btnTeamScoreVisitorMinus1.Enter, btnTeamScoreVisitorPlus1.Enter

        MyHighlight.SelectNothing()

    End Sub

    Private Sub HighlightElement_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lednPlayerScoreVisitor.Enter, lednPlayerScoreHome.Enter, lednTeamScoreVisitor.Enter, lednTeamScoreHome.Enter, lednWeight.Enter, lednMatchNumber.Enter, lednPeriod.Enter, ledtPeriodTime.Enter, ledtTimeAdvantage.Enter

        ' The display that took focus becomes the highlighted element.
        MyHighlight.SelectedElement(sender, False)

    End Sub

    ''' <summary>
    ''' By default WinForms uses arrow keys to move focus; setting IsInputKey makes them raise
    ''' KeyDown, so ucScoreboardController_KeyDown can forward them. The time selectors and value
    ''' displays are not in this list and keep their default arrow handling.
    ''' </summary>
    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, shpTimeAdvantageHome.PreviewKeyDown, shpTimeAdvantageVisitor.PreviewKeyDown, btnPeriodTimeSet.PreviewKeyDown, btnTimeAdvantageSetH.PreviewKeyDown, btnTimeAdvantageSetV.PreviewKeyDown, btnScoreHomeMinus1.PreviewKeyDown, btnScoreVisitorMinus1.PreviewKeyDown, btnShowInjury.PreviewKeyDown, btnExit.PreviewKeyDown, btnTimeOut.PreviewKeyDown, btnGameClock.PreviewKeyDown, btnOptions.PreviewKeyDown, btnHelp.PreviewKeyDown, btnBuzzer.PreviewKeyDown, btnScoreHomePlus1.PreviewKeyDown, btnScoreVisitorPlus1.PreviewKeyDown, btnPeriodPlus1.PreviewKeyDown, btnPeriodMinus1.PreviewKeyDown, btnPeriodClockReset.PreviewKeyDown, btnPeriodClockStartStop.PreviewKeyDown, btnResetMatch.PreviewKeyDown, btnTeamScoreHomeMinus1.PreviewKeyDown, btnTeamScoreHomePlus1.PreviewKeyDown, btnTeamScoreVisitorMinus1.PreviewKeyDown, btnTeamScoreVisitorPlus1.PreviewKeyDown

        ' Uses Or, so all four comparisons are evaluated; any one of them matching is enough.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or _
           e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            e.IsInputKey = True

        End If
    End Sub

#End Region

    ''' <summary>
    ''' The buttons below act only by forwarding to the matching method on the scoreboard control.
    ''' </summary>
    Private Sub btnTimeOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeOut.Click
        frmScoreboard.ScoreboardControl.TimeOutPressed()
    End Sub

    Private Sub btnGameClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGameClock.Click
        frmScoreboard.ScoreboardControl.GameClockSwitch()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        frmScoreboard.ScoreboardControl.ShowHelp()
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        frmScoreboard.ScoreboardControl.ShowOptions()
    End Sub

    Private Sub btnBuzzer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuzzer.Click

    End Sub

    ''' <summary>
    ''' The buzzer sounds only while the mouse button is held: MouseDown starts it and MouseUp stops
    ''' it.
    ''' </summary>
    Private Sub btnBuzzer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzer.MouseDown
        frmScoreboard.ScoreboardControl.BuzzerStart()
    End Sub

    Private Sub btnBuzzer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBuzzer.MouseUp
        frmScoreboard.ScoreboardControl.BuzzerStop()
    End Sub

#End Region

#Region " Scaling "

    ''' <summary>
    ''' The shapes in ShapeContainer1 are scaled by the shared helper with the same factor and
    ''' bounds, then the base call scales the ordinary child controls.
    ''' </summary>
    Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)

        ' Scale the shapes collection
        MD.Common.CommonFunctions.ScaleShapes(Me.ShapeContainer1, factor, specified)

        MyBase.ScaleControl(factor, specified)

    End Sub


    ''' <summary>
    ''' Each call replaces the Stretch object and records the current layout again, so it should run
    ''' once the children are in their reference positions; until it is first called, resizing does
    ''' nothing.
    ''' </summary>
    Public Sub RecordProps()

        m_oStretch = New MD.Common.Stretch(Me, Nothing)

        m_oStretch.RecordProps()

    End Sub

#End Region

End Class
