<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInjuryController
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
        Me.btnRecoveryStartStopHome = New System.Windows.Forms.Button
        Me.btnRecoveryStartStopVisitor = New System.Windows.Forms.Button
        Me.btnInjuryStartStopVisitor = New System.Windows.Forms.Button
        Me.btnInjuryStartStopHome = New System.Windows.Forms.Button
        Me.btnBloodStartStopVisitor = New System.Windows.Forms.Button
        Me.btnBloodStartStopHome = New System.Windows.Forms.Button
        Me.MyHighlight = New MD.Common.Highlight
        Me.lblRecoveryTime = New System.Windows.Forms.Label
        Me.lblInjuryTime = New System.Windows.Forms.Label
        Me.lblBloodTime = New System.Windows.Forms.Label
        Me.ledtRecoveryV = New MD.LED.LEDTime
        Me.ledtInjuryV = New MD.LED.LEDTime
        Me.ledtBloodV = New MD.LED.LEDTime
        Me.ledtRecoveryH = New MD.LED.LEDTime
        Me.ledtInjuryH = New MD.LED.LEDTime
        Me.ledtBloodH = New MD.LED.LEDTime
        Me.btnResumeMatch = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnRecoveryStartStopHome
        '
        Me.btnRecoveryStartStopHome.Location = New System.Drawing.Point(408, 424)
        Me.btnRecoveryStartStopHome.Name = "btnRecoveryStartStopHome"
        Me.btnRecoveryStartStopHome.Size = New System.Drawing.Size(75, 23)
        Me.btnRecoveryStartStopHome.TabIndex = 27
        Me.btnRecoveryStartStopHome.TabStop = False
        Me.btnRecoveryStartStopHome.Text = "Start/Stop"
        Me.btnRecoveryStartStopHome.UseVisualStyleBackColor = True
        '
        'btnRecoveryStartStopVisitor
        '
        Me.btnRecoveryStartStopVisitor.Location = New System.Drawing.Point(824, 424)
        Me.btnRecoveryStartStopVisitor.Name = "btnRecoveryStartStopVisitor"
        Me.btnRecoveryStartStopVisitor.Size = New System.Drawing.Size(75, 23)
        Me.btnRecoveryStartStopVisitor.TabIndex = 28
        Me.btnRecoveryStartStopVisitor.TabStop = False
        Me.btnRecoveryStartStopVisitor.Text = "Start/Stop"
        Me.btnRecoveryStartStopVisitor.UseVisualStyleBackColor = True
        '
        'btnInjuryStartStopVisitor
        '
        Me.btnInjuryStartStopVisitor.Location = New System.Drawing.Point(824, 248)
        Me.btnInjuryStartStopVisitor.Name = "btnInjuryStartStopVisitor"
        Me.btnInjuryStartStopVisitor.Size = New System.Drawing.Size(75, 23)
        Me.btnInjuryStartStopVisitor.TabIndex = 30
        Me.btnInjuryStartStopVisitor.TabStop = False
        Me.btnInjuryStartStopVisitor.Text = "Start/Stop"
        Me.btnInjuryStartStopVisitor.UseVisualStyleBackColor = True
        '
        'btnInjuryStartStopHome
        '
        Me.btnInjuryStartStopHome.Location = New System.Drawing.Point(408, 248)
        Me.btnInjuryStartStopHome.Name = "btnInjuryStartStopHome"
        Me.btnInjuryStartStopHome.Size = New System.Drawing.Size(75, 23)
        Me.btnInjuryStartStopHome.TabIndex = 29
        Me.btnInjuryStartStopHome.TabStop = False
        Me.btnInjuryStartStopHome.Text = "Start/Stop"
        Me.btnInjuryStartStopHome.UseVisualStyleBackColor = True
        '
        'btnBloodStartStopVisitor
        '
        Me.btnBloodStartStopVisitor.Location = New System.Drawing.Point(824, 71)
        Me.btnBloodStartStopVisitor.Name = "btnBloodStartStopVisitor"
        Me.btnBloodStartStopVisitor.Size = New System.Drawing.Size(75, 23)
        Me.btnBloodStartStopVisitor.TabIndex = 32
        Me.btnBloodStartStopVisitor.TabStop = False
        Me.btnBloodStartStopVisitor.Text = "Start/Stop"
        Me.btnBloodStartStopVisitor.UseVisualStyleBackColor = True
        '
        'btnBloodStartStopHome
        '
        Me.btnBloodStartStopHome.Location = New System.Drawing.Point(408, 69)
        Me.btnBloodStartStopHome.Name = "btnBloodStartStopHome"
        Me.btnBloodStartStopHome.Size = New System.Drawing.Size(75, 23)
        Me.btnBloodStartStopHome.TabIndex = 31
        Me.btnBloodStartStopHome.TabStop = False
        Me.btnBloodStartStopHome.Text = "Start/Stop"
        Me.btnBloodStartStopHome.UseVisualStyleBackColor = True
        '
        'MyHighlight
        '
        Me.MyHighlight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyHighlight.HideHighlight = False
        Me.MyHighlight.Location = New System.Drawing.Point(428, 313)
        Me.MyHighlight.Name = "MyHighlight"
        Me.MyHighlight.Size = New System.Drawing.Size(96, 30)
        Me.MyHighlight.TabIndex = 78
        Me.MyHighlight.TabStop = False
        Me.MyHighlight.Thickness = 0
        Me.MyHighlight.ThicknessProportion = 1
        '
        'lblRecoveryTime
        '
        Me.lblRecoveryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoveryTime.ForeColor = System.Drawing.Color.White
        Me.lblRecoveryTime.Location = New System.Drawing.Point(134, 357)
        Me.lblRecoveryTime.Name = "lblRecoveryTime"
        Me.lblRecoveryTime.Size = New System.Drawing.Size(684, 60)
        Me.lblRecoveryTime.TabIndex = 77
        Me.lblRecoveryTime.Text = "Recovery Time"
        Me.lblRecoveryTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRecoveryTime.UseMnemonic = False
        '
        'lblInjuryTime
        '
        Me.lblInjuryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInjuryTime.ForeColor = System.Drawing.Color.White
        Me.lblInjuryTime.Location = New System.Drawing.Point(134, 181)
        Me.lblInjuryTime.Name = "lblInjuryTime"
        Me.lblInjuryTime.Size = New System.Drawing.Size(684, 60)
        Me.lblInjuryTime.TabIndex = 76
        Me.lblInjuryTime.Text = "Injury Time"
        Me.lblInjuryTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblInjuryTime.UseMnemonic = False
        '
        'lblBloodTime
        '
        Me.lblBloodTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 38.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBloodTime.ForeColor = System.Drawing.Color.White
        Me.lblBloodTime.Location = New System.Drawing.Point(134, 5)
        Me.lblBloodTime.Name = "lblBloodTime"
        Me.lblBloodTime.Size = New System.Drawing.Size(684, 60)
        Me.lblBloodTime.TabIndex = 75
        Me.lblBloodTime.Text = "Blood Time"
        Me.lblBloodTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblBloodTime.UseMnemonic = False
        '
        'ledtRecoveryV
        '
        Me.ledtRecoveryV.BackColor = System.Drawing.Color.Black
        Me.ledtRecoveryV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtRecoveryV.FontSize = 93
        Me.ledtRecoveryV.ForeColor = System.Drawing.Color.Red
        Me.ledtRecoveryV.Location = New System.Drawing.Point(550, 424)
        Me.ledtRecoveryV.Name = "ledtRecoveryV"
        Me.ledtRecoveryV.PaddingHoriz = 5
        Me.ledtRecoveryV.PaddingSeparator = 10
        Me.ledtRecoveryV.PaddingVertical = 5
        Me.ledtRecoveryV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtRecoveryV.SeparatorColor = System.Drawing.Color.White
        Me.ledtRecoveryV.ShowSeparators = True
        Me.ledtRecoveryV.Size = New System.Drawing.Size(268, 103)
        Me.ledtRecoveryV.Spacing = 10
        Me.ledtRecoveryV.TabIndex = 74
        Me.ledtRecoveryV.Text = "2:00"
        Me.ledtRecoveryV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtInjuryV
        '
        Me.ledtInjuryV.BackColor = System.Drawing.Color.Black
        Me.ledtInjuryV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtInjuryV.FontSize = 93
        Me.ledtInjuryV.ForeColor = System.Drawing.Color.Red
        Me.ledtInjuryV.Location = New System.Drawing.Point(550, 248)
        Me.ledtInjuryV.Name = "ledtInjuryV"
        Me.ledtInjuryV.PaddingHoriz = 5
        Me.ledtInjuryV.PaddingSeparator = 10
        Me.ledtInjuryV.PaddingVertical = 5
        Me.ledtInjuryV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtInjuryV.SeparatorColor = System.Drawing.Color.White
        Me.ledtInjuryV.ShowSeparators = True
        Me.ledtInjuryV.Size = New System.Drawing.Size(268, 103)
        Me.ledtInjuryV.Spacing = 10
        Me.ledtInjuryV.TabIndex = 72
        Me.ledtInjuryV.Text = "1:30"
        Me.ledtInjuryV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtBloodV
        '
        Me.ledtBloodV.BackColor = System.Drawing.Color.Black
        Me.ledtBloodV.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtBloodV.FontSize = 93
        Me.ledtBloodV.ForeColor = System.Drawing.Color.Red
        Me.ledtBloodV.Location = New System.Drawing.Point(550, 71)
        Me.ledtBloodV.Name = "ledtBloodV"
        Me.ledtBloodV.PaddingHoriz = 5
        Me.ledtBloodV.PaddingSeparator = 10
        Me.ledtBloodV.PaddingVertical = 5
        Me.ledtBloodV.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtBloodV.SeparatorColor = System.Drawing.Color.White
        Me.ledtBloodV.ShowSeparators = True
        Me.ledtBloodV.Size = New System.Drawing.Size(268, 103)
        Me.ledtBloodV.Spacing = 10
        Me.ledtBloodV.TabIndex = 70
        Me.ledtBloodV.Text = "5:00"
        Me.ledtBloodV.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtRecoveryH
        '
        Me.ledtRecoveryH.BackColor = System.Drawing.Color.Black
        Me.ledtRecoveryH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtRecoveryH.FontSize = 93
        Me.ledtRecoveryH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtRecoveryH.Location = New System.Drawing.Point(134, 424)
        Me.ledtRecoveryH.Name = "ledtRecoveryH"
        Me.ledtRecoveryH.PaddingHoriz = 5
        Me.ledtRecoveryH.PaddingSeparator = 10
        Me.ledtRecoveryH.PaddingVertical = 5
        Me.ledtRecoveryH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtRecoveryH.SeparatorColor = System.Drawing.Color.White
        Me.ledtRecoveryH.ShowSeparators = True
        Me.ledtRecoveryH.Size = New System.Drawing.Size(268, 103)
        Me.ledtRecoveryH.Spacing = 10
        Me.ledtRecoveryH.TabIndex = 73
        Me.ledtRecoveryH.Text = "2:00"
        Me.ledtRecoveryH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtInjuryH
        '
        Me.ledtInjuryH.BackColor = System.Drawing.Color.Black
        Me.ledtInjuryH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtInjuryH.FontSize = 93
        Me.ledtInjuryH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtInjuryH.Location = New System.Drawing.Point(134, 248)
        Me.ledtInjuryH.Name = "ledtInjuryH"
        Me.ledtInjuryH.PaddingHoriz = 5
        Me.ledtInjuryH.PaddingSeparator = 10
        Me.ledtInjuryH.PaddingVertical = 5
        Me.ledtInjuryH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtInjuryH.SeparatorColor = System.Drawing.Color.White
        Me.ledtInjuryH.ShowSeparators = True
        Me.ledtInjuryH.Size = New System.Drawing.Size(268, 103)
        Me.ledtInjuryH.Spacing = 10
        Me.ledtInjuryH.TabIndex = 71
        Me.ledtInjuryH.Text = "1:30"
        Me.ledtInjuryH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'ledtBloodH
        '
        Me.ledtBloodH.BackColor = System.Drawing.Color.Black
        Me.ledtBloodH.DigitType = MD.LED.LEDTypeEnum.Segments
        Me.ledtBloodH.FontSize = 93
        Me.ledtBloodH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledtBloodH.Location = New System.Drawing.Point(134, 71)
        Me.ledtBloodH.Name = "ledtBloodH"
        Me.ledtBloodH.PaddingHoriz = 5
        Me.ledtBloodH.PaddingSeparator = 10
        Me.ledtBloodH.PaddingVertical = 5
        Me.ledtBloodH.Parts = New Long() {CType(99, Long), CType(99, Long)}
        Me.ledtBloodH.SeparatorColor = System.Drawing.Color.White
        Me.ledtBloodH.ShowSeparators = True
        Me.ledtBloodH.Size = New System.Drawing.Size(268, 103)
        Me.ledtBloodH.Spacing = 10
        Me.ledtBloodH.TabIndex = 69
        Me.ledtBloodH.Text = "5:00"
        Me.ledtBloodH.TextMode = MD.LED.LEDTime.TextModeEnum.Interpreted
        '
        'btnResumeMatch
        '
        Me.btnResumeMatch.Location = New System.Drawing.Point(447, 284)
        Me.btnResumeMatch.Name = "btnResumeMatch"
        Me.btnResumeMatch.Size = New System.Drawing.Size(97, 23)
        Me.btnResumeMatch.TabIndex = 79
        Me.btnResumeMatch.TabStop = False
        Me.btnResumeMatch.Text = "Resume Match"
        Me.btnResumeMatch.UseVisualStyleBackColor = True
        '
        'ucInjuryController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.btnResumeMatch)
        Me.Controls.Add(Me.MyHighlight)
        Me.Controls.Add(Me.lblRecoveryTime)
        Me.Controls.Add(Me.lblInjuryTime)
        Me.Controls.Add(Me.lblBloodTime)
        Me.Controls.Add(Me.ledtRecoveryV)
        Me.Controls.Add(Me.ledtInjuryV)
        Me.Controls.Add(Me.ledtBloodV)
        Me.Controls.Add(Me.ledtRecoveryH)
        Me.Controls.Add(Me.ledtInjuryH)
        Me.Controls.Add(Me.ledtBloodH)
        Me.Controls.Add(Me.btnBloodStartStopVisitor)
        Me.Controls.Add(Me.btnBloodStartStopHome)
        Me.Controls.Add(Me.btnInjuryStartStopVisitor)
        Me.Controls.Add(Me.btnInjuryStartStopHome)
        Me.Controls.Add(Me.btnRecoveryStartStopVisitor)
        Me.Controls.Add(Me.btnRecoveryStartStopHome)
        Me.Name = "ucInjuryController"
        Me.Size = New System.Drawing.Size(952, 532)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnRecoveryStartStopHome As System.Windows.Forms.Button
    Friend WithEvents btnRecoveryStartStopVisitor As System.Windows.Forms.Button
    Friend WithEvents btnInjuryStartStopVisitor As System.Windows.Forms.Button
    Friend WithEvents btnInjuryStartStopHome As System.Windows.Forms.Button
    Friend WithEvents btnBloodStartStopVisitor As System.Windows.Forms.Button
    Friend WithEvents btnBloodStartStopHome As System.Windows.Forms.Button
    Friend WithEvents MyHighlight As MD.Common.Highlight
    Friend WithEvents lblRecoveryTime As System.Windows.Forms.Label
    Friend WithEvents lblInjuryTime As System.Windows.Forms.Label
    Friend WithEvents lblBloodTime As System.Windows.Forms.Label
    Friend WithEvents ledtRecoveryV As MD.LED.LEDTime
    Friend WithEvents ledtInjuryV As MD.LED.LEDTime
    Friend WithEvents ledtBloodV As MD.LED.LEDTime
    Friend WithEvents ledtRecoveryH As MD.LED.LEDTime
    Friend WithEvents ledtInjuryH As MD.LED.LEDTime
    Friend WithEvents ledtBloodH As MD.LED.LEDTime
    Friend WithEvents btnResumeMatch As System.Windows.Forms.Button

End Class
