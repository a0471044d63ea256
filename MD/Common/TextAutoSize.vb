Namespace Common

    ''' <summary>
    ''' Gives a group of labels one font size: the largest at which every label's text fits inside
    ''' its label.
    ''' </summary>
    Public Class TextAutoSize

        Private m_Labels() As Label

        ''' <param name="wordWrap">Not used; the callers pass False: the text stays on one line.</param>
        Public Sub New(ByVal wordWrap As Boolean, ByVal ParamArray labels() As Label)
            m_Labels = labels
        End Sub

        Public Sub RefreshFont()
            ' A font of n points is taller than n pixels, so the tallest label bounds the search.
            Dim Low As Single = 1
            Dim High As Single = 1
            For Each L As Label In m_Labels
                High = Math.Max(High, L.ClientSize.Height)
            Next
            Do While High - Low > 0.25
                Dim Middle As Single = (Low + High) / 2
                If AllFit(Middle) Then Low = Middle Else High = Middle
            Loop
            For Each L As Label In m_Labels
                L.Font = New Font(L.Font.FontFamily, Low, L.Font.Style, L.Font.Unit)
            Next
        End Sub

        Private Function AllFit(ByVal size As Single) As Boolean
            For Each L As Label In m_Labels
                Dim Room As Size = L.ClientSize - L.Padding.Size
                Using F As New Font(L.Font.FontFamily, size, L.Font.Style, L.Font.Unit)
                    Dim Needed As Size = TextRenderer.MeasureText(L.Text, F, New Size(Room.Width, Integer.MaxValue), TextFormatFlags.SingleLine)
                    If Needed.Width > Room.Width OrElse Needed.Height > Room.Height Then Return False
                End Using
            Next
            Return True
        End Function

    End Class

End Namespace
