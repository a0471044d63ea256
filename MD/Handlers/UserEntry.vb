Imports MD.LED

Namespace Handlers

    ''' <summary>
    ''' A value typed on one of a handler's LEDs while it has focus: digits build it, Enter takes
    ''' it, Escape or leaving the LED drops it.
    ''' </summary>
    Friend Class UserEntry

        ''' <summary>A digit was typed: show Digits on LED.</summary>
        Friend Event Typed(ByVal LED As LEDBase, ByVal Digits As String)
        ''' <summary>Enter took the digits typed.</summary>
        Friend Event Taken(ByVal Digits As String)
        ''' <summary>The digits typed were dropped: show the handler's value again.</summary>
        Friend Event Dropped()

        Private m_MaxDigits As Integer
        Private m_Allowed As Func(Of Boolean)
        Private m_LED As LEDBase
        Private m_Digits As String = ""

        Friend Sub New(ByVal MaxDigits As Integer, ByVal Allowed As Func(Of Boolean))
            m_MaxDigits = MaxDigits
            m_Allowed = Allowed
        End Sub

        Friend Sub Watch(ByVal LED As LEDBase)
            AddHandler LED.KeyDown, AddressOf LED_KeyDown
            AddHandler LED.Leave, AddressOf LED_Leave
        End Sub

        ''' <summary>The LED showing the digits typed; Nothing when none are pending.</summary>
        Friend ReadOnly Property LED() As LEDBase
            Get
                Return m_LED
            End Get
        End Property

        Friend Sub Drop()
            If m_LED Is Nothing Then Exit Sub
            m_LED = Nothing
            m_Digits = ""
            RaiseEvent Dropped()
        End Sub

        Private Sub LED_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Not m_Allowed() Then Exit Sub
            Dim Digit As Integer = -1
            If e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 Then Digit = e.KeyCode - Keys.D0
            If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then Digit = e.KeyCode - Keys.NumPad0
            If Digit >= 0 Then
                If sender IsNot m_LED Then
                    Drop()
                    m_LED = DirectCast(sender, LEDBase)
                End If
                If m_Digits.Length < m_MaxDigits Then m_Digits &= CStr(Digit)
                RaiseEvent Typed(m_LED, m_Digits)
            ElseIf e.KeyCode = Keys.Enter AndAlso m_LED IsNot Nothing Then
                Dim Digits As String = m_Digits
                m_LED = Nothing
                m_Digits = ""
                RaiseEvent Taken(Digits)
            ElseIf e.KeyCode = Keys.Escape Then
                Drop()
            End If
        End Sub

        Private Sub LED_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If sender Is m_LED Then Drop()
        End Sub

    End Class

End Namespace
