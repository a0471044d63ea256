' Shows three pairs of timers (blood, injury and recovery, each for home and visitor) and mirrors
' each one onto the same-named LED display on frmController.InjuryController. Load binds each
' TimeHandler to both displays. After that, a configured key toggles a handler's Running flag, and
' the timer tick pushes every handler's time to its displays. Resizing depends on state created in
' Load. It rescales the layout, reapplies colours and label texts through ApplyOptions, and refits
' the title fonts. ResetInjuryClocks reloads the starting times from the options.
Imports MD.Common
Imports MD.Options
Imports MD.Common.CommonStrings
Imports MD.Common.CommonFunctions
Imports MD.Handlers

Class ucInjury

    ''' <summary>
    ''' Created in Load; SizeChanged skips all work while this is still Nothing, so size events
    ''' raised before Load are ignored.
    ''' </summary>
    Private m_oStretch As Stretch
    ''' <summary>
    ''' Wraps the StretchProps call so the control is hidden while its children are rescaled.
    ''' </summary>
    Private m_oCover As New RedrawCover(Me)

    ''' <summary>
    ''' All six handlers use the same arguments; TimeSpan(0, 99, 59) normalises to 1 hour 39 minutes
    ''' 59 seconds. The H and V suffixes pair home and visitor handlers for each category.
    ''' </summary>
    Friend hBloodH As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
    Friend hBloodV As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
    Friend hInjuryH As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
    Friend hInjuryV As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
    Friend hRecoveryH As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
    Friend hRecoveryV As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)

    ''' <summary>
    ''' Created in Load and refreshed after each resize so the title labels refit their font to the
    ''' new size.
    ''' </summary>
    Private tasBloodTime, tasInjuryTime, tasRecoveryTime As TextAutoSize

    ''' <summary>
    ''' Handles KeyDown on the control and on all six LED displays, so the shortcut keys work
    ''' whichever of them has focus.
    ''' </summary>
    Friend Sub ucInjury_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, ledtBloodH.KeyDown, ledtInjuryH.KeyDown, _
        ledtRecoveryH.KeyDown, ledtBloodV.KeyDown, ledtInjuryV.KeyDown, ledtRecoveryV.KeyDown

        ' Select Case takes the first matching case, so if two options share one key, only the
        ' earlier clock in this list toggles.
        Select Case e.KeyCode

            ' Each press flips Running, so the same key starts and stops its clock.
            Case SBOptions.Key("BloodHome") : hBloodH.Running = Not hBloodH.Running
            Case SBOptions.Key("BloodVisitor") : hBloodV.Running = Not hBloodV.Running
            Case SBOptions.Key("InjuryHome") : hInjuryH.Running = Not hInjuryH.Running
            Case SBOptions.Key("InjuryVisitor") : hInjuryV.Running = Not hInjuryV.Running
            Case SBOptions.Key("RecoveryHome") : hRecoveryH.Running = Not hRecoveryH.Running
            Case SBOptions.Key("RecoveryVisitor") : hRecoveryV.Running = Not hRecoveryV.Running

        End Select

    End Sub

    Private Sub ucInjury_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' RecordProps captures the current layout so later StretchProps calls can scale from it.
        m_oStretch = New Stretch(Me)
        With m_oStretch : .RecordProps() : End With

        ResetInjuryClocks()

        ' Each handler drives two displays, this control's and the controller's, so both always
        ' show the same time. frmController.InjuryController must already exist when Load runs.
        hBloodH.AddLEDTime(ledtBloodH)
        hBloodH.AddLEDTime(frmController.InjuryController.ledtBloodH)

        hBloodV.AddLEDTime(ledtBloodV)
        hBloodV.AddLEDTime(frmController.InjuryController.ledtBloodV)

        hInjuryH.AddLEDTime(ledtInjuryH)
        hInjuryH.AddLEDTime(frmController.InjuryController.ledtInjuryH)

        hInjuryV.AddLEDTime(ledtInjuryV)
        hInjuryV.AddLEDTime(frmController.InjuryController.ledtInjuryV)

        hRecoveryH.AddLEDTime(ledtRecoveryH)
        hRecoveryH.AddLEDTime(frmController.InjuryController.ledtRecoveryH)

        hRecoveryV.AddLEDTime(ledtRecoveryV)
        hRecoveryV.AddLEDTime(frmController.InjuryController.ledtRecoveryV)

        tasBloodTime = New TextAutoSize(False, lblBloodTime)
        tasInjuryTime = New TextAutoSize(False, lblInjuryTime)
        tasRecoveryTime = New TextAutoSize(False, lblRecoveryTime)

    End Sub

    ''' <summary>
    ''' Home and visitor clocks of one category both take their time from the same option.
    ''' </summary>
    Friend Sub ResetInjuryClocks()

        hBloodH.Time = SBOptions.Time("BloodTime")
        hBloodV.Time = SBOptions.Time("BloodTime")
        hInjuryH.Time = SBOptions.Time("InjuryTime")
        hInjuryV.Time = SBOptions.Time("InjuryTime")
        hRecoveryH.Time = SBOptions.Time("RecoveryTime")
        hRecoveryV.Time = SBOptions.Time("RecoveryTime")

    End Sub

    Private Sub ucInjury_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        If Not (IsNothing(m_oStretch)) Then

            m_oCover.Cover()

            With m_oStretch : .StretchProps() : End With

            m_oCover.Uncover()

            ApplyOptions()

            ' Only the first helper is checked because Load creates all three together.
            If Not (IsNothing(tasBloodTime)) Then tasBloodTime.RefreshFont() : tasInjuryTime.RefreshFont() : tasRecoveryTime.RefreshFont()

        End If

    End Sub

    Friend Sub ApplyOptions()

        ' Every colour and text below is set on both this control and its controller copy, keeping
        ' the two views consistent.
        Me.BackColor = SBOptions.Color("FormBackground")
        frmController.InjuryController.BackColor = SBOptions.Color("FormBackground")

        SetProperty(Me, GetType(MD.LED.LEDTime), My.Resources.Strings.Label_PropBackColor, SBOptions.Color(My.Resources.Strings.Option_NumberBackground))
        SetProperty(frmController, GetType(MD.LED.LEDTime), My.Resources.Strings.Label_PropBackColor, SBOptions.Color(My.Resources.Strings.Option_NumberBackground))

        SetProperty(Me, GetType(Label), My.Resources.Strings.Label_PropForeColor, SBOptions.Color(My.Resources.Strings.Option_TitlesText))
        SetProperty(frmController.InjuryController, GetType(Label), My.Resources.Strings.Label_PropForeColor, SBOptions.Color(My.Resources.Strings.Option_TitlesText))
        SetProperty(Me, GetType(MD.LED.LEDTime), My.Resources.Strings.Label_PropSeparatorColor, SBOptions.Color(My.Resources.Strings.Option_NumberText))
        SetProperty(frmController.InjuryController, GetType(MD.LED.LEDTime), My.Resources.Strings.Label_PropSeparatorColor, SBOptions.Color(My.Resources.Strings.Option_NumberText))

        ' Home displays take the home score colour and visitor displays the visitor colour, so
        ' sides stay distinguishable.
        ledtBloodH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)
        frmController.InjuryController.ledtBloodH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)
        ledtInjuryH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)
        frmController.InjuryController.ledtInjuryH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)
        ledtRecoveryH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)
        frmController.InjuryController.ledtRecoveryH.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresHome)

        ledtBloodV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)
        frmController.InjuryController.ledtBloodV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)
        ledtInjuryV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)
        frmController.InjuryController.ledtInjuryV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)
        ledtRecoveryV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)
        frmController.InjuryController.ledtRecoveryV.ForeColor = SBOptions.Color(My.Resources.Strings.Option_ScoresVisitor)

        lblBloodTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelBlood)
        frmController.InjuryController.lblBloodTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelBlood)
        lblInjuryTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelInjury)
        frmController.InjuryController.lblInjuryTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelInjury)
        lblRecoveryTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelRecovery)
        frmController.InjuryController.lblRecoveryTime.Text = SBOptions.Text(My.Resources.Strings.Option_LabelRecovery)

        ' Clears any highlighted element after the styles are reapplied.
        MyHighlight.SelectedElement(Nothing)

    End Sub

    ''' <summary>
    ''' The tick only refreshes the displays; whether a clock advances is held in each handler's
    ''' Running flag.
    ''' </summary>
    Private Sub tmrInjuryClocks_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInjuryClocks.Tick

        hBloodH.UpdateDisplay()
        hBloodV.UpdateDisplay()
        hInjuryH.UpdateDisplay()
        hInjuryV.UpdateDisplay()
        hRecoveryH.UpdateDisplay()
        hRecoveryV.UpdateDisplay()

    End Sub

    Private Sub HighlightNothing_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MyHighlight.SelectNothing()

    End Sub

    ''' <summary>
    ''' Focus entering any LED display marks it as the highlighted element.
    ''' </summary>
    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ledtBloodH.Enter, ledtInjuryH.Enter, ledtRecoveryH.Enter, _
    ledtBloodV.Enter, ledtInjuryV.Enter, ledtRecoveryV.Enter

        MyHighlight.SelectedElement(sender)

    End Sub

    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

        ' Marking arrow keys as input keys makes Windows Forms deliver them to KeyDown instead of
        ' using them to move focus between controls.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.IsInputKey = True
        End If

    End Sub

End Class
