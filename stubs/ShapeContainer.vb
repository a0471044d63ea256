' Stand-in for the PowerPacks ShapeContainer and its Shapes collection
' (Microsoft.VisualBasic.PowerPacks), which can't be had here: a small working replacement written
' from the callers in src/.
Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' A transparent Control that draws its shapes, in order, over its parent's background. The
    ''' designers add it last to the panel's Controls, so it sits behind the panel's other controls
    ''' and gets only the clicks on empty space. A click on a shape focuses the container, makes the
    ''' topmost shape under the mouse the entered one (its Enter) and raises its Click; the
    ''' container's KeyDown and PreviewKeyDown then go on to the entered shape.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly mShapes As ShapeCollection
        Private mEntered As Shape

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ' Not selectable, so a click on empty space leaves the focus where it was; a click on a
            ' shape focuses the container itself.
            SetStyle(ControlStyles.Selectable, False)
            BackColor = Color.Transparent
            mShapes = New ShapeCollection(Me)
        End Sub

        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return mShapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each s As Shape In mShapes
                s.Draw(e.Graphics)
            Next
        End Sub

        ''' <summary>The topmost (last drawn) shape under the point, or Nothing.</summary>
        Private Function ShapeAt(ByVal p As Point) As Shape
            For i As Integer = mShapes.Count - 1 To 0 Step -1
                If mShapes(i).HitTest(p) Then Return mShapes(i)
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim s As Shape = ShapeAt(e.Location)
            If s Is Nothing Then Exit Sub
            Focus()
            If s IsNot mEntered Then
                mEntered = s
                s.RaiseEnter()
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim s As Shape = ShapeAt(e.Location)
            If s IsNot Nothing Then s.RaiseClick()
        End Sub

        ''' <summary>Losing the focus leaves no shape entered, so the next click enters again.</summary>
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            mEntered = Nothing
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If mEntered IsNot Nothing Then mEntered.RaiseKeyDown(e)
        End Sub

        ''' <summary>The same event args go to the shape, so its handler can set IsInputKey.</summary>
        Protected Overrides Sub OnPreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            MyBase.OnPreviewKeyDown(e)
            If mEntered IsNot Nothing Then mEntered.RaisePreviewKeyDown(e)
        End Sub

    End Class

    ''' <summary>
    ''' The shapes of a ShapeContainer, in drawing order (the last is on top).
    ''' </summary>
    Public Class ShapeCollection
        Implements IEnumerable(Of Shape)

        Private ReadOnly mOwner As ShapeContainer
        Private ReadOnly mList As New List(Of Shape)

        Friend Sub New(ByVal owner As ShapeContainer)
            mOwner = owner
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            For Each s As Shape In shapes
                s.Parent = mOwner
                mList.Add(s)
            Next
            mOwner.Invalidate()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Shape
            Get
                Return mList(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Shape) Implements IEnumerable(Of Shape).GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function

    End Class

End Namespace
