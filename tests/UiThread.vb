Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program itself does: the
''' forms' default instances belong to the thread that made them.
''' </summary>
Friend Module UiThread

    Private m_Host As Control
    Private m_Started As Boolean

    ''' <summary>What the scoreboard showed once it had started: splash shown, period, clock, scores, names, help windows.</summary>
    Friend StartState As String()

    Private ReadOnly ProgramFolder As String = IO.Path.GetDirectoryName(GetType(Wrestling_Scoreboard_Pro.frmScoreboard).Assembly.Location)

    Friend Sub Run(ByVal action As Action)
        If m_Host Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim StartFailure As Exception = Nothing
            Dim T As New Thread(Sub()
                                    Try
                                        m_Host = New Control
                                        m_Host.CreateControl()
                                        Dim H As IntPtr = m_Host.Handle
                                    Catch ex As Exception
                                        StartFailure = ex
                                    Finally
                                        Ready.Set()
                                    End Try
                                    If StartFailure Is Nothing Then Application.Run()
                                End Sub)
            T.SetApartmentState(ApartmentState.STA)
            T.IsBackground = True
            T.Start()
            Ready.WaitOne()
            If StartFailure IsNot Nothing Then
                m_Host = Nothing
                Throw New InvalidOperationException("The forms' thread did not start", StartFailure)
            End If
        End If
        Dim Failure As Exception = Nothing
        m_Host.Invoke(Sub()
                          Try
                              action()
                          Catch ex As Exception
                              Failure = ex
                          End Try
                      End Sub)
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>Lets the message loop run for the given time (timers tick, events arrive).</summary>
    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim Watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Watch.ElapsedMilliseconds < milliseconds
    End Sub

    ''' <summary>
    ''' Shows the scoreboard as My.Application does, once, from the defaults: the program's
    ''' registry key is removed first. Returns the scoreboard.
    ''' </summary>
    Friend Function Scoreboard() As Wrestling_Scoreboard_Pro.frmScoreboard
        Dim Board As Wrestling_Scoreboard_Pro.frmScoreboard = Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmScoreboard
        If Not m_Started Then
            m_Started = True
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Wrestling Collegiate Scoreboard", False)
            ' The program finds its help file and sounds beside the program; here the program is
            ' the test host, so they are pointed at the program's own folder.
            Board.ScoreboardControl.Help = New MD.Common.HelpFile(Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmSplash.Icon, "Wrestling Collegiate Scoreboard",
                IO.Path.Combine(ProgramFolder, "Wrestling Collegiate Scoreboard.rtf"))
            Board.Show()
            ' The splash closes itself after a few seconds; the help window follows it.
            Pump(4000)
            With Board.ScoreboardControl
                StartState = {Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmSplash.Visible.ToString, .lednPeriod.Text, .ledtPeriodTime.Text,
                    .lednPlayerScoreHome.Text, .lednPlayerScoreVisitor.Text, .lblPlayerNameHome.Text, .lblTeamNameVisitor.Text,
                    CStr(Application.OpenForms.Cast(Of Form).Count(Function(f) f.Visible AndAlso f.Controls.Count > 0 AndAlso TypeOf f.Controls(0) Is RichTextBox))}
            End With
        End If
        Return Board
    End Function

    ''' <summary>
    ''' The scoreboard back at the defaults: no saved options, no injury panel, a new match with
    ''' the clock stopped and the team scores, match number and weight at 0.
    ''' </summary>
    Friend Function Fresh() As Wrestling_Scoreboard_Pro.frmScoreboard
        Dim Board = Scoreboard()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Wrestling Collegiate Scoreboard", False)
        Wrestling_Scoreboard_Pro.SBOptions.LoadFromRegistry("Wrestling Collegiate Scoreboard")
        ' As at the start: the licence keeps the control screen off.
        Wrestling_Scoreboard_Pro.SBOptions.Text("ShowControlScreen") = "0"
        For Each Sound As String In {"Buzzer", "EndOfPeriod", "EndOfTimeOut"}
            Wrestling_Scoreboard_Pro.SBOptions.Sound(Sound) = IO.Path.Combine(ProgramFolder, IO.Path.GetFileName(Wrestling_Scoreboard_Pro.SBOptions.SoundDefault(Sound).Replace("\", "/")))
        Next
        Board.InjuryShown = False
        Board.ApplyOptions()
        With Board.ScoreboardControl
            .hPeriodTime.Running = False
            .ResetMatch()
            .hTeamScoreH.Value = "0"
            .hTeamScoreV.Value = "0"
            .hMatchNumber.Value = "0"
            .hWeight.Value = "0"
        End With
        Pump(100)
        Return Board
    End Function

    ''' <summary>
    ''' A key pressed while the control has the focus: the form sees it first (KeyPreview), then
    ''' the control.
    ''' </summary>
    Friend Sub Press(ByVal control As Control, ByVal key As Keys)
        Dim Form As Form = control.FindForm()
        Dim E As New KeyEventArgs(key)
        CallProtected(Form, "OnKeyDown", E)
        If Not E.Handled Then CallProtected(control, "OnKeyDown", E)
        CallProtected(Form, "OnKeyUp", New KeyEventArgs(key))
        Pump(60)
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, through its protected On... method.</summary>
    Friend Sub CallProtected(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim T As Type = target.GetType()
        Dim M As Reflection.MethodInfo = Nothing
        Do While M Is Nothing
            M = T.GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, {e.GetType()}, Nothing)
            T = T.BaseType
        Loop
        M.Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Does what the operator does in a modal dialog once it is shown, while show() waits for it.
    ''' </summary>
    Friend Sub InDialog(ByVal dialog As Func(Of Form), ByVal act As Action, ByVal show As Action)
        Dim Ticker As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Ticker.Tick, Sub()
                                    If dialog().Visible Then
                                        Ticker.Stop()
                                        act()
                                    End If
                                End Sub
        Ticker.Start()
        show()
        Ticker.Dispose()
    End Sub

End Module
