Namespace Options

    ''' <summary>
    ''' A label above the sound's file name (FileNameWidth wide) and Change, Clear and Default
    ''' buttons. Every new Sound, however set, raises SoundChanged; Default only raises
    ''' DefaultClicked, for the owner to set the default sound.
    ''' </summary>
    Public Class SoundSelect
        Inherits UserControl

        ''' <summary>
        ''' Text comes from SoundLabel; ArrangeControls leaves this label out, so it keeps its
        ''' AutoSize size at the top left.
        ''' </summary>
        Private lblSound As New Label
        ''' <summary>
        ''' Shows only the file name, not the folder. AutoEllipsis cuts a name longer than
        ''' FileNameWidth with "...".
        ''' </summary>
        Private lblFileName As New Label
        Private WithEvents btnChange As New Button
        Private WithEvents btnClear As New Button
        Private WithEvents btnDefault As New Button
        ''' <summary>
        ''' Starts as "", so setting Sound to "" before any other value raises no SoundChanged.
        ''' </summary>
        Private m_Sound As String = ""
        ''' <summary>
        ''' Used as an Integer in ArrangeControls.
        ''' </summary>
        Private m_FileNameWidth As Long = 100

        Public Event SoundChanged(ByRef sender As SoundSelect, ByVal NewSound As String)
        Public Event DefaultClicked(ByRef sender As SoundSelect)

        Public Sub New()
            lblSound.AutoSize = True
            lblSound.Location = New Point(0, 0)
            lblFileName.BorderStyle = BorderStyle.Fixed3D
            lblFileName.AutoEllipsis = True
            lblFileName.TextAlign = ContentAlignment.MiddleLeft
            btnChange.Text = "Change"
            btnClear.Text = "Clear"
            btnDefault.Text = "Default"
            For Each btn As Button In New Button() {btnChange, btnClear, btnDefault}
                btn.BackColor = SystemColors.Control      ' not the control's own, which may be Transparent
            Next
            Controls.AddRange(New Control() {lblSound, lblFileName, btnChange, btnClear, btnDefault})
            ' Fits the default layout exactly. The file name is 100 wide, the buttons start at
            ' 106, 187 and 268, and the last ends at 268 + 75 = 343. The height is 16 + 23 = 39.
            Size = New Size(343, 39)
            ArrangeControls()
        End Sub

        Public Property SoundLabel() As String
            Get
                Return lblSound.Text
            End Get
            Set(ByVal value As String)
                lblSound.Text = value
            End Set
        End Property

        ''' <summary>The sound file's path; "" for none.</summary>
        Public Property Sound() As String
            Get
                Return m_Sound
            End Get
            Set(ByVal value As String)
                ' A value equal to the current one changes nothing and raises no event. VB's
                ' string = treats Nothing as "", so Nothing never replaces "".
                If value = m_Sound Then Exit Property
                m_Sound = value
                ' The name after the last folder separator, whichever way the path is written.
                lblFileName.Text = If(value, "").Substring(If(value, "").LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
                ' By now the label shows the part after the last "\" or "/". For
                ' "C:\Sounds\horn.wav" that is "horn.wav". With no separator LastIndexOfAny gives
                ' -1, so the whole text is shown. Code, Change and Clear all come through here, so
                ' each of them raises this event.
                RaiseEvent SoundChanged(Me, value)
            End Set
        End Property

        ''' <summary>
        ''' Only the caption changes; ArrangeControls keeps every button 75 wide whatever its text.
        ''' </summary>
        Public Property ChangeButtonText() As String
            Get
                Return btnChange.Text
            End Get
            Set(ByVal value As String)
                btnChange.Text = value
            End Set
        End Property

        Public Property ClearButtonText() As String
            Get
                Return btnClear.Text
            End Get
            Set(ByVal value As String)
                btnClear.Text = value
            End Set
        End Property

        Public Property DefaultButtonText() As String
            Get
                Return btnDefault.Text
            End Get
            Set(ByVal value As String)
                btnDefault.Text = value
            End Set
        End Property

        Public Property FileNameWidth() As Long
            Get
                Return m_FileNameWidth
            End Get
            Set(ByVal value As Long)
                ' Re-lays out the row but leaves the control's own Size as it is.
                m_FileNameWidth = value
                ArrangeControls()
            End Set
        End Property

        ''' <summary>The file name and the three buttons share the row under the label.</summary>
        Private Sub ArrangeControls()
            ' Sits under the label at y 17 and is 21 high, just inside the buttons' 23 at y 16.
            lblFileName.SetBounds(0, 17, CInt(m_FileNameWidth), 21)
            Dim x As Integer = CInt(m_FileNameWidth) + 6
            For Each btn As Button In New Button() {btnChange, btnClear, btnDefault}
                btn.SetBounds(x, 16, 75, 23)
                ' 81 is the button width of 75 plus a 6 gap.
                x += 81
            Next
        End Sub

        Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
            Using dlg As New OpenFileDialog
                dlg.Filter = "Wave sounds (*.wav)|*.wav"
                ' Opens the dialog at the current file.
                dlg.FileName = m_Sound
                ' A cancelled dialog leaves Sound alone. A chosen file goes through the Sound
                ' setter, so SoundChanged follows only if the path differs.
                If dlg.ShowDialog(Me) = DialogResult.OK Then Sound = dlg.FileName
            End Using
        End Sub

        Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
            ' Goes through the setter, so nothing is raised when Sound is already "".
            Sound = ""
        End Sub

        Private Sub btnDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDefault.Click
            ' Sound is left unchanged here. When a handler sets Sound to the default, SoundChanged
            ' is raised if that path differs from the current one.
            RaiseEvent DefaultClicked(Me)
        End Sub

    End Class

End Namespace
