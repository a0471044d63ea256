' Stand-in for the PowerPacks shapes (Microsoft.VisualBasic.PowerPacks: Shape, OvalShape,
' RectangleShape, FillStyle), which can't be had here: a small working replacement written from
' the callers in src/. The shapes are drawn by their ShapeContainer (ShapeContainer.vb).
Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' How an OvalShape's inside is painted: not at all, or in its FillColor.
    ''' </summary>
    Public Enum FillStyle
        Transparent
        Solid
    End Enum

    ''' <summary>
    ''' A shape is not a Control: its ShapeContainer paints it, hands it the clicks that land on it
    ''' and, while it is the entered shape, the container's key events. Any change of a drawn
    ''' property repaints the container.
    ''' </summary>
    Public MustInherit Class Shape

        Public Event Click As EventHandler
        Public Event Enter As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event PreviewKeyDown As PreviewKeyDownEventHandler

        Private mLocation As Point
        Private mSize As New Size(75, 23)
        Private mBorderColor As Color = Color.Black
        Private mBorderWidth As Integer = 1
        Private mSelectionColor As Color = SystemColors.Highlight
        Private mBackColor As Color = SystemColors.Control

        Public Property Name As String

        ''' <summary>The container that draws this shape (set when it is added to its Shapes).</summary>
        Friend Property Parent As ShapeContainer

        Public Property Location() As Point
            Get
                Return mLocation
            End Get
            Set(ByVal value As Point)
                mLocation = value
                Redraw()
            End Set
        End Property

        Public Property Size() As Size
            Get
                Return mSize
            End Get
            Set(ByVal value As Size)
                mSize = value
                Redraw()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return mBorderColor
            End Get
            Set(ByVal value As Color)
                mBorderColor = value
                Redraw()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return mBorderWidth
            End Get
            Set(ByVal value As Integer)
                mBorderWidth = value
                Redraw()
            End Set
        End Property

        ''' <summary>Kept for the designers, which set it to Transparent: no frame is drawn.</summary>
        Public Property SelectionColor() As Color
            Get
                Return mSelectionColor
            End Get
            Set(ByVal value As Color)
                mSelectionColor = value
                Redraw()
            End Set
        End Property

        ''' <summary>Kept for the designers; the shapes' inside is transparent, so it is not painted.</summary>
        Public Property BackColor() As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                Redraw()
            End Set
        End Property

        Friend ReadOnly Property Bounds() As Rectangle
            Get
                Return New Rectangle(mLocation, mSize)
            End Get
        End Property

        Protected Sub Redraw()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        ''' <summary>True when the point (in container coordinates) is on the shape.</summary>
        Friend Overridable Function HitTest(ByVal p As Point) As Boolean
            Return Bounds.Contains(p)
        End Function

        Friend MustOverride Sub Draw(ByVal g As Graphics)

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseEnter()
            RaiseEvent Enter(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub RaisePreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            RaiseEvent PreviewKeyDown(Me, e)
        End Sub

    End Class

    ''' <summary>
    ''' An ellipse filling its bounds: filled in FillColor when FillStyle is Solid, outlined in
    ''' BorderColor.
    ''' </summary>
    Public Class OvalShape
        Inherits Shape

        Private mFillColor As Color = Color.Black
        Private mFillStyle As FillStyle = FillStyle.Transparent

        Public Property FillColor() As Color
            Get
                Return mFillColor
            End Get
            Set(ByVal value As Color)
                mFillColor = value
                Redraw()
            End Set
        End Property

        Public Property FillStyle() As FillStyle
            Get
                Return mFillStyle
            End Get
            Set(ByVal value As FillStyle)
                mFillStyle = value
                Redraw()
            End Set
        End Property

        Friend Overrides Function HitTest(ByVal p As Point) As Boolean
            If Size.Width <= 0 OrElse Size.Height <= 0 Then Return False
            Dim rx As Double = Size.Width / 2, ry As Double = Size.Height / 2
            Dim dx As Double = (p.X - Location.X - rx) / rx, dy As Double = (p.Y - Location.Y - ry) / ry
            Return dx * dx + dy * dy <= 1
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As New Rectangle(Location.X, Location.Y, Size.Width - 1, Size.Height - 1)
            If mFillStyle = PowerPacks.FillStyle.Solid Then
                Using b As New SolidBrush(mFillColor)
                    g.FillEllipse(b, r)
                End Using
            End If
            If BorderWidth > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    g.DrawEllipse(p, r)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A rectangle outline in BorderColor and BorderWidth, its corners rounded by CornerRadius.
    ''' </summary>
    Public Class RectangleShape
        Inherits Shape

        Private mCornerRadius As Integer

        Public Property CornerRadius() As Integer
            Get
                Return mCornerRadius
            End Get
            Set(ByVal value As Integer)
                mCornerRadius = value
                Redraw()
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics)
            If BorderWidth <= 0 Then Exit Sub
            ' The pen is centred on the path, so the path is set in by half the pen to keep the
            ' whole border inside the bounds.
            Dim half As Single = BorderWidth / 2.0F
            Dim r As New RectangleF(Location.X + half, Location.Y + half, Size.Width - BorderWidth, Size.Height - BorderWidth)
            Dim d As Single = Math.Min(mCornerRadius * 2, Math.Min(r.Width, r.Height))
            Using p As New Pen(BorderColor, BorderWidth)
                Using path As New Drawing2D.GraphicsPath
                    path.AddArc(r.X, r.Y, d, d, 180, 90)
                    path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                    path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                    path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                    path.CloseFigure()
                    g.DrawPath(p, path)
                End Using
            End Using
        End Sub

    End Class

End Namespace
