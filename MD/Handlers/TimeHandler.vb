Imports MD.LED
Imports MD.Timing

Namespace Handlers

    ''' <summary>
    ''' A clock kept within zero..MaxTime. While Running it moves with real elapsed time, down to
    ''' zero or up to CountUpToTime, where it stops. UpdateDisplay (called by the program's timers)
    ''' raises TimeTicked and writes the time to the LEDs added, unless the handler is disabled.
    ''' A time can be typed on a focused LED: digits fill from the right (1 3 0 is 1:30), Enter
    ''' takes it, Escape drops it.
    ''' </summary>
    Public Class TimeHandler

        Public Enum TimeChangedReason
            UserEntry
            Code
        End Enum

        Public Event TimeTicked(ByVal NewTime As TimeSpan)
        Public Event RunningChanged(ByVal NewRunning As Boolean)
        Public Event TimeChanged(ByVal NewTime As TimeSpan, ByVal Reason As TimeChangedReason)

        Private m_MaxTime As TimeSpan
        ''' <summary>Counts the real elapsed time; the handler keeps what it gives within range.</summary>
        Private m_Keeper As New TimeKeeper With {.Direction = TimeKeeper.CountDirectionEnum.Down}
        Private m_Enabled As Boolean = True
        Private m_AllowUserEntry As Boolean = True
        Private m_CountUpToTime As TimeSpan
        Private m_DecimalsUnderMinute As Integer
        Private m_LEDs As New List(Of LEDTime)
        Private WithEvents m_Entry As UserEntry

        ''' <summary>
        ''' ShowHours False (all the program uses) shows minutes and seconds, minutes going past
        ''' 59; Parts is the number of two-digit groups typed on an LED.
        ''' </summary>
        Public Sub New(ByVal MaxTime As TimeSpan, ByVal ShowHours As Boolean, ByVal Parts As Integer)
            m_MaxTime = MaxTime
            m_CountUpToTime = MaxTime
            m_Entry = New UserEntry(2 * Parts, Function() m_AllowUserEntry AndAlso m_Enabled)
        End Sub

        ''' <summary>Setting it keeps it within zero..MaxTime and raises TimeChanged when it changes.</summary>
        Public Property Time() As TimeSpan
            Get
                Dim Current As TimeSpan = m_Keeper.ClockTime
                If m_Keeper.Running AndAlso m_Keeper.Direction = TimeKeeper.CountDirectionEnum.Up AndAlso Current > m_CountUpToTime Then Current = m_CountUpToTime
                Return Kept(Current)
            End Get
            Set(ByVal value As TimeSpan)
                SetTime(value, TimeChangedReason.Code)
            End Set
        End Property

        ''' <summary>Starting or stopping raises RunningChanged.</summary>
        Public Property Running() As Boolean
            Get
                Return m_Keeper.Running
            End Get
            Set(ByVal value As Boolean)
                If value = m_Keeper.Running Then Exit Property
                Dim Current As TimeSpan = Time
                m_Keeper.Running = value
                m_Keeper.ClockTime = Current
                RaiseEvent RunningChanged(value)
            End Set
        End Property

        ''' <summary>Disabled, the handler neither writes its LEDs nor takes entries from them.</summary>
        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                If value Then ShowTime() Else m_Entry.Drop()
            End Set
        End Property

        Public Property AllowUserEntry() As Boolean
            Get
                Return m_AllowUserEntry
            End Get
            Set(ByVal value As Boolean)
                m_AllowUserEntry = value
                If Not value Then m_Entry.Drop()
            End Set
        End Property

        Public Property CountDirection() As TimeKeeper.CountDirectionEnum
            Get
                Return m_Keeper.Direction
            End Get
            Set(ByVal value As TimeKeeper.CountDirectionEnum)
                Dim Current As TimeSpan = Time
                m_Keeper.Direction = value
                m_Keeper.ClockTime = Current
            End Set
        End Property

        ''' <summary>Where a clock counting up stops (MaxTime unless set).</summary>
        Public Property CountUpToTime() As TimeSpan
            Get
                Return m_CountUpToTime
            End Get
            Set(ByVal value As TimeSpan)
                m_CountUpToTime = value
            End Set
        End Property

        ''' <summary>1 shows seconds and tenths under a minute ("59.9"); 0 always minutes and seconds.</summary>
        Public Property DecimalsUnderMinute() As Integer
            Get
                Return m_DecimalsUnderMinute
            End Get
            Set(ByVal value As Integer)
                m_DecimalsUnderMinute = value
            End Set
        End Property

        Public Sub AddLEDTime(ByVal LED As LEDTime)
            m_LEDs.Add(LED)
            m_Entry.Watch(LED)
            If m_Enabled Then LED.Text = TimeText(Time)
        End Sub

        ''' <summary>
        ''' While Running: stops the clock when it reaches its end (RunningChanged), raises
        ''' TimeTicked with the time, the stopping tick included. Then writes the LEDs.
        ''' </summary>
        Public Sub UpdateDisplay()
            If m_Keeper.Running Then
                Dim Current As TimeSpan = Time
                If (m_Keeper.Direction = TimeKeeper.CountDirectionEnum.Down AndAlso Current <= TimeSpan.Zero) OrElse _
                   (m_Keeper.Direction = TimeKeeper.CountDirectionEnum.Up AndAlso Current >= m_CountUpToTime) Then
                    m_Keeper.Running = False
                    m_Keeper.ClockTime = Current
                    RaiseEvent RunningChanged(False)
                End If
                RaiseEvent TimeTicked(Current)
            End If
            ShowTime()
        End Sub

        Private Function Kept(ByVal Value As TimeSpan) As TimeSpan
            If Value < TimeSpan.Zero Then Return TimeSpan.Zero
            If Value > m_MaxTime Then Return m_MaxTime
            Return Value
        End Function

        Private Sub SetTime(ByVal NewTime As TimeSpan, ByVal Reason As TimeChangedReason)
            NewTime = Kept(NewTime)
            Dim Changed As Boolean = NewTime <> Time
            m_Keeper.ClockTime = NewTime
            ShowTime()
            If Changed OrElse Reason = TimeChangedReason.UserEntry Then RaiseEvent TimeChanged(NewTime, Reason)
        End Sub

        Private Sub ShowTime()
            If Not m_Enabled Then Exit Sub
            Dim Shown As String = TimeText(Time)
            For Each LED As LEDTime In m_LEDs
                If LED IsNot m_Entry.LED Then LED.Text = Shown
            Next
        End Sub

        ''' <summary>
        ''' "2:00", "10:05"; under a minute with DecimalsUnderMinute 1 "59.9", "9.5". The display
        ''' never shows a time the clock has not reached: counting down it rounds up (0.0 only at
        ''' zero), counting up it rounds down.
        ''' </summary>
        Private Function TimeText(ByVal Value As TimeSpan) As String
            Dim RoundUp As Boolean = m_Keeper.Direction = TimeKeeper.CountDirectionEnum.Down
            If m_DecimalsUnderMinute = 1 Then
                Dim Tenths As Long = Units(Value, TimeSpan.TicksPerSecond \ 10, RoundUp)
                If Tenths < 600 Then Return CStr(Tenths \ 10) & "." & CStr(Tenths Mod 10)
            End If
            Dim Seconds As Long = Units(Value, TimeSpan.TicksPerSecond, RoundUp)
            Return CStr(Seconds \ 60) & ":" & (Seconds Mod 60).ToString("00")
        End Function

        Private Shared Function Units(ByVal Value As TimeSpan, ByVal Unit As Long, ByVal RoundUp As Boolean) As Long
            If RoundUp Then Return (Value.Ticks + Unit - 1) \ Unit
            Return Value.Ticks \ Unit
        End Function

        Private Sub m_Entry_Typed(ByVal LED As LEDBase, ByVal Digits As String) Handles m_Entry.Typed
            Digits = Digits.PadLeft(4, "0"c)
            LED.Text = CStr(CInt(Digits.Substring(0, Digits.Length - 2))) & ":" & Digits.Substring(Digits.Length - 2)
        End Sub

        Private Sub m_Entry_Taken(ByVal Digits As String) Handles m_Entry.Taken
            Digits = Digits.PadLeft(4, "0"c)
            SetTime(New TimeSpan(0, CInt(Digits.Substring(0, Digits.Length - 2)), CInt(Digits.Substring(Digits.Length - 2))), TimeChangedReason.UserEntry)
        End Sub

        Private Sub m_Entry_Dropped() Handles m_Entry.Dropped
            ShowTime()
        End Sub

    End Class

End Namespace
