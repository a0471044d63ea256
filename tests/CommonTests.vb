Imports MD.Common
Imports Microsoft.VisualBasic.PowerPacks

Public Class CommonTests

    Private Const cApp As String = "WSP Common Tests"

    <Fact>
    Public Sub WindowStateIsSavedLoadedAndFlipsFullScreen()
        UiThread.Run(Sub()
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\" & cApp, False)
            Try
                Using F As New Form With {.StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 30, 300, 200)}
                    F.Show()
                    Dim State As New WindowState(cApp, "W", F)
                    Assert.False(State.Load())
                    Dim Normal As Rectangle = F.Bounds

                    State.FlipFullScreen()
                    Assert.Equal(FormBorderStyle.None, F.FormBorderStyle)
                    Assert.Equal(Screen.FromControl(F).Bounds, F.Bounds)
                    Assert.True(F.TopMost)
                    ' Saved in full screen: the bounds from before it.
                    State.Save()
                    State.FlipFullScreen()
                    Assert.Equal(FormBorderStyle.Sizable, F.FormBorderStyle)
                    Assert.Equal(Normal, F.Bounds)
                    Assert.False(F.TopMost)

                    Using G As New Form
                        G.Show()
                        Assert.True(New WindowState(cApp, "W", G).Load())
                        Assert.Equal(Normal, G.Bounds)
                        Assert.Equal(FormWindowState.Normal, G.WindowState)
                    End Using
                End Using
            Finally
                Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\" & cApp, False)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub StretchDoublesAndComesBack()
        UiThread.Run(Sub()
            Using Panel As New UserControl With {.Size = New Size(200, 100)}
                Dim Lbl As New Label With {.Bounds = New Rectangle(10, 20, 50, 10), .Font = New Font(FontFamily.GenericSansSerif, 8)}
                Dim Led As New MD.LED.LEDNumber With {.Bounds = New Rectangle(100, 40, 60, 30), .FontSize = 20}
                Dim Shapes As New ShapeContainer With {.Bounds = New Rectangle(0, 0, 200, 100)}
                Dim Oval As New OvalShape With {.Location = New Point(5, 50), .Size = New Size(30, 20)}
                Shapes.Shapes.AddRange(New Shape() {Oval})
                Panel.Controls.AddRange(New Control() {Lbl, Led, Shapes})
                Dim S As New Stretch(Panel)
                S.RecordProps()

                Panel.Size = New Size(400, 300)
                S.StretchProps()
                Assert.Equal(New Rectangle(20, 60, 100, 30), Lbl.Bounds)
                Assert.Equal(16.0!, Lbl.Font.Size)
                Assert.Equal(New Rectangle(200, 120, 120, 90), Led.Bounds)
                Assert.Equal(40, Led.FontSize)
                Assert.Equal(New Point(10, 150), Oval.Location)
                Assert.Equal(New Size(60, 60), Oval.Size)

                Panel.Size = New Size(200, 100)
                S.StretchProps(Nothing)
                Assert.Equal(New Rectangle(10, 20, 50, 10), Lbl.Bounds)
                Assert.Equal(8.0!, Lbl.Font.Size)
                Assert.Equal(20, Led.FontSize)
                Assert.Equal(New Point(5, 50), Oval.Location)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub TextAutoSizeShrinksAllLabelsForALongName()
        UiThread.Run(Sub()
            Dim Home As New Label With {.Size = New Size(200, 40), .Text = "Smith"}
            Dim Visitor As New Label With {.Size = New Size(200, 40), .Text = "Jones"}
            Dim Names As New TextAutoSize(False, Home, Visitor)
            Names.RefreshFont()
            Dim ShortSize As Single = Home.Font.Size
            Assert.True(ShortSize > 10)

            Visitor.Text = "Bartholomew Montgomery-Fitzwilliam"
            Names.RefreshFont()
            Assert.True(Visitor.Font.Size < ShortSize)
            Assert.Equal(Visitor.Font.Size, Home.Font.Size)
            Assert.True(TextRenderer.MeasureText(Visitor.Text, Visitor.Font).Width <= Visitor.ClientSize.Width)
        End Sub)
    End Sub

    <Fact>
    Public Sub SetPropertyReachesNestedControlsOfTheType()
        UiThread.Run(Sub()
            Using Outer As New Panel
                Dim Inner As New Panel
                Dim Lbl As New Label
                Dim Btn As New Button
                Dim Led As New MD.LED.LEDTime
                Inner.Controls.AddRange(New Control() {Lbl, Led})
                Outer.Controls.AddRange(New Control() {Inner, Btn})
                CommonFunctions.SetProperty(Outer, GetType(Label), "ForeColor", Color.Red)
                Assert.Equal(Color.Red, Lbl.ForeColor)
                Assert.NotEqual(Color.Red, Btn.ForeColor)
                Assert.NotEqual(Color.Red, Inner.ForeColor)
                CommonFunctions.SetDigitType(Outer, MD.LED.LEDTypeEnum.FontDigit)
                Assert.Equal(MD.LED.LEDTypeEnum.FontDigit, Led.DigitType)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub HighlightFramesItsElementWhereverItGoes()
        UiThread.Run(Sub()
            Using F As New Form
                Dim Mark As New Highlight With {.Thickness = 0}
                Dim Led As New MD.LED.LEDNumber With {.Bounds = New Rectangle(50, 50, 40, 20)}
                F.Controls.AddRange(New Control() {Mark, Led})
                F.Show()
                Assert.False(Mark.Visible)

                Mark.SelectedElement(Led)
                Assert.True(Mark.Visible)
                Assert.Equal(New Rectangle(48, 48, 44, 24), Mark.Bounds)
                Assert.Equal(F.Controls.GetChildIndex(Led) + 1, F.Controls.GetChildIndex(Mark))

                Led.Bounds = New Rectangle(10, 10, 80, 40)
                Mark.SelectedElement(Nothing, False)
                Assert.Equal(New Rectangle(8, 8, 84, 44), Mark.Bounds)

                Mark.HideHighlight = True
                Mark.SelectedElement()
                Assert.False(Mark.Visible)
                Mark.HideHighlight = False
                Mark.SelectNothing()
                Mark.SelectedElement()
                Assert.False(Mark.Visible)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub PlaySoundPlaysNothingWithoutAFile()
        UiThread.Run(Sub()
            Dim Sound As New PlaySound
            For Each Location As String In {"", IO.Path.Combine(IO.Path.GetTempPath(), "no such sound.wav")}
                Sound.SoundLocation = Location
                Sound.PlayOnce()
                Sound.PlayLooping()
                Assert.False(Sound.IsLooping)
                Sound.StopPlaying()
            Next
        End Sub)
    End Sub

End Class
