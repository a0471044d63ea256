''' <summary>
''' Edits a private copy of the scoreboard options and commits it only when the dialog is closed
''' with OK. On load, PageOptionStore is filled from SBOptions, the key and color transfer objects
''' are bound to their selectors and loaded from that copy, and the remaining controls are set from
''' it. After that, the other controls' change handlers write each new value straight back into
''' PageOptionStore under a fixed key name. Closing with OK copies PageOptionStore over SBOptions
''' and saves it to the registry, and any other close discards the copy. Key names must match
''' exactly between the load code and the change handlers, or a value is read from one entry and
''' saved to another.
''' </summary>
Friend Class frmOptions

#Region "Global variables"
    ''' <summary>
    ''' Holds every edit made on this page; SBOptions is untouched until OK, so Cancel needs no undo
    ''' step.
    ''' </summary>
    Private PageOptionStore As New MD.Options.OptionStore         ' local copies of the options
    ''' <summary>
    ''' Field initializers run in declaration order, so PageOptionStore already exists when it is
    ''' passed to both transfer objects; declaring them above it would hand them Nothing.
    ''' </summary>
    Private KeyT As New MD.Options.KeyTransfer(PageOptionStore)   ' Temp copies of the keys
    Private ColorT As New MD.Options.ColorTransfer(PageOptionStore)   ' Temp copies of the colors
#End Region

