<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucScoreboard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblCreatedBy = New System.Windows.Forms.Label
        Me.lblTeamNameVisitor = New System.Windows.Forms.Label
        Me.lblTimeAdvantage = New System.Windows.Forms.Label
        Me.lblTeamNameHome = New System.Windows.Forms.Label
        Me.lblWeight = New System.Windows.Forms.Label
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lblMatchNumber = New System.Windows.Forms.Label
        Me.lblPlayerNameVisitor = New System.Windows.Forms.Label
        Me.lblPlayerNameHome = New System.Windows.Forms.Label
        Me.ledtTimeAdvantage = New MD.LED.LEDTime
        Me.lednMatchNumber = New MD.LED.LEDNumber
        Me.lednWeight = New MD.LED.LEDNumber
        Me.lednTeamScoreVisitor = New MD.LED.LEDNumber
        Me.lednTeamScoreHome = New MD.LED.LEDNumber
        Me.lednPeriod = New MD.LED.LEDNumber
        Me.lednPlayerScoreVisitor = New MD.LED.LEDNumber
        Me.lednPlayerScoreHome = New MD.LED.LEDNumber
        Me.ledtPeriodTime = New MD.LED.LEDTime
        Me.shpInner = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.shpTimeAdvantageHome = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.shpTimeAdvantageVisitor = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.tmrClocks = New System.Windows.Forms.Timer(Me.components)
        Me.MyHighlight = New MD.Common.Highlight
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblCreatedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.ForeColor = System.Drawing.Color.White
        Me.lblCreatedBy.Location = New System.Drawing.Point(391, 166)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(206, 20)
        Me.lblCreatedBy.TabIndex = 36
        Me.lblCreatedBy.Text = "www.match-display.example"
        Me.lblCreatedBy.UseMnemonic = False
        '
        'lblTeamNameVisitor
        '
        Me.lblTeamNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameVisitor.Location = New System.Drawing.Point(650, 358)
        Me.lblTeamNameVisitor.Name = "lblTeamNameVisitor"
        Me.lblTeamNameVisitor.Size = New System.Drawing.Size(296, 38)
        Me.lblTeamNameVisitor.TabIndex = 35
        Me.lblTeamNameVisitor.Text = "Visitor Teamg"
        Me.lblTeamNameVisitor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTeamNameVisitor.UseMnemonic = False
        '
        'lblTimeAdvantage
        '
        Me.lblTimeAdvantage.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeAdvantage.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeAdvantage.ForeColor = System.Drawing.Color.White
        Me.lblTimeAdvantage.Location = New System.Drawing.Point(354, 357)
        Me.lblTimeAdvantage.Name = "lblTimeAdvantage"
        Me.lblTimeAdvantage.Size = New System.Drawing.Size(245, 33)
        Me.lblTimeAdvantage.TabIndex = 34
        Me.lblTimeAdvantage.Text = "Time Advantage"
        Me.lblTimeAdvantage.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTimeAdvantage.UseMnemonic = False
        '
        'lblTeamNameHome
        '
        Me.lblTeamNameHome.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamNameHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamNameHome.Location = New System.Drawing.Point(7, 358)
        Me.lblTeamNameHome.Name = "lblTeamNameHome"
        Me.lblTeamNameHome.Size = New System.Drawing.Size(296, 38)
        Me.lblTeamNameHome.TabIndex = 33
        Me.lblTeamNameHome.Text = "Home Teamg"
        Me.lblTeamNameHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTeamNameHome.UseMnemonic = False
        '
        'lblWeight
        '
        Me.lblWeight.BackColor = System.Drawing.Color.Transparent
        Me.lblWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeight.ForeColor = System.Drawing.Color.White
        Me.lblWeight.Location = New System.Drawing.Point(679, 184)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(222, 38)
        Me.lblWeight.TabIndex = 32
        Me.lblWeight.Text = "Weight"
        Me.lblWeight.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblWeight.UseMnemonic = False
        '
        'lblPeriod
        '
        Me.lblPeriod.BackColor = System.Drawing.Color.Transparent
        Me.lblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.White
        Me.lblPeriod.Location = New System.Drawing.Point(366, 184)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(286, 38)
        Me.lblPeriod.TabIndex = 31
        Me.lblPeriod.Text = "Period"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPeriod.UseMnemonic = False
        '
        'lblMatchNumber
        '
        Me.lblMatchNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblMatchNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatchNumber.ForeColor = System.Drawing.Color.White
        Me.lblMatchNumber.Location = New System.Drawing.Point(37, 184)
        Me.lblMatchNumber.Name = "lblMatchNumber"
        Me.lblMatchNumber.Size = New System.Drawing.Size(296, 38)
        Me.lblMatchNumber.TabIndex = 30
        Me.lblMatchNumber.Text = "Match #"
        Me.lblMatchNumber.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMatchNumber.UseMnemonic = False
        '
        'lblPlayerNameVisitor
        '
        Me.lblPlayerNameVisitor.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerNameVisitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerNameVisitor.ForeColor = System.Drawing.Color.White
        Me.lblPlayerNameVisitor.Location = New System.Drawing.Point(684, 4)
        Me.lblPlayerNameVisitor.Name = "lblPlayerNameVisitor"
        Me.lblPlayerNameVisitor.Size = New System.Drawing.Size(262, 38)
        Me.lblPlayerNameVisitor.TabIndex = 29
        Me.lblPlayerNameVisitor.Text = "Visitor Contenderg"
        Me.lblPlayerNameVisitor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayerNameVisitor.UseMnemonic = False
        '
        'lblPlayerNameHome
        '
        Me.lblPlayerNameHome.BackColor = System.Drawing.Color.Transparent
        Me.lblPlayerNameHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerNameHome.ForeColor = System.Drawing.Color.White
        Me.lblPlayerNameHome.Location = New System.Drawing.Point(15, 4)
        Me.lblPlayerNameHome.Name = "lblPlayerNameHome"
        Me.lblPlayerNameHome.Size = New System.Drawing.Size(262, 38)
        Me.lblPlayerNameHome.TabIndex = 28
        Me.lblPlayerNameHome.Text = "Home Contender"
        Me.lblPlayerNameHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPlayerNameHome.UseMnemonic = False
        '
        'ledtTimeAdvantage
        '
        Me.ledtTimeAdvantage.BackColor = System.Drawing.Color.Black
        Me.ledtTimeAdvantage.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtTimeAdvantage.FontSize = 115
        Me.ledtTimeAdvantage.ForeColor = System.Drawing.Color.Yellow
        Me.ledtTimeAdvantage.Location = New System.Drawing.Point(317, 399)
        Me.ledtTimeAdvantage.Name = "ledtTimeAdvantage"
        Me.ledtTimeAdvantage.PaddingHoriz = 5
        Me.ledtTimeAdvantage.PaddingSeparator = 10
        Me.ledtTimeAdvantage.PaddingVertical = 5
        Me.ledtTimeAdvantage.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtTimeAdvantage.SeparatorColor = System.Drawing.Color.White
        Me.ledtTimeAdvantage.ShowSeparators = True
        Me.ledtTimeAdvantage.Size = New System.Drawing.Size(319, 125)
        Me.ledtTimeAdvantage.Spacing = 10
        Me.ledtTimeAdvantage.TabIndex = 7
        Me.ledtTimeAdvantage.Text = "99.9 "
        Me.ledtTimeAdvantage.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'lednMatchNumber
        '
        Me.lednMatchNumber.BackColor = System.Drawing.Color.Black
        Me.lednMatchNumber.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednMatchNumber.FontSize = 115
        Me.lednMatchNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednMatchNumber.Location = New System.Drawing.Point(37, 227)
        Me.lednMatchNumber.MaxValue = 9999
        Me.lednMatchNumber.Name = "lednMatchNumber"
        Me.lednMatchNumber.PaddingHoriz = 5
        Me.lednMatchNumber.PaddingVertical = 5
        Me.lednMatchNumber.Size = New System.Drawing.Size(296, 125)
        Me.lednMatchNumber.Spacing = 10
        Me.lednMatchNumber.TabIndex = 3
        Me.lednMatchNumber.Text = "8"
        '
        'lednWeight
        '
        Me.lednWeight.BackColor = System.Drawing.Color.Black
        Me.lednWeight.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednWeight.FontSize = 115
        Me.lednWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednWeight.Location = New System.Drawing.Point(679, 227)
        Me.lednWeight.MaxValue = 999
        Me.lednWeight.Name = "lednWeight"
        Me.lednWeight.PaddingHoriz = 5
        Me.lednWeight.PaddingVertical = 5
        Me.lednWeight.Size = New System.Drawing.Size(222, 125)
        Me.lednWeight.Spacing = 10
        Me.lednWeight.TabIndex = 5
        Me.lednWeight.Text = "8"
        '
        'lednTeamScoreVisitor
        '
        Me.lednTeamScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednTeamScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTeamScoreVisitor.FontSize = 115
        Me.lednTeamScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednTeamScoreVisitor.Location = New System.Drawing.Point(713, 401)
        Me.lednTeamScoreVisitor.MaxValue = 199
        Me.lednTeamScoreVisitor.Name = "lednTeamScoreVisitor"
        Me.lednTeamScoreVisitor.PaddingHoriz = 5
        Me.lednTeamScoreVisitor.PaddingVertical = 5
        Me.lednTeamScoreVisitor.Size = New System.Drawing.Size(171, 125)
        Me.lednTeamScoreVisitor.Spacing = 10
        Me.lednTeamScoreVisitor.TabIndex = 8
        Me.lednTeamScoreVisitor.Text = "8"
        '
        'lednTeamScoreHome
        '
        Me.lednTeamScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednTeamScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednTeamScoreHome.FontSize = 115
        Me.lednTeamScoreHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednTeamScoreHome.Location = New System.Drawing.Point(70, 401)
        Me.lednTeamScoreHome.MaxValue = 199
        Me.lednTeamScoreHome.Name = "lednTeamScoreHome"
        Me.lednTeamScoreHome.PaddingHoriz = 5
        Me.lednTeamScoreHome.PaddingVertical = 5
        Me.lednTeamScoreHome.Size = New System.Drawing.Size(171, 125)
        Me.lednTeamScoreHome.Spacing = 10
        Me.lednTeamScoreHome.TabIndex = 6
        Me.lednTeamScoreHome.Text = "8"
        '
        'lednPeriod
        '
        Me.lednPeriod.BackColor = System.Drawing.Color.Black
        Me.lednPeriod.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPeriod.FontSize = 115
        Me.lednPeriod.ForeColor = System.Drawing.Color.Yellow
        Me.lednPeriod.Location = New System.Drawing.Point(472, 227)
        Me.lednPeriod.MaxValue = 9
        Me.lednPeriod.Name = "lednPeriod"
        Me.lednPeriod.PaddingHoriz = 5
        Me.lednPeriod.PaddingVertical = 5
        Me.lednPeriod.Size = New System.Drawing.Size(74, 125)
        Me.lednPeriod.Spacing = 10
        Me.lednPeriod.TabIndex = 4
        Me.lednPeriod.Text = "8"
        '
        'lednPlayerScoreVisitor
        '
        Me.lednPlayerScoreVisitor.BackColor = System.Drawing.Color.Black
        Me.lednPlayerScoreVisitor.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPlayerScoreVisitor.FontSize = 115
        Me.lednPlayerScoreVisitor.ForeColor = System.Drawing.Color.Red
        Me.lednPlayerScoreVisitor.Location = New System.Drawing.Point(753, 46)
        Me.lednPlayerScoreVisitor.MaxValue = 99
        Me.lednPlayerScoreVisitor.Name = "lednPlayerScoreVisitor"
        Me.lednPlayerScoreVisitor.PaddingHoriz = 5
        Me.lednPlayerScoreVisitor.PaddingVertical = 5
        Me.lednPlayerScoreVisitor.Size = New System.Drawing.Size(148, 125)
        Me.lednPlayerScoreVisitor.Spacing = 10
        Me.lednPlayerScoreVisitor.TabIndex = 2
        Me.lednPlayerScoreVisitor.Text = "8"
        '
        'lednPlayerScoreHome
        '
        Me.lednPlayerScoreHome.BackColor = System.Drawing.Color.Black
        Me.lednPlayerScoreHome.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.lednPlayerScoreHome.FontSize = 115
        Me.lednPlayerScoreHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lednPlayerScoreHome.Location = New System.Drawing.Point(60, 46)
        Me.lednPlayerScoreHome.MaxValue = 99
        Me.lednPlayerScoreHome.Name = "lednPlayerScoreHome"
        Me.lednPlayerScoreHome.PaddingHoriz = 5
        Me.lednPlayerScoreHome.PaddingVertical = 5
        Me.lednPlayerScoreHome.Size = New System.Drawing.Size(148, 125)
        Me.lednPlayerScoreHome.Spacing = 10
        Me.lednPlayerScoreHome.TabIndex = 0
        Me.lednPlayerScoreHome.Text = "8"
        '
        'ledtPeriodTime
        '
        Me.ledtPeriodTime.BackColor = System.Drawing.Color.Black
        Me.ledtPeriodTime.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtPeriodTime.FontSize = 125
        Me.ledtPeriodTime.ForeColor = System.Drawing.Color.Yellow
        Me.ledtPeriodTime.Location = New System.Drawing.Point(310, 16)
        Me.ledtPeriodTime.Name = "ledtPeriodTime"
        Me.ledtPeriodTime.PaddingHoriz = 5
        Me.ledtPeriodTime.PaddingSeparator = 10
        Me.ledtPeriodTime.PaddingVertical = 5
        Me.ledtPeriodTime.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtPeriodTime.SeparatorColor = System.Drawing.Color.White
        Me.ledtPeriodTime.ShowSeparators = True
        Me.ledtPeriodTime.Size = New System.Drawing.Size(340, 135)
        Me.ledtPeriodTime.Spacing = 10
        Me.ledtPeriodTime.TabIndex = 1
        Me.ledtPeriodTime.Text = "99:59"
        Me.ledtPeriodTime.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'shpInner
        '
        Me.shpInner.BackColor = System.Drawing.SystemColors.ControlDark
        Me.shpInner.BorderColor = System.Drawing.Color.White
        Me.shpInner.BorderWidth = 5
        Me.shpInner.CornerRadius = 20
        Me.shpInner.Location = New System.Drawing.Point(285, 8)
        Me.shpInner.Name = "shpInner"
        Me.shpInner.SelectionColor = System.Drawing.Color.Transparent
        Me.shpInner.Size = New System.Drawing.Size(381, 152)
        '
        'shpTimeAdvantageHome
        '
        Me.shpTimeAdvantageHome.FillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.shpTimeAdvantageHome.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpTimeAdvantageHome.Location = New System.Drawing.Point(307, 362)
        Me.shpTimeAdvantageHome.Name = "shpTimeAdvantageHome"
        Me.shpTimeAdvantageHome.SelectionColor = System.Drawing.Color.Transparent
        Me.shpTimeAdvantageHome.Size = New System.Drawing.Size(40, 25)
        '
        'shpTimeAdvantageVisitor
        '
        Me.shpTimeAdvantageVisitor.FillColor = System.Drawing.Color.Red
        Me.shpTimeAdvantageVisitor.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.shpTimeAdvantageVisitor.Location = New System.Drawing.Point(606, 362)
        Me.shpTimeAdvantageVisitor.Name = "shpTimeAdvantageVisitor"
        Me.shpTimeAdvantageVisitor.SelectionColor = System.Drawing.Color.Transparent
        Me.shpTimeAdvantageVisitor.Size = New System.Drawing.Size(40, 25)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.shpTimeAdvantageVisitor, Me.shpTimeAdvantageHome, Me.shpInner})
        Me.ShapeContainer1.Size = New System.Drawing.Size(952, 532)
        Me.ShapeContainer1.TabIndex = 37
        Me.ShapeContainer1.TabStop = False
        '
        'tmrClocks
        '
        Me.tmrClocks.Enabled = True
        Me.tmrClocks.Interval = 50
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(355, 254)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(96, 30)
        Me.MyHighlight.TabIndex = 68
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = CType(0, Long)
        Me.MyHighlight.ThicknessProportion = 1
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.BackColor = System.Drawing.Color.Black
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.ForeColor = System.Drawing.Color.Red
        Me.lblTimeout.Location = New System.Drawing.Point(679, 120)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(52, 31)
        Me.lblTimeout.TabIndex = 75
        Me.lblTimeout.Text = "TO"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTimeout.UseMnemonic = False
        Me.lblTimeout.Visible = False
        '
        'ucScoreboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.lblCreatedBy)
        Me.Controls.Add(Me.lblTeamNameVisitor)
        Me.Controls.Add(Me.lblTimeAdvantage)
        Me.Controls.Add(Me.lblTeamNameHome)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.lblPeriod)
        Me.Controls.Add(Me.lblMatchNumber)
        Me.Controls.Add(Me.lblPlayerNameVisitor)
        Me.Controls.Add(Me.lblPlayerNameHome)
        Me.Controls.Add(Me.ledtTimeAdvantage)
        Me.Controls.Add(Me.lednMatchNumber)
        Me.Controls.Add(Me.lednWeight)
        Me.Controls.Add(Me.lednTeamScoreVisitor)
        Me.Controls.Add(Me.lednTeamScoreHome)
        Me.Controls.Add(Me.lednPeriod)
        Me.Controls.Add(Me.lednPlayerScoreVisitor)
        Me.Controls.Add(Me.lednPlayerScoreHome)
        Me.Controls.Add(Me.ledtPeriodTime)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "ucScoreboard"
        Me.Size = New System.Drawing.Size(952, 532)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lblTimeAdvantage As System.Windows.Forms.Label
    Friend WithEvents lblTeamNameHome As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lblMatchNumber As System.Windows.Forms.Label
    Friend WithEvents lblPlayerNameVisitor As System.Windows.Forms.Label
    Friend WithEvents lblPlayerNameHome As System.Windows.Forms.Label
    Friend WithEvents ledtTimeAdvantage As MD.LED.LEDTime
    Friend WithEvents lednMatchNumber As MD.LED.LEDNumber
    Friend WithEvents lednWeight As MD.LED.LEDNumber
    Friend WithEvents lednTeamScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednTeamScoreHome As MD.LED.LEDNumber
    Friend WithEvents lednPeriod As MD.LED.LEDNumber
    Friend WithEvents lednPlayerScoreVisitor As MD.LED.LEDNumber
    Friend WithEvents lednPlayerScoreHome As MD.LED.LEDNumber
    Friend WithEvents ledtPeriodTime As MD.LED.LEDTime
    Friend WithEvents shpInner As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents shpTimeAdvantageHome As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents shpTimeAdvantageVisitor As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents tmrClocks As System.Windows.Forms.Timer
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents lblTimeout As System.Windows.Forms.Label

End Class
