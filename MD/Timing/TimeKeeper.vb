Namespace Timing

    ''' <summary>
    ''' A clock that moves with real elapsed time while Running, up or down, through zero and on
    ''' below it.
    ''' </summary>
    Public Class TimeKeeper

        Public Enum CountDirectionEnum
            Up
            Down
        End Enum

        ''' <summary>
        ''' The clock time when the stopwatch was last started or reset; the stopwatch's elapsed
        ''' time is added to or taken from it.
        ''' </summary>
        Private m_Counted As TimeSpan
        Private m_Direction As CountDirectionEnum = CountDirectionEnum.Up
        Private m_Watch As New Diagnostics.Stopwatch

        Public Property ClockTime() As TimeSpan
            Get
                Dim Elapsed As TimeSpan = m_Watch.Elapsed
                If m_Direction = CountDirectionEnum.Up Then
                    Return m_Counted + Elapsed
                Else
                    ' Counting down goes through zero and on into negative times.
                    Return m_Counted - Elapsed
                End If
            End Get
            Set(ByVal value As TimeSpan)
                m_Counted = value
                ' Elapsed time starts again from now; a stopped clock stays stopped.
                If m_Watch.IsRunning Then m_Watch.Restart() Else m_Watch.Reset()
            End Set
        End Property

        Public Property Running() As Boolean
            Get
                Return m_Watch.IsRunning
            End Get
            Set(ByVal value As Boolean)
                If value = m_Watch.IsRunning Then Exit Property
                ' Folds the elapsed time in before the reset, so stopping freezes the shown time
                ' and starting again goes on from it.
                m_Counted = ClockTime
                m_Watch.Reset()
                If value Then m_Watch.Start()
            End Set
        End Property

        Public Property Direction() As CountDirectionEnum
            Get
                Return m_Direction
            End Get
            Set(ByVal value As CountDirectionEnum)
                ' Folds the time counted so far in the old direction into m_Counted. With 10 s
                ' counted and 3 s elapsed up, switching down then goes on from 13 s without a
                ' jump.
                ClockTime = ClockTime
                m_Direction = value
            End Set
        End Property

    End Class

End Namespace
