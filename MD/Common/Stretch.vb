Imports Microsoft.VisualBasic.PowerPacks

Namespace Common

    ''' <summary>
    ''' Records the layout of a container's controls (and of the shapes in a ShapeContainer there)
    ''' against the container's size, and lays them out again for the container's present size:
    ''' x and widths by the width ratio, y and heights by the height ratio, fonts and LED FontSize
    ''' by the smaller ratio.
    ''' </summary>
    Public Class Stretch

        Private Class ControlProps
            Public Control As Control
            Public Bounds As Rectangle
            Public FontSize As Single
            Public LEDFontSize As Integer
        End Class

        Private Class ShapeProps
            Public Shape As Shape
            Public Bounds As Rectangle
        End Class

        Private m_Container As Control
        Private m_Size As Size
        Private m_Controls As New List(Of ControlProps)
        Private m_Shapes As New List(Of ShapeProps)

        ''' <param name="unused">Not used; the callers pass Nothing.</param>
        Public Sub New(ByVal container As Control, Optional ByVal unused As Object = Nothing)
            m_Container = container
        End Sub

        ''' <summary>
        ''' Takes the present layout as the one to stretch from.
        ''' </summary>
        Public Sub RecordProps()
            m_Size = m_Container.ClientSize
            ' A container docked to fill its parent scales itself as it is made, and then gets its
            ' designer size from the parent, unscaled until it is first laid out, whatever size the
            ' parent has by then: its children's layout is made for the size a new one has.
            If m_Container.Dock = DockStyle.Fill Then
                Using Made As Control = CType(Activator.CreateInstance(m_Container.GetType()), Control)
                    m_Size = Made.ClientSize
                End Using
            End If
            m_Controls.Clear()
            m_Shapes.Clear()
            For Each Child As Control In m_Container.Controls
                Dim Props As New ControlProps With {.Control = Child, .Bounds = Child.Bounds, .FontSize = Child.Font.Size}
                If TypeOf Child Is LED.LEDBase Then Props.LEDFontSize = CType(Child, LED.LEDBase).FontSize
                m_Controls.Add(Props)
                If TypeOf Child Is ShapeContainer Then
                    For Each S As Shape In CType(Child, ShapeContainer).Shapes
                        m_Shapes.Add(New ShapeProps With {.Shape = S, .Bounds = New Rectangle(S.Location, S.Size)})
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Lays the recorded controls and shapes out for the container's present size. Does
        ''' nothing while the container has no area (a minimized window).
        ''' </summary>
        ''' <param name="unused">Not used; the callers pass Nothing.</param>
        Public Sub StretchProps(Optional ByVal unused As Object = Nothing)
            Dim Size As Size = m_Container.ClientSize
            If Size.Width = 0 OrElse Size.Height = 0 OrElse m_Size.Width = 0 OrElse m_Size.Height = 0 Then Exit Sub
            Dim RatioX As Double = Size.Width / m_Size.Width
            Dim RatioY As Double = Size.Height / m_Size.Height
            Dim RatioFont As Double = Math.Min(RatioX, RatioY)
            For Each Props As ControlProps In m_Controls
                With Props.Control
                    .Bounds = Scale(Props.Bounds, RatioX, RatioY)
                    .Font = New Font(.Font.FontFamily, CSng(Math.Max(1, Props.FontSize * RatioFont)), .Font.Style, .Font.Unit)
                    If TypeOf Props.Control Is LED.LEDBase Then CType(Props.Control, LED.LEDBase).FontSize = CInt(Math.Max(1, Props.LEDFontSize * RatioFont))
                End With
            Next
            For Each Props As ShapeProps In m_Shapes
                Dim Bounds As Rectangle = Scale(Props.Bounds, RatioX, RatioY)
                Props.Shape.Location = Bounds.Location
                Props.Shape.Size = Bounds.Size
            Next
        End Sub

        Private Shared Function Scale(ByVal r As Rectangle, ByVal ratioX As Double, ByVal ratioY As Double) As Rectangle
            Return New Rectangle(CInt(r.X * ratioX), CInt(r.Y * ratioY), CInt(r.Width * ratioX), CInt(r.Height * ratioY))
        End Function

    End Class

End Namespace
