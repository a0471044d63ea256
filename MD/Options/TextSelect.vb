Namespace Options

    ''' <summary>
    ''' A label and a text box. Text is the box's text, and TextChanged is raised when it changes.
    ''' </summary>
    Public Class TextSelect
        Inherits UserControl

        Private lblText As New Label
        Private WithEvents txtText As New TextBox
        ''' <summary>
        ''' The text box starts at this x, so the label's width is also the box's offset.
        ''' </summary>
        Private m_LabelWidth As Long = 120
        Private m_BoxWidth As Long = 150

        Public Sub New()
            lblText.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(lblText)
            Controls.Add(txtText)
            ' Matches the defaults: label 120 plus box 150 gives 270.
            Size = New Size(270, 20)
            ArrangeControls()
        End Sub

        Public Property TextLabel() As String
            Get
                Return lblText.Text
            End Get
            Set(ByVal value As String)
                lblText.Text = value
            End Set
        End Property

        ''' <summary>The box's text.</summary>
        Public Overrides Property Text() As String
            Get
                If txtText Is Nothing Then Return ""     ' while the base class is still being built
                ' The control's Text is the box's text, not text of its own.
                Return txtText.Text
            End Get
            Set(ByVal value As String)
                ' The box then raises its TextChanged, which txtText_TextChanged passes on as this
                ' control's TextChanged, so setting by code is heard too.
                txtText.Text = value
            End Set
        End Property

        Public Property MaxLength() As Integer
            Get
                Return txtText.MaxLength
            End Get
            Set(ByVal value As Integer)
                txtText.MaxLength = value
            End Set
        End Property

        ''' <summary>
        ''' Passed straight through to the box, e.g. to place the caret after setting Text.
        ''' </summary>
        Public Property SelectionStart() As Integer
            Get
                Return txtText.SelectionStart
            End Get
            Set(ByVal value As Integer)
                txtText.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength() As Integer
            Get
                Return txtText.SelectionLength
            End Get
            Set(ByVal value As Integer)
                txtText.SelectionLength = value
            End Set
        End Property

        Public Property LabelWidth() As Long
            Get
                Return m_LabelWidth
            End Get
            Set(ByVal value As Long)
                m_LabelWidth = value
                ArrangeControls()
            End Set
        End Property

        Public Property BoxWidth() As Long
            Get
                Return m_BoxWidth
            End Get
            Set(ByVal value As Long)
                m_BoxWidth = value
                ArrangeControls()
            End Set
        End Property

        Private Sub ArrangeControls()
            ' Only the location and width are set; the box keeps the height it takes from its
            ' font.
            txtText.SetBounds(CInt(m_LabelWidth), 0, CInt(m_BoxWidth), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
            ' Runs after the box is placed so the label takes the box's current height and its
            ' text lines up with the box's.
            lblText.SetBounds(0, 0, CInt(m_LabelWidth), txtText.Height)
        End Sub

        Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtText.TextChanged
            ' Raises the TextChanged event the control inherits, so listeners on TextSelect hear
            ' edits made in the box.
            OnTextChanged(e)
        End Sub

    End Class

End Namespace
