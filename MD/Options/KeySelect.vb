Namespace Options

    ''' <summary>
    ''' A label and a box showing a key. While the box has focus it takes the BackColorActive colour,
    ''' and the next key pressed becomes its key (a KeyTransfer hears of it and may refuse it).
    ''' </summary>
    Public Class KeySelect
        Inherits UserControl

        Private lblKey As New Label
        Private WithEvents txtKey As New TextBox
        Private m_KeyCode As Keys
        Private m_KeyName As String
        Private m_BackColorActive As Color = Drawing.Color.Yellow
        Private m_LabelWidth As Long = 150
        Private m_BoxWidth As Long = 100

        ''' <summary>Raised when the operator presses a key in the box (not when KeyCode is set by code).</summary>
        Friend Event KeyCodePicked(ByVal sender As KeySelect)

        Public Sub New()
            lblKey.TextAlign = ContentAlignment.MiddleLeft
            txtKey.ReadOnly = True
            txtKey.BackColor = SystemColors.Window
            txtKey.ShortcutsEnabled = False
            Controls.Add(lblKey)
            Controls.Add(txtKey)
            Size = New Size(250, 20)
            ArrangeControls()
            ShowKey()
        End Sub

        Public Property KeyLabel() As String
            Get
                Return lblKey.Text
            End Get
            Set(ByVal value As String)
                lblKey.Text = value
            End Set
        End Property

        ''' <summary>The name of the action the key starts.</summary>
        Public Property KeyName() As String
            Get
                Return m_KeyName
            End Get
            Set(ByVal value As String)
                m_KeyName = value
            End Set
        End Property

        Public Property KeyCode() As Keys
            Get
                Return m_KeyCode
            End Get
            Set(ByVal value As Keys)
                m_KeyCode = value
                ShowKey()
            End Set
        End Property

        ''' <summary>The box's colour while it has focus.</summary>
        Public Property BackColorActive() As Color
            Get
                Return m_BackColorActive
            End Get
            Set(ByVal value As Color)
                m_BackColorActive = value
                If txtKey.Focused Then txtKey.BackColor = value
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

        Private Sub ShowKey()
            txtKey.Text = If(m_KeyCode = Keys.None, "", New KeysConverter().ConvertToString(m_KeyCode))
        End Sub

        Private Sub ArrangeControls()
            txtKey.SetBounds(CInt(m_LabelWidth), 0, CInt(m_BoxWidth), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
            lblKey.SetBounds(0, 0, CInt(m_LabelWidth), txtKey.Height)
        End Sub

        ''' <summary>Every key but Tab goes to the box, so arrows, Enter and the like can be picked.</summary>
        Private Sub txtKey_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles txtKey.PreviewKeyDown
            If e.KeyCode <> Keys.Tab Then e.IsInputKey = True
        End Sub

        Private Sub txtKey_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtKey.KeyDown
            e.Handled = True
            e.SuppressKeyPress = True
            KeyCode = e.KeyCode
            RaiseEvent KeyCodePicked(Me)
        End Sub

        Private Sub txtKey_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtKey.Enter
            txtKey.BackColor = m_BackColorActive
        End Sub

        Private Sub txtKey_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtKey.Leave
            txtKey.BackColor = SystemColors.Window
        End Sub

    End Class

End Namespace
