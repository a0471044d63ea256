Namespace LED

    ''' <summary>
    ''' The drawing shared by LEDNumber and LEDTime: digits FontSize pixels high, drawn in ForeColor
    ''' on BackColor as seven segments or with the characters of FontDigitFont. The control takes
    ''' focus (Tab or a click) so the handlers can take typed values from it.
    ''' </summary>
    Public MustInherit Class LEDBase
        Inherits UserControl

        ' Segments a to g as bits 0 to 6 for the digits 0 to 9: a top, b top right, c bottom
        ' right, d bottom, e bottom left, f top left, g middle.
        Private Shared ReadOnly SegmentMap() As Integer = {&H3F, &H6, &H5B, &H4F, &H66, &H6D, &H7D, &H7, &H7F, &H6F}

        Private m_DigitType As LEDTypeEnum = LEDTypeEnum.Segments
        Private m_FontSize As Integer = 40
        Private m_FontDigitFont As Font = New Font("Microsoft Sans Serif", 8.25!)
        Private m_PaddingHoriz As Integer = 5
        Private m_PaddingVertical As Integer = 5
        Private m_Spacing As Integer = 10

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or _
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            BackColor = Color.Black
            ForeColor = Color.Red
        End Sub

        Public Property DigitType() As LEDTypeEnum
            Get
                Return m_DigitType
            End Get
            Set(ByVal value As LEDTypeEnum)
                m_DigitType = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The digit height in pixels.</summary>
        Public Property FontSize() As Integer
            Get
                Return m_FontSize
            End Get
            Set(ByVal value As Integer)
                m_FontSize = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The font the FontDigit type draws its digits with, scaled to FontSize.</summary>
        Public Property FontDigitFont() As Font
            Get
                Return m_FontDigitFont
            End Get
            Set(ByVal value As Font)
                m_FontDigitFont = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingHoriz() As Integer
            Get
                Return m_PaddingHoriz
            End Get
            Set(ByVal value As Integer)
                m_PaddingHoriz = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingVertical() As Integer
            Get
                Return m_PaddingVertical
            End Get
            Set(ByVal value As Integer)
                m_PaddingVertical = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The gap between two digits of a group.</summary>
        Public Property Spacing() As Integer
            Get
                Return m_Spacing
            End Get
            Set(ByVal value As Integer)
                m_Spacing = value
                Invalidate()
            End Set
        End Property

        <ComponentModel.Browsable(True), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
         ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), ComponentModel.Bindable(True)> _
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If value = MyBase.Text Then Exit Property
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The digit groups to draw (one character a digit, a space for a blank one) and in
        ''' Separators the character drawn between each group and the next.
        ''' </summary>
        Protected MustOverride Function Groups(ByRef Separators As String) As String()

        ''' <summary>The room on each side of a separator.</summary>
        Protected Overridable ReadOnly Property SeparatorPadding() As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Overridable Sub DrawSeparator(ByVal g As Graphics, ByVal Separator As Char, ByVal Area As Rectangle)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim Separators As String = ""
            Dim Parts() As String = Groups(Separators)
            Dim Count As Integer = 0
            For Each Part As String In Parts
                Count += Part.Length
            Next
            Dim H As Integer = Math.Min(m_FontSize, ClientSize.Height - 2 * m_PaddingVertical)
            If Count = 0 OrElse H < 4 Then Exit Sub

            ' A digit cell is 0.55 of its height wide, narrower when the control is too small.
            Dim SepWidth As Integer = Math.Max(2, H \ 8)
            Dim Gaps As Integer = (Count - Parts.Length) * m_Spacing + (Parts.Length - 1) * (SepWidth + 2 * SeparatorPadding)
            Dim W As Integer = Math.Min(CInt(H * 0.55), (ClientSize.Width - 2 * m_PaddingHoriz - Gaps) \ Count)
            If W < 2 Then Exit Sub
            Dim X As Integer = (ClientSize.Width - Count * W - Gaps) \ 2
            Dim Y As Integer = (ClientSize.Height - H) \ 2

            Using Brush As New SolidBrush(ForeColor)
                For i As Integer = 0 To Parts.Length - 1
                    If i > 0 Then
                        X += SeparatorPadding
                        DrawSeparator(g, Separators(i - 1), New Rectangle(X, Y, SepWidth, H))
                        X += SepWidth + SeparatorPadding
                    End If
                    For j As Integer = 0 To Parts(i).Length - 1
                        If j > 0 Then X += m_Spacing
                        If m_DigitType = LEDTypeEnum.Segments Then
                            DrawSegments(g, Brush, Parts(i)(j), New Rectangle(X, Y, W, H))
                        Else
                            DrawFontDigit(g, Brush, Parts(i)(j), New Rectangle(X, Y, W, H))
                        End If
                        X += W
                    Next
                Next
            End Using
        End Sub

        Private Sub DrawSegments(ByVal g As Graphics, ByVal Brush As Brush, ByVal Digit As Char, ByVal Cell As Rectangle)
            Dim Bits As Integer
            If Char.IsDigit(Digit) Then
                Bits = SegmentMap(AscW(Digit) - AscW("0"c))
            ElseIf Digit = "-"c Then
                Bits = &H40
            Else
                Exit Sub
            End If
            Dim T As Single = Math.Max(2.0!, Math.Min(Cell.Width / 5.0!, Cell.Height / 9.0!))
            Dim Half As Single = T / 2
            Dim Gap As Single = T / 5 + 1
            Dim Left As Single = Cell.X + Half, Right As Single = Cell.Right - Half
            Dim Top As Single = Cell.Y + Half, Bottom As Single = Cell.Bottom - Half, Middle As Single = Cell.Y + Cell.Height / 2.0!
            If (Bits And 1) <> 0 Then Horizontal(g, Brush, Left + Gap, Right - Gap, Top, Half)
            If (Bits And 2) <> 0 Then Vertical(g, Brush, Right, Top + Gap, Middle - Gap, Half)
            If (Bits And 4) <> 0 Then Vertical(g, Brush, Right, Middle + Gap, Bottom - Gap, Half)
            If (Bits And 8) <> 0 Then Horizontal(g, Brush, Left + Gap, Right - Gap, Bottom, Half)
            If (Bits And 16) <> 0 Then Vertical(g, Brush, Left, Middle + Gap, Bottom - Gap, Half)
            If (Bits And 32) <> 0 Then Vertical(g, Brush, Left, Top + Gap, Middle - Gap, Half)
            If (Bits And 64) <> 0 Then Horizontal(g, Brush, Left + Gap, Right - Gap, Middle, Half)
        End Sub

        Private Shared Sub Horizontal(ByVal g As Graphics, ByVal Brush As Brush, ByVal X1 As Single, ByVal X2 As Single, ByVal Y As Single, ByVal Half As Single)
            g.FillPolygon(Brush, New PointF() {New PointF(X1, Y), New PointF(X1 + Half, Y - Half), New PointF(X2 - Half, Y - Half), _
                                               New PointF(X2, Y), New PointF(X2 - Half, Y + Half), New PointF(X1 + Half, Y + Half)})
        End Sub

        Private Shared Sub Vertical(ByVal g As Graphics, ByVal Brush As Brush, ByVal X As Single, ByVal Y1 As Single, ByVal Y2 As Single, ByVal Half As Single)
            g.FillPolygon(Brush, New PointF() {New PointF(X, Y1), New PointF(X + Half, Y1 + Half), New PointF(X + Half, Y2 - Half), _
                                               New PointF(X, Y2), New PointF(X - Half, Y2 - Half), New PointF(X - Half, Y1 + Half)})
        End Sub

        ''' <summary>
        ''' Draws the character as an outline of FontDigitFont, scaled so that the font's "0" fills
        ''' the cell's height (and no more than its width).
        ''' </summary>
        Private Sub DrawFontDigit(ByVal g As Graphics, ByVal Brush As Brush, ByVal Digit As Char, ByVal Cell As Rectangle)
            If Char.IsWhiteSpace(Digit) Then Exit Sub
            Dim Zero As RectangleF
            Using Reference As New Drawing2D.GraphicsPath
                Reference.AddString("0", m_FontDigitFont.FontFamily, CInt(m_FontDigitFont.Style), 100, PointF.Empty, StringFormat.GenericTypographic)
                Zero = Reference.GetBounds()
            End Using
            If Zero.Width <= 0 OrElse Zero.Height <= 0 Then Exit Sub
            Dim ScaleY As Single = Cell.Height / Zero.Height
            Dim ScaleX As Single = Math.Min(ScaleY, Cell.Width / Zero.Width)
            Using Path As New Drawing2D.GraphicsPath
                Path.AddString(Digit, m_FontDigitFont.FontFamily, CInt(m_FontDigitFont.Style), 100, PointF.Empty, StringFormat.GenericTypographic)
                Using M As New Drawing2D.Matrix
                    M.Translate(Cell.X + (Cell.Width - Zero.Width * ScaleX) / 2 - Zero.X * ScaleX, Cell.Y - Zero.Y * ScaleY)
                    M.Scale(ScaleX, ScaleY)
                    Path.Transform(M)
                End Using
                g.FillPath(Brush, Path)
            End Using
        End Sub

        ''' <summary>A click gives the control focus (Select also raises Enter under Mono).</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Me.Select()
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>
        ''' Enter and Escape (taking or dropping a typed value) and the arrow keys (the riding-time
        ''' side) reach KeyDown instead of moving the focus.
        ''' </summary>
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Enter, Keys.Escape, Keys.Left, Keys.Right, Keys.Up, Keys.Down
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

    End Class

End Namespace
