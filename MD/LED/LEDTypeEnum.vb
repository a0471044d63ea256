Namespace LED

    ''' <summary>
    ''' How an LED display draws its digits: seven segments drawn with lines, or the characters of
    ''' its FontDigitFont.
    ''' </summary>
    Public Enum LEDTypeEnum
        Segments
        FontDigit
    End Enum

End Namespace
