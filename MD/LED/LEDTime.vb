Namespace LED

    ''' <summary>
    ''' A time in groups of digits (Parts {99, 99}: two groups of two digits). Text such as "12:34",
    ''' "2:00" or "59.9" is read into the groups: the first right-aligned, the others
    ''' left-aligned, and each ':' or '.' between them drawn in SeparatorColor.
    ''' </summary>
    Public Class LEDTime
        Inherits LEDBase

        Public Enum TextModeEnum
            Interpreted
        End Enum

        Private m_Parts() As Long = {99, 99}
        ''' <summary>
        ''' The colour of the ':' and '.' marks, drawn with their own brush rather than with
        ''' ForeColor.
        ''' </summary>
        Private m_SeparatorColor As Color = Color.White
        Private m_ShowSeparators As Boolean = True
        ''' <summary>
        ''' The room on each side of a separator, handed to LEDBase through SeparatorPadding.
        ''' </summary>
        Private m_PaddingSeparator As Integer = 10
        Private m_TextMode As TextModeEnum = TextModeEnum.Interpreted

        ''' <summary>The largest value of each group; its digit count is the group's.</summary>
        Public Property Parts() As Long()
            Get
                Return m_Parts
            End Get
            Set(ByVal value As Long())
                m_Parts = value
                Invalidate()
            End Set
        End Property

        Public Property SeparatorColor() As Color
            Get
                Return m_SeparatorColor
            End Get
            Set(ByVal value As Color)
                m_SeparatorColor = value
                Invalidate()
            End Set
        End Property

        Public Property ShowSeparators() As Boolean
            Get
                Return m_ShowSeparators
            End Get
            Set(ByVal value As Boolean)
                m_ShowSeparators = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingSeparator() As Integer
            Get
                Return m_PaddingSeparator
            End Get
            Set(ByVal value As Integer)
                m_PaddingSeparator = value
                Invalidate()
            End Set
        End Property

        Public Property TextMode() As TextModeEnum
            Get
                Return m_TextMode
            End Get
            Set(ByVal value As TextModeEnum)
                m_TextMode = value
                Invalidate()
            End Set
        End Property

        Protected Overrides ReadOnly Property SeparatorPadding() As Integer
            Get
                Return m_PaddingSeparator
            End Get
        End Property

        Protected Overrides Function Groups(ByRef Separators As String) As String()
            Dim Pieces As New List(Of String)
            Dim Found As String = ""
            Dim Piece As String = ""
            ' Text is split at every ':' or '.', and the marks are kept in order in Found. So
            ' "12:34" gives the pieces "12" and "34" and Found ":", and text without marks is one
            ' piece.
            For Each C As Char In Text
                If C = ":"c OrElse C = "."c Then
                    Pieces.Add(Piece)
                    Piece = ""
                    Found &= C
                Else
                    Piece &= C
                End If
            Next
            Pieces.Add(Piece)

            ' There is one result group for each entry of Parts. Pieces beyond them are dropped,
            ' and missing ones come out as blank cells.
            Dim Result(m_Parts.Length - 1) As String
            Separators = ""
            For i As Integer = 0 To m_Parts.Length - 1
                Dim Count As Integer = CStr(m_Parts(i)).Length
                Piece = ""
                If i < Pieces.Count Then Piece = Pieces(i)
                If i = 0 Then
                    ' The first group keeps its last digits and is right-aligned, so "2:00" gives
                    ' " 2". Later groups keep their first digits and are left-aligned, so "59.9"
                    ' gives "59" and "9 ".
                    If Piece.Length > Count Then Piece = Piece.Substring(Piece.Length - Count)
                    Result(i) = Piece.PadLeft(Count)
                Else
                    If Piece.Length > Count Then Piece = Piece.Substring(0, Count)
                    Result(i) = Piece.PadRight(Count)
                    ' Separators gets one character per later group, matching the Separators(i -
                    ' 1) lookup in OnPaint. When the text has fewer marks, a space is used, which
                    ' DrawSeparator draws as nothing.
                    If i - 1 < Found.Length Then Separators &= Found(i - 1) Else Separators &= " "
                End If
            Next
            Return Result
        End Function

        Protected Overrides Sub DrawSeparator(ByVal g As Graphics, ByVal Separator As Char, ByVal Area As Rectangle)
            ' Turning separators off only hides them; OnPaint still leaves their width and padding
            ' between the groups.
            If Not m_ShowSeparators Then Exit Sub
            Using Brush As New SolidBrush(m_SeparatorColor)
                Select Case Separator
                    Case ":"c
                        ' A colon is two squares Area.Width on a side, centred at three and seven
                        ' tenths of the height. With Height 40 and Width 5, their tops are at Y +
                        ' 10 and Y + 26.
                        g.FillRectangle(Brush, Area.X, Area.Y + Area.Height * 3 \ 10 - Area.Width \ 2, Area.Width, Area.Width)
                        g.FillRectangle(Brush, Area.X, Area.Y + Area.Height * 7 \ 10 - Area.Width \ 2, Area.Width, Area.Width)
                    Case "."c
                        ' A period is one square resting on the bottom of the area.
                        g.FillRectangle(Brush, Area.X, Area.Bottom - Area.Width, Area.Width, Area.Width)
                End Select
            End Using
        End Sub

    End Class

End Namespace
