Imports MD.LED

Namespace Handlers

    ''' <summary>
    ''' A whole number kept within Min..Max, shown on every LED added, and typed on any of them
    ''' (digits, then Enter; Escape drops them).
    ''' </summary>
    Public Class NumberHandler

        ''' <summary>
        ''' UserEntry marks a number taken by Enter on an LED; Code marks one set through Value.
        ''' </summary>
        Public Enum ValueChangedReason
            UserEntry
            Code
        End Enum

        Public Event ValueChanged(ByVal NewValue As String, ByVal Reason As ValueChangedReason)

        Private m_Min, m_Max As Long
        Private m_Value As String
        Private m_LEDs As New List(Of LEDNumber)
        Private WithEvents m_Entry As UserEntry

        Public Sub New(ByVal Min As Long, ByVal Max As Long)
            m_Min = Min
            m_Max = Max
            m_Value = CStr(Min)
            ' The digit count of Max limits typing: Max 99 allows two digits. The allowing
            ' function always gives True, so entries are never refused.
            m_Entry = New UserEntry(CStr(Max).Length, Function() True)
        End Sub

        ''' <summary>The number as text; a value set is kept within Min..Max.</summary>
        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal value As String)
                SetValue(value, ValueChangedReason.Code)
            End Set
        End Property

        Public Sub AddLEDNumber(ByVal LED As LEDNumber)
            m_LEDs.Add(LED)
            m_Entry.Watch(LED)
            LED.Text = m_Value
        End Sub

        Private Sub SetValue(ByVal NewValue As String, ByVal Reason As ValueChangedReason)
            ' Val reads the leading number of the text and the result is clamped: with Min 0 and
            ' Max 99, "150" keeps "99" and "abc" keeps "0".
            Dim Kept As String = CStr(CLng(Math.Max(m_Min, Math.Min(m_Max, Val(NewValue)))))
            Dim Changed As Boolean = Kept <> m_Value
            m_Value = Kept
            ShowValue()
            ' A typed entry is reported even when it equals the value.
            If Changed OrElse Reason = ValueChangedReason.UserEntry Then RaiseEvent ValueChanged(m_Value, Reason)
        End Sub

        Private Sub ShowValue()
            For Each LED As LEDNumber In m_LEDs
                ' The LED holding pending typed digits is skipped so they are not overwritten.
                If LED IsNot m_Entry.LED Then LED.Text = m_Value
            Next
        End Sub

        Private Sub m_Entry_Typed(ByVal LED As LEDBase, ByVal Digits As String) Handles m_Entry.Typed
            ' CLng drops leading zeros, so typing 0 0 7 shows "7".
            LED.Text = CStr(CLng(Digits))
        End Sub

        Private Sub m_Entry_Taken(ByVal Digits As String) Handles m_Entry.Taken
            SetValue(Digits, ValueChangedReason.UserEntry)
        End Sub

        Private Sub m_Entry_Dropped() Handles m_Entry.Dropped
            ' By now the entry LED is Nothing, so every LED gets the value back.
            ShowValue()
        End Sub

    End Class

End Namespace
