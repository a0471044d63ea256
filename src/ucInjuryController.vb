' A user control that lets an operator start and stop six timers held on
' frmScoreboard.InjuryControl: blood, injury and recovery, each for home and visitor. It also
' resumes the match by clearing frmScoreboard.InjuryShown. Key presses are not handled here but
' passed on to that same InjuryControl. On load it records the layout and sets up font autosizing
' for three labels. Each later resize stretches the controls between a cover and uncover step,
' clears the highlight and refreshes those fonts.
Option Explicit On

Friend Class ucInjuryController

#Region "Stretch and redraw variables"

    ' Re-draw and Stretch variables
    Private m_oStretch As MD.Common.Stretch         ' Used to stretch controls when form size changes
    Private m_oCover As New MD.Common.RedrawCover(Me)

    ' The autosize text class that will be used to refresh the font of the labels based on the length
    ' of their text relative to the width of their container
    Private tasBloodTime As MD.Common.TextAutoSize
    Private tasInjuryTime As MD.Common.TextAutoSize
    Private tasRecoveryTime As MD.Common.TextAutoSize
#End Region
#Region "KeyPresses"
    ''' <summary>
    ''' One handler serves the control itself, all seven buttons and the six ledt elements, and
    ''' passes the sender through so InjuryControl can tell which one had focus.
    ''' </summary>
    Friend Sub ucInjuryController_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, btnBloodStartStopHome.KeyDown, btnBloodStartStopVisitor.KeyDown, btnInjuryStartStopHome.KeyDown, btnInjuryStartStopVisitor.KeyDown, btnRecoveryStartStopHome.KeyDown, btnRecoveryStartStopVisitor.KeyDown, btnResumeMatch.KeyDown, ledtBloodH.KeyDown, ledtBloodV.KeyDown, ledtInjuryH.KeyDown, ledtInjuryV.KeyDown, ledtRecoveryH.KeyDown, ledtRecoveryV.KeyDown
        frmScoreboard.InjuryControl.ucInjury_KeyDown(sender, e)
    End Sub

    Private Sub btnBloodStartStopHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBloodStartStopHome.Click
        ' Each click flips Running, so a second click undoes the first; the other five buttons
        ' work the same way on their own timer.
        frmScoreboard.InjuryControl.hBloodH.Running = Not frmScoreboard.InjuryControl.hBloodH.Running
    End Sub

    Private Sub btnBloodStartStopVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBloodStartStopVisitor.Click
        frmScoreboard.InjuryControl.hBloodV.Running = Not frmScoreboard.InjuryControl.hBloodV.Running
    End Sub

    Private Sub btnInjuryStartStopHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInjuryStartStopHome.Click
        frmScoreboard.InjuryControl.hInjuryH.Running = Not frmScoreboard.InjuryControl.hInjuryH.Running
    End Sub

    Private Sub btnInjuryStartStopVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInjuryStartStopVisitor.Click
        frmScoreboard.InjuryControl.hInjuryV.Running = Not frmScoreboard.InjuryControl.hInjuryV.Running
    End Sub

    Private Sub btnRecoveryStartStopHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecoveryStartStopHome.Click
        frmScoreboard.InjuryControl.hRecoveryH.Running = Not frmScoreboard.InjuryControl.hRecoveryH.Running
    End Sub

    Private Sub btnRecoveryStartStopVisitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecoveryStartStopVisitor.Click
        frmScoreboard.InjuryControl.hRecoveryV.Running = Not frmScoreboard.InjuryControl.hRecoveryV.Running
    End Sub
#End Region

    ' Load variables needed for this control
    Private Sub ucInjuryController_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The stretch class will automatically resize the form when the size changes, by stretching controls and text
        m_oStretch = New MD.Common.Stretch(Me, Nothing)
        ' RecordProps stores the starting layout that later StretchProps calls scale from, so it
        ' must run before any resize is handled.
        Me.m_oStretch.RecordProps()

        ' The False argument is passed to all three autosizers alike; each one is tied to the
        ' single label it resizes.
        tasBloodTime = New MD.Common.TextAutoSize(False, Me.lblBloodTime)
        tasInjuryTime = New MD.Common.TextAutoSize(False, Me.lblInjuryTime)
        tasRecoveryTime = New MD.Common.TextAutoSize(False, Me.lblRecoveryTime)
    End Sub

    ' Redraws the control
    Private Sub ucInjuryController_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' SizeChanged can fire before Load has created the stretcher, so stretching is skipped
        ' until m_oStretch exists.
        If Not IsNothing(m_oStretch) Then
            Me.m_oCover.Cover()
            Me.m_oStretch.StretchProps(Nothing)
            Me.m_oCover.Uncover()
            ' Any highlight is cleared after a resize, since the highlighted element may have
            ' moved or changed size.
            MyHighlight.SelectedElement(Nothing, False)

            ' All three autosizers are created together in Load, so checking one of them stands
            ' for all three.
            If Not IsNothing(tasBloodTime) Then
                tasBloodTime.RefreshFont()
                tasInjuryTime.RefreshFont()
                tasRecoveryTime.RefreshFont()
            End If
        End If
    End Sub

    Private Sub btnResumeMatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResumeMatch.Click
        ' Resume only sets the scoreboard form's InjuryShown flag; it does not stop any timer that
        ' is still running.
        frmScoreboard.InjuryShown = False
    End Sub

    'Highlighting
    Private Sub HighlightNothing_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBloodStartStopVisitor.Enter, btnInjuryStartStopHome.Enter, btnInjuryStartStopVisitor.Enter, btnRecoveryStartStopHome.Enter, btnRecoveryStartStopVisitor.Enter, btnResumeMatch.Enter, btnBloodStartStopHome.Enter
        ' Entering a button clears the highlight, while the ledt elements below highlight
        ' themselves.
        MyHighlight.SelectNothing()
    End Sub

    Private Sub HighlightElement_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ledtBloodV.Enter, ledtInjuryV.Enter, ledtRecoveryV.Enter, ledtBloodH.Enter, ledtInjuryH.Enter, ledtRecoveryH.Enter
        MyHighlight.SelectedElement(sender, False)
    End Sub

    Private Sub ArrowKeys_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown, btnBloodStartStopVisitor.PreviewKeyDown, btnInjuryStartStopHome.PreviewKeyDown, btnInjuryStartStopVisitor.PreviewKeyDown, btnRecoveryStartStopHome.PreviewKeyDown, btnRecoveryStartStopVisitor.PreviewKeyDown, btnResumeMatch.PreviewKeyDown, btnBloodStartStopHome.PreviewKeyDown
        If (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right) Or (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then

            ' Marking Left, Right, Up and Down as input keys makes WinForms pass them on to
            ' KeyDown rather than use them to move focus between controls.
            e.IsInputKey = True
        End If
    End Sub
End Class
