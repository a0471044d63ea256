Public Class StartTests

    <Fact>
    Public Sub ScoreboardStartsWithTheMatchReset()
        UiThread.Run(Sub()
                         Dim Board = UiThread.Scoreboard()
                         Assert.False(Wrestling_Scoreboard_Pro.My.MyProject.Forms.frmSplash.Visible)
                         With Board.ScoreboardControl
                             Assert.Equal("1", .lednPeriod.Text)
                             Assert.Equal("2:00", .ledtPeriodTime.Text)
                             Assert.Equal("0", .lednPlayerScoreHome.Text)
                             Assert.Equal("0", .lednPlayerScoreVisitor.Text)
                             Assert.Equal("Home Contender", .lblPlayerNameHome.Text)
                             Assert.Equal("Visitor Team", .lblTeamNameVisitor.Text)
                         End With
                     End Sub)
    End Sub

End Class
