Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program itself does: the
''' forms' default instances belong to the thread that made them.
''' </summary>
Friend Module UiThread

    Private m_Host As Control
    Private m_Started As Boolean

    Friend Sub Run(ByVal action As Action)
        If m_Host Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim T As New Thread(Sub()
                                    m_Host = New Control
                                    m_Host.CreateControl()
                                    Dim H As IntPtr = m_Host.Handle
                                    Ready.Set()
                                    Application.Run()
                                End Sub)
            T.SetApartmentState(ApartmentState.STA)
            T.IsBackground = True
            T.Start()
            Ready.WaitOne()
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
            ' The program finds its help file beside the program; here the program is the test host.
            Board.ScoreboardControl.Help = New MD.Common.HelpFile(Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmSplash.Icon, "Wrestling Collegiate Scoreboard",
                IO.Path.Combine(Wrestling_Scoreboard_Pro.My.MyProject.Application.Info.DirectoryPath, "Wrestling Collegiate Scoreboard.rtf"))
            Board.Show()
            ' The splash closes itself after a few seconds; the help window follows it.
            Pump(4000)
        End If
        Return Board
    End Function

End Module
