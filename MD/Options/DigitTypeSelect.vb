Namespace Options

    ''' <summary>
    ''' A label and a sample digit DigitSize high for each LEDTypeEnum; the chosen one is framed. Clicking a sample chooses it and raises DigitTypeChanged.
    ''' </summary>
    Public Class DigitTypeSelect
        Inherits UserControl

        Private lblDigitType As New Label
        Private m_Frames As New List(Of Panel)      ' one per digit type, its Tag the LEDTypeEnum
        Private m_DigitTypeSetting As LED.LEDTypeEnum
        Private m_BoxWidth As Long = 120
        Private m_DigitSize As Long = 45

        ''' <summary>
        ''' The padding inside each frame; the highlight colour shows through it as a border around
        ''' the chosen sample.
        ''' </summary>
        Private Const FrameWidth As Integer = 3

        Public Event DigitTypeChanged(ByRef sender As DigitTypeSelect, ByVal NewSetting As LED.LEDTypeEnum)

        Public Sub New()
            SuspendLayout()
            Controls.Add(lblDigitType)
            ' One framed sample is made per LEDTypeEnum value and added to m_Frames in the enum's
            ' order, with each frame's Tag holding its type.
            For Each digitType As LED.LEDTypeEnum In [Enum].GetValues(GetType(LED.LEDTypeEnum))
                Dim frame As New Panel
                frame.Tag = digitType
                frame.Padding = New Padding(FrameWidth)
                Dim sample As New LED.LEDNumber
                sample.DigitType = digitType
                ' MaxValue 9 gives a single cell, and "8" lights all seven segments.
                sample.MaxValue = 9
                sample.Text = "8"
                sample.PaddingHoriz = 0
                sample.PaddingVertical = 0
                ' The samples are kept out of the tab order, which LEDBase would otherwise put
                ' them in.
                sample.TabStop = False
                ' The sample is docked to fill the frame inside its padding, so the frame's
                ' BackColor is visible only as that border.
                sample.Dock = DockStyle.Fill
                ' Clicks on the sample and on the frame's border go to the same handler.
                AddHandler sample.Click, AddressOf Sample_Click
                AddHandler frame.Click, AddressOf Sample_Click
                frame.Controls.Add(sample)
                Controls.Add(frame)
                m_Frames.Add(frame)
            Next
            Size = New Size(158, 55)
            ArrangeControls()
            ResumeLayout()
            ' m_DigitTypeSetting starts at Segments, the enum's first value, so that frame is
            ' highlighted at first.
            ShowSetting()
        End Sub

        Public Property DigitTypeLabel() As String
            Get
                Return lblDigitType.Text
            End Get
            Set(ByVal value As String)
                lblDigitType.Text = value
                ' The label's preferred width depends on its text, so the samples are moved after
                ' it changes.
                ArrangeControls()
            End Set
        End Property

        Public Property DigitTypeSetting() As LED.LEDTypeEnum
            Get
                Return m_DigitTypeSetting
            End Get
            Set(ByVal value As LED.LEDTypeEnum)
                m_DigitTypeSetting = value
                ShowSetting()
            End Set
        End Property

        ''' <summary>The most the samples together may take.</summary>
        Public Property BoxWidth() As Long
            Get
                Return m_BoxWidth
            End Get
            Set(ByVal value As Long)
                m_BoxWidth = value
                ArrangeControls()
            End Set
        End Property

        ''' <summary>The height of a sample digit.</summary>
        Public Property DigitSize() As Long
            Get
                Return m_DigitSize
            End Get
            Set(ByVal value As Long)
                m_DigitSize = value
                ArrangeControls()
            End Set
        End Property

        ''' <summary>
        ''' The label, then the samples side by side, each a little wider than its digit, together
        ''' no wider than BoxWidth.
        ''' </summary>
        Private Sub ArrangeControls()
            lblDigitType.SetBounds(0, 0, lblDigitType.PreferredWidth, lblDigitType.PreferredHeight)
            Dim left As Integer = lblDigitType.Width + 4
            ' Each cell is the smaller of an even share of BoxWidth and 0.8 of DigitSize plus both
            ' borders. With the defaults, 120 \ 2 = 60 against 36 + 6 = 42, so frames are 38 wide
            ' and 51 high with a 4-pixel gap.
            Dim cellWidth As Integer = Math.Min(CInt(m_BoxWidth) \ m_Frames.Count, CInt(m_DigitSize * 0.8) + 2 * FrameWidth)
            For i As Integer = 0 To m_Frames.Count - 1
                m_Frames(i).SetBounds(left + i * cellWidth, 0, cellWidth - 4, CInt(m_DigitSize) + 2 * FrameWidth)
                ' With the sample's padding at zero, its client height equals DigitSize, so the
                ' digit fills it: 45 high and, in a 32-pixel-wide sample, 25 wide.
                CType(m_Frames(i).Controls(0), LED.LEDNumber).FontSize = CInt(m_DigitSize)
            Next
        End Sub

        Private Sub ShowSetting()
            For Each frame As Panel In m_Frames
                ' The chosen frame is filled with the highlight colour, and the others are
                ' Transparent.
                frame.BackColor = If(CType(frame.Tag, LED.LEDTypeEnum) = m_DigitTypeSetting, SystemColors.Highlight, Drawing.Color.Transparent)
            Next
        End Sub

        Private Sub Sample_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim frame As Control = CType(sender, Control)
            ' The sender may be a sample or a frame; a sample's parent is its frame, whose Tag
            ' holds the type.
            If TypeOf sender Is LED.LEDNumber Then frame = frame.Parent
            DigitTypeSetting = CType(frame.Tag, LED.LEDTypeEnum)
            ' The event is raised on every click, even when the clicked type was already chosen.
            RaiseEvent DigitTypeChanged(Me, m_DigitTypeSetting)
        End Sub

    End Class

End Namespace
