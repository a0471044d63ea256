Imports MD.LED
Imports MD.Handlers
Imports MD.Timing

Public Class LedHandlerTests

    <Fact>
    Public Sub KeeperThroughZeroBothWays()
        UiThread.Run(Sub()
            Dim tk As New TimeKeeper
            tk.Direction = TimeKeeper.CountDirectionEnum.Down
            ' Starting at 100 ms and counting down for 250 ms, the keeper has to pass zero into
            ' negative time rather than stop at it.
            tk.ClockTime = TimeSpan.FromMilliseconds(100)
            tk.Running = True
            Threading.Thread.Sleep(250)
            Assert.True(tk.ClockTime < TimeSpan.Zero)
            ' Turning keeps the time counted so far, then it climbs back through zero.
            tk.Direction = TimeKeeper.CountDirectionEnum.Up
            Assert.True(tk.ClockTime < TimeSpan.Zero)
            ' Counting up for another 400 ms from about -150 ms (100 - 250) carries it past zero
            ' to about +250 ms.
            Threading.Thread.Sleep(400)
            Assert.True(tk.ClockTime > TimeSpan.Zero)
        End Sub)
    End Sub

    <Fact>
    Public Sub MinutesAndTenthsTexts()
        UiThread.Run(Sub()
            Dim h As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            Dim LED As New LEDTime
            h.AddLEDTime(LED)
            ' From a minute up the text is minutes:seconds with no leading zero on the minutes;
            ' below a minute, with no decimals asked for, 59 s still shows as 0:59.
            h.Time = New TimeSpan(0, 2, 0) : Assert.Equal("2:00", LED.Text)
            h.Time = New TimeSpan(0, 10, 5) : Assert.Equal("10:05", LED.Text)
            h.Time = New TimeSpan(0, 0, 59) : Assert.Equal("0:59", LED.Text)
            h.DecimalsUnderMinute = 1
            ' With DecimalsUnderMinute at 1, times under a minute switch to seconds and tenths:
            ' 59.9 s reads 59.9, 9.5 s reads 9.5.
            h.Time = New TimeSpan(0, 0, 0, 59, 900) : Assert.Equal("59.9", LED.Text)
            h.Time = New TimeSpan(0, 0, 0, 9, 500) : Assert.Equal("9.5", LED.Text)
            ' Never a time not reached yet: down rounds up (0.0 only at zero), up rounds down.
            h.Time = TimeSpan.FromMilliseconds(59950) : Assert.Equal("1:00", LED.Text)
            h.Time = TimeSpan.FromMilliseconds(50) : Assert.Equal("0.1", LED.Text)
            h.CountDirection = TimeKeeper.CountDirectionEnum.Up
            ' UpdateDisplay redraws the unchanged 50 ms for the new direction, so the 0.1 seen
            ' counting down becomes 0.0.
            h.UpdateDisplay() : Assert.Equal("0.0", LED.Text)
            ' The 59950 ms that showed 1:00 counting down stays under the minute counting up.
            h.Time = TimeSpan.FromMilliseconds(59950) : Assert.Equal("59.9", LED.Text)
            ' Disabled, it leaves the LED alone.
            h.Enabled = False
            h.Time = New TimeSpan(0, 3, 0) : Assert.Equal("59.9", LED.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub TimeKeptUnderItsMaximum()
        UiThread.Run(Sub()
            Dim h As New TimeHandler(New TimeSpan(0, 99, 59), False, 2)
            ' A time over the maximum given to the constructor is held at it: 200:00 becomes
            ' 99:59.
            h.Time = New TimeSpan(0, 200, 0) : Assert.Equal(New TimeSpan(0, 99, 59), h.Time)
        End Sub)
    End Sub

End Class