#Region "Form fuction"

    ''' <summary>
    ''' Runs for every way of closing the form; only btnOk sets DialogResult to OK, so closing with
    ''' Cancel or the window's close box leaves SBOptions and the registry as they were.
    ''' </summary>
    Private Sub frmOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then     ' Only change the variables if we click OK
            ' The copy must come before the save so the registry receives the edited values rather
            ' than the previous ones.
            SBOptions.Copy(PageOptionStore)
            SBOptions.SaveToRegistry("Wrestling Collegiate Scoreboard")
        End If
        ' Disposed whatever the result, so this instance and its working copy cannot be shown
        ' again; the next options dialog has to be a new form that loads afresh from SBOptions.
        Me.Dispose()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must run first, because the transfer objects and every control set below read from
        ' PageOptionStore; anything loaded before this copy would not reflect SBOptions.
        PageOptionStore.Copy(SBOptions)    ' Copy options form main variable to local variable

        ' Add key selectors to transfer object
        KeyT.AddKeySelect(ksStartStopPeriodClock, "StartStopClock")
        KeyT.AddKeySelect(ksResetPeriodClock, "ResetClock")
        KeyT.AddKeySelect(ksResetMatch, "ResetMatch")
        KeyT.AddKeySelect(ksHomePlus1, "HomeScorePlus1")
        KeyT.AddKeySelect(ksVisitorPlus1, "VisitorScorePlus1")
        KeyT.AddKeySelect(ksPeriodPlus1, "PeriodPlus1")
        KeyT.AddKeySelect(ksBuzzer, "Buzzer")

        KeyT.AddKeySelect(ksBloodHome, "BloodHome")
        KeyT.AddKeySelect(ksBloodVisitor, "BloodVisitor")
        KeyT.AddKeySelect(ksInjuryHome, "InjuryHome")
        KeyT.AddKeySelect(ksInjuryVisitor, "InjuryVisitor")
        KeyT.AddKeySelect(ksRecoveryHome, "RecoveryHome")
        KeyT.AddKeySelect(ksRecoveryVisitor, "RecoveryVisitor")

        KeyT.AddKeySelect(ksNoAdvantage, "NoAdvantage")
        KeyT.AddKeySelect(ksShowHideInjury, "ShowHideInjury")
        KeyT.AddKeySelect(ksTimeOut, "TimeOut")
        KeyT.AddKeySelect(ksGameClockSwitch, "GameClockSwitch")

        ' Runs after all key selectors have been registered with AddKeySelect so that the load
        ' covers each of them.
        KeyT.LoadFromStore("")                              ' Load keys into temp options storage

        ColorT.AddColorSelect(csBackground, "FormBackground")
        ColorT.AddColorSelect(csNumberBackground, "NumberBackground")
        ColorT.AddColorSelect(csMatchNumber, "MatchNumber")
        ColorT.AddColorSelect(csScoresHome, "ScoresHome")
        ColorT.AddColorSelect(csScoresVisitor, "ScoresVisitor")
        ColorT.AddColorSelect(csText, "Text")
        ColorT.AddColorSelect(csPeriodTime, "PeriodTime")
        ColorT.AddColorSelect(csSelectedElement, "SelectedElement")

        ' Same order as for keys: every color selector is registered before the load from the
        ' store.
        ColorT.LoadFromStore("")

        ' The key is spelled SelectedThicknes here and in the ValueChanged handler, and both must
        ' stay identical. CDec fails on text that is not a number, and the up-down control throws
        ' if the value lies outside its Minimum to Maximum range.
        udSelectedThickness.Value = CDec(PageOptionStore.Text("SelectedThicknes"))     ' Load selected thickness into selector
        ' If these controls raise TextChanged when assigned, their handlers write back the value
        ' just read, leaving the store unchanged.
        tsTeamNameHome.Text = PageOptionStore.Text("TeamNameHome")
        tsTeamNameVisitor.Text = PageOptionStore.Text("TeamNameVisitor")
        tsPlayerNameHome.Text = PageOptionStore.Text("PlayerNameHome")
        tsPlayerNameVisitor.Text = PageOptionStore.Text("PlayerNameVisitor")


        tsMatch.Text = PageOptionStore.Text("Match")
        tsPeriod.Text = PageOptionStore.Text("Period")
        tsWeight.Text = PageOptionStore.Text("Weight")
        tsTimeAdvantage.Text = PageOptionStore.Text("TimeAdvantage")

        ' These three keys hold label text; the same names are also read through Time further down
        ' for the durations themselves.
        tsBloodTimeLabel.Text = PageOptionStore.Text("BloodTime")
        tsInjuryTimeLabel.Text = PageOptionStore.Text("InjuryTime")
        tsRecoveryTimeLabel.Text = PageOptionStore.Text("RecoveryTime")

        ssBuzzer.Sound = PageOptionStore.Sound("Buzzer")                      ' Load sound into selector
        ssEndOfPeriod.Sound = PageOptionStore.Sound("EndOfPeriod")
        ssEndOfTimeout.Sound = PageOptionStore.Sound("EndOfTimeOut")

        ' The store keeps the check state as its numeric string, as written by CStr in the click
        ' handlers: Checked is stored as "1", and CType turns "1" back into CheckState.Checked.
        Me.chkShowControlScreen.CheckState = CType(PageOptionStore.Text("ShowControlScreen"), CheckState)      ' Set check box value from Me->page, foppiness due to VB6
        chkSaveWindowState.CheckState = CType(PageOptionStore.Text("SaveWindowState"), CheckState)      ' Set check box value from Me->page, foppiness due to VB6

        dsDigitType.DigitTypeSetting = PageOptionStore.DigitType("DigitType")

        ' Load times
        tsBloodTime.Time = PageOptionStore.Time("BloodTime")
        tsInjuryTime.Time = PageOptionStore.Time("InjuryTime")
        tsRecoveryTime.Time = PageOptionStore.Time("RecoveryTime")

        ' Nine independent period lengths, each under its own numbered key and each saved by its
        ' own TimeChanged handler.
        tsPeriodLength1.Time = PageOptionStore.Time("PeriodLength1")
        tsPeriodLength2.Time = PageOptionStore.Time("PeriodLength2")
        tsPeriodLength3.Time = PageOptionStore.Time("PeriodLength3")
        tsPeriodLength4.Time = PageOptionStore.Time("PeriodLength4")
        tsPeriodLength5.Time = PageOptionStore.Time("PeriodLength5")
        tsPeriodLength6.Time = PageOptionStore.Time("PeriodLength6")
        tsPeriodLength7.Time = PageOptionStore.Time("PeriodLength7")
        tsPeriodLength8.Time = PageOptionStore.Time("PeriodLength8")
        tsPeriodLength9.Time = PageOptionStore.Time("PeriodLength9")

        tsTimeOutLength.Time = PageOptionStore.Time("TimeOutLength")

        cdsPeriodDirection.ClockDirectionSetting = PageOptionStore.ClockDirection("PeriodDirection")

    End Sub

