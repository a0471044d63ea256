''' <summary>
''' Starting from the defaults leaves the splash closed, period 1 at 2:00, scores 0, the default
''' names and one help window.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ScoreboardStartsWithTheMatchResetTheSplashAndTheHelp()
        UiThread.Run(Sub() UiThread.Scoreboard())
        Assert.Equal({"False", "1", "2:00", "0", "0", "Home Contender", "Visitor Team", "1"}, UiThread.StartState)
    End Sub

End Class
