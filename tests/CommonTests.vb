Imports MD.Common

Public Class CommonTests

    <Fact>
    Public Sub PlaySoundPlaysNothingWithoutAFile()
        UiThread.Run(Sub()
            Dim Sound As New PlaySound
            ' Both an empty location and a path to a file that doesn't exist must go through play,
            ' loop and stop without an exception, and no loop may start.
            For Each Location As String In {"", IO.Path.Combine(IO.Path.GetTempPath(), "no such sound.wav")}
                Sound.SoundLocation = Location
                Sound.PlayOnce()
                Sound.PlayLooping()
                Assert.False(Sound.IsLooping)
                Sound.StopPlaying()
            Next
        End Sub)
    End Sub

End Class
