Namespace Common

    ''' <summary>
    ''' Plays a wave file once or in a loop. An empty location or a missing file plays nothing.
    ''' </summary>
    Public Class PlaySound

        Private m_Player As New System.Media.SoundPlayer
        Private m_Looping As Boolean

        Public Property SoundLocation() As String

        Public ReadOnly Property IsLooping() As Boolean
            Get
                Return m_Looping
            End Get
        End Property

        ''' <summary>
        ''' Plays the file once without waiting for it to end.
        ''' </summary>
        Public Sub PlayOnce()
            m_Looping = False
            If Ready() Then m_Player.Play()
        End Sub

        ''' <summary>
        ''' Plays the file over and over, on a thread of its own, until StopPlaying or the next
        ''' play: Mono's PlayLooping loses a Stop that comes before its loop has started, and then
        ''' plays on for good.
        ''' </summary>
        Public Sub PlayLooping()
            If Not Ready() Then Exit Sub
            Dim Player As System.Media.SoundPlayer = m_Player
            m_Looping = True
            Dim Looper As New Threading.Thread(Sub()
                                                   Do While m_Looping AndAlso Player Is m_Player
                                                       Player.PlaySync()
                                                   Loop
                                               End Sub) With {.IsBackground = True}
            Looper.Start()
        End Sub

        Public Sub StopPlaying()
            m_Looping = False
            m_Player.Stop()
        End Sub

        ''' <summary>
        ''' True when SoundLocation names a file that exists; stops what plays and gives that
        ''' file a new player: Mono's player shares one sound device among the threads of all its
        ''' plays, so a play started before the last one has ended (the buzzer pressed again)
        ''' could crash the program.
        ''' </summary>
        Private Function Ready() As Boolean
            If String.IsNullOrEmpty(SoundLocation) OrElse Not IO.File.Exists(SoundLocation) Then Return False
            m_Player.Stop()
            m_Player = New System.Media.SoundPlayer(SoundLocation)
            Return True
        End Function

    End Class

End Namespace
