<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmController))
		Me.ScoreboardController = New Wrestling_Scoreboard_Pro.ucScoreboardController
		Me.InjuryController = New Wrestling_Scoreboard_Pro.ucInjuryController
		Me.SuspendLayout()
		'
		'ScoreboardController
		'
		Me.ScoreboardController.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.ScoreboardController.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ScoreboardController.Location = New System.Drawing.Point(0, 0)
		Me.ScoreboardController.Name = "ScoreboardController"
		Me.ScoreboardController.Size = New System.Drawing.Size(952, 532)
		Me.ScoreboardController.TabIndex = 1
		'
		'InjuryController
		'
		Me.InjuryController.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.InjuryController.Dock = System.Windows.Forms.DockStyle.Fill
		Me.InjuryController.Location = New System.Drawing.Point(0, 0)
		Me.InjuryController.Name = "InjuryController"
		Me.InjuryController.Size = New System.Drawing.Size(952, 532)
		Me.InjuryController.TabIndex = 0
		Me.InjuryController.Visible = False
		'
		'frmController
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(952, 532)
		Me.Controls.Add(Me.InjuryController)
		Me.Controls.Add(Me.ScoreboardController)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Name = "frmController"
		Me.Text = "Control Screen - Wrestling Collegiate Scoreboard"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents InjuryController As Wrestling_Scoreboard_Pro.ucInjuryController
	Friend WithEvents ScoreboardController As Wrestling_Scoreboard_Pro.ucScoreboardController
End Class
