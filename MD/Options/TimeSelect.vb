Namespace Options

    ''' <summary>
    ''' A label and boxes for hours (not shown when MaxHours is 0), minutes and seconds (with
    ''' SecondsDecimals decimals). TimeChanged is raised when the operator changes a box.
    ''' </summary>
    Public Class TimeSelect
        Inherits UserControl

        Private lblTime As New Label
        Private WithEvents udHours As New NumericUpDown
        Private lblHoursSeparator As New Label
        Private WithEvents udMinutes As New NumericUpDown
        Private lblMinutesSeparator As New Label
        Private WithEvents udSeconds As New NumericUpDown
        ''' <summary>
        ''' Also the x at which the first box starts.
        ''' </summary>
        Private m_LabelWidth As Long = 75
        Private m_BoxWidthHours As Long = 40
        Private m_BoxWidthMinutes As Long = 40
        Private m_BoxWidthSeconds As Long = 40
        ''' <summary>
        ''' Boxes_ValueChanged checks this, so writing Time raises no TimeChanged even though each
        ''' box raises ValueChanged.
        ''' </summary>
        Private m_Setting As Boolean            ' True while Time is set by code

        Private Const SeparatorWidth As Integer = 6

        Public Event TimeChanged(ByRef sender As TimeSelect, ByVal NewTime As TimeSpan)

        Public Sub New()
            lblTime.TextAlign = ContentAlignment.MiddleLeft
            For Each separator As Label In New Label() {lblHoursSeparator, lblMinutesSeparator}
                separator.Text = ":"
                separator.TextAlign = ContentAlignment.MiddleCenter
            Next
            ' The boxes keep dark text whatever ForeColor the control is given for its label.
            For Each box As NumericUpDown In New NumericUpDown() {udHours, udMinutes, udSeconds}
                box.ForeColor = SystemColors.WindowText
            Next
            ' Maximum 0 hides the hours box, since ArrangeControls shows it only when Maximum > 0,
            ' and MaxHours reads and writes this same Maximum.
            udHours.Maximum = 0
            udMinutes.Maximum = 59
            udSeconds.Maximum = 59
            Controls.AddRange(New Control() {lblTime, udHours, lblHoursSeparator, udMinutes, lblMinutesSeparator, udSeconds})
            ' With hours hidden the default layout ends at 75 + 40 + 6 + 40 = 161, leaving 4
            ' spare.
            Size = New Size(165, 20)
            ArrangeControls()
        End Sub

        Public Property TimeLabel() As String
            Get
                Return lblTime.Text
            End Get
            Set(ByVal value As String)
                lblTime.Text = value
            End Set
        End Property

        Public Property Time() As TimeSpan
            Get
                ' For 1:02:03.5 this gives 3600 + 120 + 3.5 = 3723.5 seconds, which is
                ' 37,235,000,000 ticks.
                Dim seconds As Decimal = udHours.Value * 3600 + udMinutes.Value * 60 + udSeconds.Value
                Return New TimeSpan(CLng(seconds * TimeSpan.TicksPerSecond))
            End Get
            Set(ByVal value As TimeSpan)
                ' A negative time is shown as zero.
                If value < TimeSpan.Zero Then value = TimeSpan.Zero
                Dim hours As Decimal = 0
                ' With hours hidden the minutes box holds every whole minute, e.g. 1:30:00 gives
                ' 90.
                Dim minutes As Decimal = Math.Floor(CDec(value.TotalMinutes))
                If MaxHours > 0 Then
                    hours = Math.Floor(CDec(value.TotalHours))
                    ' With hours shown, the hours box takes the whole hours and the minutes box
                    ' only the 0-59 rest.
                    minutes = value.Minutes
                End If
                Dim scale As Decimal = CDec(10 ^ udSeconds.DecimalPlaces)
                ' Seconds past the whole minute, cut down to DecimalPlaces rather than rounded.
                ' For 83.47 s with one decimal: 23.47 × 10 = 234.7, floored to 234, giving 23.4.
                ' So 59.96 shows 59.9, not 60.0.
                Dim seconds As Decimal = Math.Floor(CDec(value.Ticks Mod TimeSpan.TicksPerMinute) / TimeSpan.TicksPerSecond * scale) / scale
                m_Setting = True
                ' NumericUpDown refuses a Value above Maximum, hence the Math.Min. With hours
                ' hidden and MaxMinutes 59, 2:00:00 gives 120 minutes, which shows as 59, so
                ' reading Time back can give less than was set.
                udHours.Value = Math.Min(hours, udHours.Maximum)
                udMinutes.Value = Math.Min(minutes, udMinutes.Maximum)
                udSeconds.Value = Math.Min(seconds, udSeconds.Maximum)
                m_Setting = False
            End Set
        End Property

        ''' <summary>0 hides the hours box.</summary>
        Public Property MaxHours() As Long
            Get
                Return CLng(udHours.Maximum)
            End Get
            Set(ByVal value As Long)
                ' NumericUpDown lowers a Value above the new Maximum, which raises ValueChanged
                ' and so TimeChanged. The boxes are re-laid out because this decides whether hours
                ' show.
                udHours.Maximum = value
                ArrangeControls()
            End Set
        End Property

        Public Property MaxMinutes() As Long
            Get
                Return CLng(udMinutes.Maximum)
            End Get
            Set(ByVal value As Long)
                ' No re-layout is needed, since the minutes box is always shown. Raising this
                ' above 59 lets a clock without hours show more than an hour.
                udMinutes.Maximum = value
            End Set
        End Property

        ''' <summary>59, or 59.9 with one decimal.</summary>
        Public Property MaxSeconds() As Decimal
            Get
                Return udSeconds.Maximum
            End Get
            Set(ByVal value As Decimal)
                udSeconds.Maximum = value
            End Set
        End Property

        Public Property SecondsDecimals() As Byte
            Get
                Return CByte(udSeconds.DecimalPlaces)
            End Get
            Set(ByVal value As Byte)
                ' This also sets the scale the Time setter cuts seconds to: 1 decimal gives steps
                ' of 0.1.
                udSeconds.DecimalPlaces = value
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

        Public Property BoxWidthHours() As Long
            Get
                Return m_BoxWidthHours
            End Get
            Set(ByVal value As Long)
                m_BoxWidthHours = value
                ArrangeControls()
            End Set
        End Property

        Public Property BoxWidthMinutes() As Long
            Get
                Return m_BoxWidthMinutes
            End Get
            Set(ByVal value As Long)
                m_BoxWidthMinutes = value
                ArrangeControls()
            End Set
        End Property

        Public Property BoxWidthSeconds() As Long
            Get
                Return m_BoxWidthSeconds
            End Get
            Set(ByVal value As Long)
                m_BoxWidthSeconds = value
                ArrangeControls()
            End Set
        End Property

        Public Property LabelFont() As Font
            Get
                Return lblTime.Font
            End Get
            Set(ByVal value As Font)
                lblTime.Font = value
            End Set
        End Property

        ''' <summary>The font of the boxes and their separators.</summary>
        Public Property TimeFont() As Font
            Get
                Return udSeconds.Font
            End Get
            Set(ByVal value As Font)
                For Each box As Control In New Control() {udHours, lblHoursSeparator, udMinutes, lblMinutesSeparator, udSeconds}
                    box.Font = value
                Next
                ' A new font changes the boxes' heights, which ArrangeControls copies to the
                ' labels.
                ArrangeControls()
            End Set
        End Property

        ''' <summary>Label, then [hours :] minutes : seconds, left to right.</summary>
        Private Sub ArrangeControls()
            Dim x As Integer = CInt(m_LabelWidth)
            Dim h As Integer = udMinutes.Height        ' the boxes take their height from their font
            ' The label is as wide as LabelWidth and as high as the boxes.
            lblTime.SetBounds(0, 0, x, h)
            Dim showHours As Boolean = udHours.Maximum > 0
            udHours.Visible = showHours
            lblHoursSeparator.Visible = showHours
            If showHours Then
                ' With the defaults, hours sit at 75-115, then a separator to 121, minutes to 161,
                ' a separator to 167 and seconds to 207.
                udHours.SetBounds(x, 0, CInt(m_BoxWidthHours), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
                x += CInt(m_BoxWidthHours)
                lblHoursSeparator.SetBounds(x, 0, SeparatorWidth, h)
                x += SeparatorWidth
            End If
            udMinutes.SetBounds(x, 0, CInt(m_BoxWidthMinutes), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
            x += CInt(m_BoxWidthMinutes)
            lblMinutesSeparator.SetBounds(x, 0, SeparatorWidth, h)
            x += SeparatorWidth
            udSeconds.SetBounds(x, 0, CInt(m_BoxWidthSeconds), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
        End Sub

        Private Sub Boxes_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles udHours.ValueChanged, udMinutes.ValueChanged, udSeconds.ValueChanged
            ' Only edits made in the boxes pass this point; Time set by code does not.
            If m_Setting Then Exit Sub
            ' Reads all three boxes, so the event carries the whole time, not just the box that
            ' changed.
            RaiseEvent TimeChanged(Me, Time)
        End Sub

    End Class

End Namespace
