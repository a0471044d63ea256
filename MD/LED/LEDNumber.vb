Namespace LED

    ''' <summary>
    ''' A number shown right-aligned in as many digits as MaxValue has.
    ''' </summary>
    Public Class LEDNumber
        Inherits LEDBase

        Private m_MaxValue As Long = 99

        Public Property MaxValue() As Long
            Get
                Return m_MaxValue
            End Get
            Set(ByVal value As Long)
                m_MaxValue = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Function Groups(ByRef Separators As String) As String()
            ' The cell count is the digit count of MaxValue, so the default 99 gives two cells.
            Dim Count As Integer = CStr(m_MaxValue).Length
            Dim Shown As String = Text
            ' Longer text keeps its last digits, so "1234" shows "34". Shorter text is
            ' space-padded on the left, and LEDBase draws a space as a blank cell, so "7" shows as
            ' " 7".
            If Shown.Length > Count Then Shown = Shown.Substring(Shown.Length - Count)
            Return New String() {Shown.PadLeft(Count)}
        End Function

    End Class

End Namespace
