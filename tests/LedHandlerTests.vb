Imports MD.LED
Imports MD.Handlers
Imports MD.Timing

Public Class LedHandlerTests

    ''' <summary>An LED the test can press keys on, as Windows Forms does for the focused control.</summary>
    Private Class KeyLEDTime
        Inherits LEDTime
        Sub Press(ByVal ParamArray KeyList() As Keys)
            For Each K As Keys In KeyList
                OnKeyDown(New KeyEventArgs(K))
            Next
        End Sub
    End Class

    Private Class KeyLEDNumber
        Inherits LEDNumber
        Sub Press(ByVal ParamArray KeyList() As Keys)
            For Each K As Keys In KeyList
                OnKeyDown(New KeyEventArgs(K))
            Next
        End Sub
    End Class

    Private Shared Function Shown(ByVal LED As Control) As Form
        Dim F As New Form
        F.Controls.Add(LED)
        F.Show()
        LED.Focus()
        Application.DoEvents()
        Assert.True(LED.Focused)
        Return F
    End Function

    <Fact>
    Public Sub KeeperThroughZeroBothWays()
        UiThread.Run(Sub()
            Dim tk As New TimeKeeper
            tk.Direction = TimeKeeper.CountDirectionEnum.Down
            tk.ClockTime = TimeSpan.FromMilliseconds(100)
            tk.Running = True
            Threading.Thread.Sleep(250)
            Assert.True(tk.ClockTime < TimeSpan.Zero)
            ' Turning keeps the time counted so far, then it climbs back through zero.
            tk.Direction = TimeKeeper.CountDirectionEnum.Up
            Assert.True(tk.ClockTime < TimeSpan.Zero)
            Threading.Thread.Sleep(400)
            Assert.True(tk.ClockTime > TimeSpan.Zero)
        End Sub)
    End Sub

    Private Shared Sub RunToEnd(ByVal h As TimeHandler, ByVal Ticks As List(Of TimeSpan), ByVal Runs As List(Of Boolean))
        AddHandler h.TimeTicked, Sub(t) Ticks.Add(t)
        AddHandler h.RunningChanged, Sub(r) Runs.Add(r)
        h.Running = True
        For i As Integer = 1 To 40
            Threading.Thread.Sleep(25)
            h.UpdateDisplay()
            If Not h.Running Then Exit For
        Next
        Assert.False(h.Running)
        Assert.Equal(New Boolean() {True, False}, Runs.ToArray())
    End Sub

    <Fact>
    Public Sub ClockStopsAtItsEnd()
        UiThread.Run(Sub()
            Dim Ticks As New List(Of TimeSpan), Runs As New List(Of Boolean)
            Dim Down As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            Down.Time = TimeSpan.FromMilliseconds(300)
            RunToEnd(Down, Ticks, Runs)
            Assert.True(Ticks.Count > 1)
            Assert.Equal(TimeSpan.Zero, Ticks(Ticks.Count - 1))
            Assert.True(Ticks(Ticks.Count - 2) > TimeSpan.Zero)

            Ticks.Clear() : Runs.Clear()
            Dim Up As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            Up.CountDirection = TimeKeeper.CountDirectionEnum.Up
            Up.CountUpToTime = TimeSpan.FromMilliseconds(300)
            RunToEnd(Up, Ticks, Runs)
            Assert.True(Ticks(Ticks.Count - 1) >= Up.CountUpToTime)
            Assert.True(Ticks(Ticks.Count - 2) < Up.CountUpToTime)
        End Sub)
    End Sub

    <Fact>
    Public Sub MinutesAndTenthsTexts()
        UiThread.Run(Sub()
            Dim h As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            Dim LED As New LEDTime
            h.AddLEDTime(LED)
            h.Time = New TimeSpan(0, 2, 0) : Assert.Equal("2:00", LED.Text)
            h.Time = New TimeSpan(0, 10, 5) : Assert.Equal("10:05", LED.Text)
            h.Time = New TimeSpan(0, 0, 59) : Assert.Equal("0:59", LED.Text)
            h.DecimalsUnderMinute = 1
            h.Time = New TimeSpan(0, 0, 0, 59, 900) : Assert.Equal("59.9", LED.Text)
            h.Time = New TimeSpan(0, 0, 0, 9, 500) : Assert.Equal("9.5", LED.Text)
            ' Never a time not reached yet: down rounds up (0.0 only at zero), up rounds down.
            h.Time = TimeSpan.FromMilliseconds(59950) : Assert.Equal("1:00", LED.Text)
            h.Time = TimeSpan.FromMilliseconds(50) : Assert.Equal("0.1", LED.Text)
            h.CountDirection = TimeKeeper.CountDirectionEnum.Up
            h.UpdateDisplay() : Assert.Equal("0.0", LED.Text)
            h.Time = TimeSpan.FromMilliseconds(59950) : Assert.Equal("59.9", LED.Text)
            ' Disabled, it leaves the LED alone.
            h.Enabled = False
            h.Time = New TimeSpan(0, 3, 0) : Assert.Equal("59.9", LED.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub ValueAndTimeKeptInRange()
        UiThread.Run(Sub()
            Dim Period As New NumberHandler(1, 9)
            Period.Value = CStr(CDbl(Period.Value) - 1) : Assert.Equal("1", Period.Value)
            Period.Value = Period.Value + 20 : Assert.Equal("9", Period.Value)
            Dim h As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            h.Time = New TimeSpan(0, 200, 0) : Assert.Equal(New TimeSpan(0, 99, 59), h.Time)
            h.Time = TimeSpan.FromSeconds(-5) : Assert.Equal(TimeSpan.Zero, h.Time)
        End Sub)
    End Sub

    <Fact>
    Public Sub UserEntryOnFocusedLED()
        UiThread.Run(Sub()
            Dim Period As New NumberHandler(1, 9)
            Dim LEDN As New KeyLEDNumber With {.MaxValue = 9}
            Period.AddLEDNumber(LEDN)
            Dim Values As New List(Of String)
            AddHandler Period.ValueChanged, Sub(v, r) If r = NumberHandler.ValueChangedReason.UserEntry Then Values.Add(v)
            Using F As Form = Shown(LEDN)
                LEDN.Press(Keys.D0, Keys.Enter)
            End Using
            Assert.Equal(New String() {"1"}, Values.ToArray())

            Dim h As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            Dim LED As New KeyLEDTime
            h.AddLEDTime(LED)
            Dim Times As New List(Of TimeSpan)
            AddHandler h.TimeChanged, Sub(t, r) If r = TimeHandler.TimeChangedReason.UserEntry Then Times.Add(t)
            Using F As Form = Shown(LED)
                LED.Press(Keys.D1, Keys.NumPad3, Keys.D0)
                Assert.Equal("1:30", LED.Text)
                LED.Press(Keys.Enter)
                Assert.Equal(New TimeSpan(0, 1, 30), h.Time)
                LED.Press(Keys.D5)
                Assert.Equal("0:05", LED.Text)
                LED.Press(Keys.Escape)
                Assert.Equal("1:30", LED.Text)
                h.AllowUserEntry = False
                LED.Press(Keys.D5, Keys.Enter)
                h.AllowUserEntry = True
                h.Enabled = False
                LED.Press(Keys.D5, Keys.Enter)
            End Using
            Assert.Equal(New TimeSpan(0, 1, 30), h.Time)
            Assert.Equal(New TimeSpan() {New TimeSpan(0, 1, 30)}, Times.ToArray())
        End Sub)
    End Sub

End Class
