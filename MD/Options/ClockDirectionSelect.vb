Namespace Options

    ''' <summary>
    ''' A label and a choice of Up or Down. ClockDirectionChanged is raised on the operator's choice.
    ''' </summary>
    Public Class ClockDirectionSelect
        Inherits UserControl

        Private lblDirection As New Label
        Private WithEvents cboDirection As New ComboBox
        Private m_LabelWidth As Long = 100
        Private m_BoxWidth As Long = 70
        Private m_Setting As Boolean            ' True while the setting is made by code

        ''' <summary>
        ''' Raised only for the operator's choice; setting ClockDirectionSetting from code does not
        ''' raise it.
        ''' </summary>
        Public Event ClockDirectionChanged(ByRef sender As ClockDirectionSelect, ByVal NewSetting As Timing.TimeKeeper.CountDirectionEnum)

        Public Sub New()
            lblDirection.TextAlign = ContentAlignment.MiddleLeft
            cboDirection.DropDownStyle = ComboBoxStyle.DropDownList
            ' The item's index is the enum's value: Up, Down.
            cboDirection.Items.AddRange([Enum].GetNames(GetType(Timing.TimeKeeper.CountDirectionEnum)))
            Controls.Add(lblDirection)
            Controls.Add(cboDirection)
            ' The first setting is made after the items exist, because SelectedIndex needs an item
            ' to point at.
            Size = New Size(170, 21)
            ArrangeControls()
            ClockDirectionSetting = Timing.TimeKeeper.CountDirectionEnum.Up
        End Sub

        Public Property ClockDirectionLabel() As String
            Get
                Return lblDirection.Text
            End Get
            Set(ByVal value As String)
                lblDirection.Text = value
            End Set
        End Property

        Public Property ClockDirectionSetting() As Timing.TimeKeeper.CountDirectionEnum
            Get
                ' The selected index is read back as the enum, which holds because the items were
                ' added in the enum's order.
                Return CType(cboDirection.SelectedIndex, Timing.TimeKeeper.CountDirectionEnum)
            End Get
            Set(ByVal value As Timing.TimeKeeper.CountDirectionEnum)
                ' The ComboBox raises SelectedIndexChanged during this assignment, so m_Setting is
                ' set around it to keep the handler from reporting a change the code made.
                m_Setting = True
                cboDirection.SelectedIndex = CInt(value)
                m_Setting = False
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
            ' Only the box's position and width are set; its height follows its font, and the
            ' label then takes that height so the two line up. CInt throws an OverflowException
            ' for widths outside the Integer range.
            cboDirection.SetBounds(CInt(m_LabelWidth), 0, CInt(m_BoxWidth), 0, BoundsSpecified.Location Or BoundsSpecified.Width)
            lblDirection.SetBounds(0, 0, CInt(m_LabelWidth), cboDirection.Height)
        End Sub

        Private Sub cboDirection_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDirection.SelectedIndexChanged
            If m_Setting Then Exit Sub
            ' The new setting is read back from the box rather than kept in a field.
            RaiseEvent ClockDirectionChanged(Me, ClockDirectionSetting)
        End Sub

    End Class

End Namespace
