Namespace Options

    ''' <summary>
    ''' A label above a swatch of the selected colour and a button that opens a ColorDialog (a
    ''' ColorTransfer hears of the colour picked).
    ''' </summary>
    Public Class ColorSelect
        Inherits UserControl

        Private lblColor As New Label
        Private pnlSwatch As New Panel
        Private WithEvents btnChange As New Button
        Private m_SelectedColor As Color

        ''' <summary>Raised when the operator picks a colour in the dialog (not when SelectedColor is set by code).</summary>
        Friend Event ColorPicked(ByVal sender As ColorSelect)

        Public Sub New()
            lblColor.AutoSize = True
            lblColor.Location = New Point(0, 0)
            ' The swatch and the button share the row under the label.
            pnlSwatch.BorderStyle = BorderStyle.FixedSingle
            pnlSwatch.SetBounds(0, 17, 20, 20)
            btnChange.SetBounds(24, 16, 62, 23)
            btnChange.Text = "Change"
            btnChange.BackColor = SystemColors.Control      ' not the control's own, which may be Transparent
            Controls.Add(lblColor)
            Controls.Add(pnlSwatch)
            Controls.Add(btnChange)
            Size = New Size(86, 39)
        End Sub

        Public Property ColorLabel() As String
            Get
                Return lblColor.Text
            End Get
            Set(ByVal value As String)
                lblColor.Text = value
            End Set
        End Property

        Public Property ChangeButtonText() As String
            Get
                Return btnChange.Text
            End Get
            Set(ByVal value As String)
                btnChange.Text = value
            End Set
        End Property

        Public Property SelectedColor() As Color
            Get
                Return m_SelectedColor
            End Get
            Set(ByVal value As Color)
                m_SelectedColor = value
                pnlSwatch.BackColor = value
            End Set
        End Property

        Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
            Using dlg As New ColorDialog
                dlg.Color = SelectedColor
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                SelectedColor = dlg.Color
            End Using
            RaiseEvent ColorPicked(Me)
        End Sub

    End Class

End Namespace
