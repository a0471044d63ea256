Namespace Common

    ''' <summary>
    ''' A frame in BackColor round the selected element (an LED that got focus). It lies just
    ''' behind the element, a little larger, so the element covers its middle.
    ''' </summary>
    Public Class Highlight
        Inherits Control

        Private m_Element As Control

        ''' <summary>
        ''' True shows no frame (the audience display, when the control screen is in use).
        ''' </summary>
        Public Property HideHighlight() As Boolean

        ''' <summary>
        ''' 0 to 5, from the options; 0 still gives a thin frame.
        ''' </summary>
        Public Property Thickness() As Long

        Public Property ThicknessProportion() As Single = 1

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
            Visible = False
        End Sub

        ''' <summary>
        ''' Frames the element; with no element, frames again the one it had at its present bounds.
        ''' </summary>
        ''' <param name="proportional">False leaves ThicknessProportion out of the width.</param>
        Public Sub SelectedElement(Optional ByVal element As Control = Nothing, Optional ByVal proportional As Boolean = True)
            If element IsNot Nothing Then m_Element = element
            If m_Element Is Nothing OrElse HideHighlight OrElse Parent Is Nothing Then
                Visible = False
                Exit Sub
            End If
            Dim Width As Integer = CInt((Thickness + 1) * 2 * If(proportional, ThicknessProportion, 1))
            Bounds = Rectangle.Inflate(m_Element.Bounds, Width, Width)
            ' Just behind the element in the z-order.
            Dim Index As Integer = Parent.Controls.GetChildIndex(Me)
            Dim ElementIndex As Integer = Parent.Controls.GetChildIndex(m_Element)
            Parent.Controls.SetChildIndex(Me, If(Index < ElementIndex, ElementIndex, ElementIndex + 1))
            Visible = True
        End Sub

        ''' <summary>
        ''' Takes the frame away and forgets the element.
        ''' </summary>
        Public Sub SelectNothing()
            m_Element = Nothing
            Visible = False
        End Sub

    End Class

End Namespace