#End Region

#Region "Button functions"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel is set explicitly so that FormClosed skips the commit.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' DialogResult must be set before Close, since FormClosed reads it to decide whether to
        ' commit.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region "Keys"

    ''' <summary>
    ''' Nothing here touches SBOptions, so reset keys take effect only if the dialog is later closed
    ''' with OK.
    ''' </summary>
    Private Sub btnResetKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetKeys.Click

        If MsgBox("Are you sure you want to reset all keys?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset All Keys?") = MsgBoxResult.Yes Then
            Me.KeyT.LoadFromDefaults("")
        End If
    End Sub
#End Region

#Region "Colors"

    ''' <summary>
    ''' As with keys, reset colors reach SBOptions only through the OK path in FormClosed.
    ''' </summary>
    Private Sub btnResetColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetColors.Click

        If MsgBox("Are you sure you want to reset all colors?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset All Colors?") = MsgBoxResult.Yes Then
            Me.ColorT.LoadFromDefaults("")
        End If
    End Sub

#End Region

#Region "Thicknes"

    Private Sub udSelectedThickness_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udSelectedThickness.ValueChanged
        ' Stored through Text, so the decimal becomes a string, e.g. 3 is kept as "3", and the
        ' load turns it back with CDec.
        PageOptionStore.Text("SelectedThicknes") = CStr(Me.udSelectedThickness.Value)      ' Save selected thickness
    End Sub

#End Region

#Region "Names and teams"

    Private Sub tsPlayerNameHome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPlayerNameHome.Load


    End Sub

    Private Sub tsPlayerNameHome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPlayerNameHome.TextChanged
        ' Every keystroke updates the working copy; nothing is committed until OK.
        PageOptionStore.Text("PlayerNameHome") = Me.tsPlayerNameHome.Text
    End Sub

    Private Sub tsPlayerNameVisitor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPlayerNameVisitor.TextChanged
        PageOptionStore.Text("PlayerNameVisitor") = Me.tsPlayerNameVisitor.Text
    End Sub

    Private Sub tsTeamNameHome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTeamNameHome.TextChanged
        PageOptionStore.Text("TeamNameHome") = Me.tsTeamNameHome.Text
    End Sub

    Private Sub tsTeamNameVisitor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTeamNameVisitor.TextChanged
        PageOptionStore.Text("TeamNameVisitor") = Me.tsTeamNameVisitor.Text
    End Sub

#End Region

#Region "Sounds"

    ''' <summary>
    ''' The new sound string is stored as given, with no check here.
    ''' </summary>
    Private Sub ssBuzzer_SoundChanged(ByRef sender As MD.Options.SoundSelect, ByVal NewSound As String) Handles ssBuzzer.SoundChanged
        PageOptionStore.Sound("Buzzer") = NewSound
    End Sub

    Private Sub ssEndOfPeriod_SoundChanged(ByRef sender As MD.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfPeriod.SoundChanged
        PageOptionStore.Sound("EndOfPeriod") = NewSound
    End Sub

    ''' <summary>
    ''' Only the selector is set here; the store picks up the default only if assigning Sound raises
    ''' SoundChanged, whose handler then writes it to PageOptionStore.
    ''' </summary>
    Private Sub ssBuzzer_DefaultClicked(ByRef sender As MD.Options.SoundSelect) Handles ssBuzzer.DefaultClicked
        ssBuzzer.Sound = PageOptionStore.SoundDefault("Buzzer")
    End Sub

    Private Sub ssEndOfPeriod_DefaultClicked(ByRef sender As MD.Options.SoundSelect) Handles ssEndOfPeriod.DefaultClicked
        ssEndOfPeriod.Sound = PageOptionStore.SoundDefault("EndOfPeriod")
    End Sub
#End Region

#Region "Other settings"

    Private Sub dsDigitType_DigitTypeChanged(ByRef sender As MD.Options.DigitTypeSelect, ByVal NewSetting As MD.LED.LEDTypeEnum) Handles dsDigitType.DigitTypeChanged
        PageOptionStore.DigitType("DigitType") = NewSetting
    End Sub

#Region "Period lengths"

    ''' <summary>
    ''' Each TimeSpan is stored unchanged; no range or ordering between the nine periods is enforced
    ''' here.
    ''' </summary>
    Private Sub tsPeriodLength1_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength1.TimeChanged
        PageOptionStore.Time("PeriodLength1") = NewTime
    End Sub

    Private Sub tsPeriodLength2_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength2.TimeChanged
        PageOptionStore.Time("PeriodLength2") = NewTime
    End Sub

    Private Sub tsPeriodLength3_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength3.TimeChanged
        PageOptionStore.Time("PeriodLength3") = NewTime
    End Sub

    Private Sub tsPeriodLength4_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength4.TimeChanged
        PageOptionStore.Time("PeriodLength4") = NewTime
    End Sub

    Private Sub tsPeriodLength5_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength5.TimeChanged
        PageOptionStore.Time("PeriodLength5") = NewTime
    End Sub

    Private Sub tsPeriodLength6_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength6.TimeChanged
        PageOptionStore.Time("PeriodLength6") = NewTime
    End Sub

    Private Sub tsPeriodLength7_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength7.TimeChanged
        PageOptionStore.Time("PeriodLength7") = NewTime
    End Sub

    Private Sub tsPeriodLength8_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength8.TimeChanged
        PageOptionStore.Time("PeriodLength8") = NewTime
    End Sub

    Private Sub tsPeriodLength9_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsPeriodLength9.TimeChanged
        PageOptionStore.Time("PeriodLength9") = NewTime
    End Sub

#End Region

#Region "Blood Time"

    Private Sub tsBloodTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBloodTime.Load


    End Sub

    ''' <summary>
    ''' Shares the BloodTime key name with the label text handler further down, but goes through
    ''' Time instead of Text.
    ''' </summary>
    Private Sub tsBloodTime_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsBloodTime.TimeChanged
        PageOptionStore.Time("BloodTime") = NewTime
    End Sub


#End Region

#Region "Injury Time"

    Private Sub tsInjuryTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsInjuryTime.Load


    End Sub

    Private Sub tsInjuryTime_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsInjuryTime.TimeChanged
        PageOptionStore.Time("InjuryTime") = NewTime
    End Sub

#End Region


#Region "Recover Time"

    Private Sub tsRecoveryTime_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsRecoveryTime.TimeChanged
        PageOptionStore.Time("RecoveryTime") = NewTime
    End Sub

#End Region

    Private Sub chkShowControlScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowControlScreen.Click
        If Me.chkShowControlScreen.CheckState = CheckState.Checked Then
            ' The registration check runs only when the box becomes checked, so unchecking never
            ' asks. If the feature is refused, the box is forced back to Unchecked before the
            ' state is stored, so a refused Checked never reaches the store.
            If MyReg.FeatureEnable(1008, "Control Screen") = MD.Registration.RegMain.FeatureStateReturn.Disable Then
                Me.chkShowControlScreen.CheckState = CheckState.Unchecked
            End If
        End If
        ' Stores the final state after any revert, e.g. Unchecked is kept as "0".
        PageOptionStore.Text("ShowControlScreen") = CStr(chkShowControlScreen.CheckState)
    End Sub

    Private Sub cdsPeriodDirection_ClockDirectionChanged(ByRef sender As MD.Options.ClockDirectionSelect, ByVal NewSetting As MD.Timing.TimeKeeper.CountDirectionEnum) Handles cdsPeriodDirection.ClockDirectionChanged
        PageOptionStore.ClockDirection("PeriodDirection") = NewSetting
    End Sub

    Private Sub btnPrintForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintForm.Click

        ' Cancelling the print dialog ends here without printing.
        If Me.PrintDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub                     ' Show print dialogue


        Me.PrintForm1.PrinterSettings = Me.PrintDialog1.PrinterSettings               ' Transfer setting from dialogue to printform
        ' Set after the settings are assigned from the dialog, so that assignment cannot overwrite
        ' the landscape choice.
        Me.PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
        Me.PrintForm1.Print(Me, PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)       ' Print form


    End Sub

    Private Sub chkSaveWindowState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveWindowState.Click
        ' Uses the same numeric-string format as the control screen setting, read back with CType
        ' on load.
        PageOptionStore.Text("SaveWindowState") = CStr(chkSaveWindowState.CheckState)
    End Sub

    Private Sub ssEndOfTimeout_DefaultClicked(ByRef sender As MD.Options.SoundSelect) Handles ssEndOfTimeout.DefaultClicked
        ' As with the other sound defaults, the store changes only if assigning Sound raises
        ' SoundChanged.
        ssEndOfTimeout.Sound = PageOptionStore.SoundDefault("EndOfTimeOut")
    End Sub

    Private Sub ssEndOfTimeout_SoundChanged(ByRef sender As MD.Options.SoundSelect, ByVal NewSound As String) Handles ssEndOfTimeout.SoundChanged
        PageOptionStore.Sound("EndOfTimeOut") = NewSound
    End Sub

    Private Sub tsTimeOutLength_TimeChanged(ByRef sender As MD.Options.TimeSelect, ByVal NewTime As System.TimeSpan) Handles tsTimeOutLength.TimeChanged
        ' Stored unchanged like the period lengths, with no range check here.
        PageOptionStore.Time("TimeOutLength") = NewTime
    End Sub


    Private Sub tsMatch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMatch.TextChanged
        ' Label text like this is also reset to fixed values by btnResetAllText_Click.
        PageOptionStore.Text("Match") = Me.tsMatch.Text
    End Sub

    Private Sub tsPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPeriod.TextChanged
        PageOptionStore.Text("Period") = Me.tsPeriod.Text
    End Sub

    Private Sub tsWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsWeight.TextChanged
        PageOptionStore.Text("Weight") = Me.tsWeight.Text
    End Sub

    Private Sub tsTimeAdvantage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsTimeAdvantage.TextChanged
        PageOptionStore.Text("TimeAdvantage") = Me.tsTimeAdvantage.Text
    End Sub

    Private Sub tsBloodTimeLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBloodTimeLabel.TextChanged
        PageOptionStore.Text("BloodTime") = Me.tsBloodTimeLabel.Text
    End Sub

    Private Sub tsInjuryTimeLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInjuryTimeLabel.TextChanged
        PageOptionStore.Text("InjuryTime") = Me.tsInjuryTimeLabel.Text
    End Sub

    Private Sub tsRecoveryTimeLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRecoveryTimeLabel.TextChanged
        PageOptionStore.Text("RecoveryTime") = Me.tsRecoveryTimeLabel.Text
    End Sub

    Private Sub btnResetAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAllText.Click
        ' Only the seven label texts are reset, not the team or player names. The new values reach
        ' PageOptionStore solely through the controls' TextChanged handlers, so a control that did
        ' not raise TextChanged would leave the old text stored.
        If MsgBox("Are you sure you want to reset all text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset All Text?") = MsgBoxResult.Yes Then
            tsMatch.Text = "Match #"
            tsPeriod.Text = "Period"
            tsWeight.Text = "Weight"
            tsTimeAdvantage.Text = "Time Advantage"
            tsBloodTimeLabel.Text = "Blood Time"
            tsInjuryTimeLabel.Text = "Injury Time"
            tsRecoveryTimeLabel.Text = "Recovery Time"


        End If
    End Sub

#End Region

End Class
