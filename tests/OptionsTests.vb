Imports MD.Options
Imports MD.LED
Imports MD.Timing
Imports Microsoft.Win32

Public Class OptionsTests
    Implements IDisposable

    Private Const AppName As String = "WSP Options Tests"

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & AppName, False)
    End Sub

    ''' <summary>One option of every kind, "Buzzer" and "BloodTime" each in two kinds.</summary>
    Private Shared Function NewStore(ByVal other As Boolean) As OptionStore
        Dim store As New OptionStore
        store.KeyDisallow(Keys.F1)
        store.KeyAdd("Buzzer", If(other, Keys.C, Keys.B))
        store.ColorAdd("Text", If(other, Color.Blue, Color.White))
        store.TextAdd("BloodTime", If(other, "Other", "Blood Time"))
        store.TextAdd("SelectedThicknes", If(other, 5, 0))
        store.TimeAdd("BloodTime", New TimeSpan(0, If(other, 7, 5), 0))
        store.SoundAdd("Buzzer", If(other, "other.wav", "buzzer.wav"))
        store.DigitTypeAdd("DigitType", If(other, LEDTypeEnum.FontDigit, LEDTypeEnum.Segments))
        store.ClockDirectionAdd("PeriodDirection", If(other, TimeKeeper.CountDirectionEnum.Up, TimeKeeper.CountDirectionEnum.Down))
        Return store
    End Function

    ''' <summary>A key pressed in the KeySelect's box, through the box's PreviewKeyDown and KeyDown as a real press goes.</summary>
    Private Shared Sub PressKey(ByVal ks As KeySelect, ByVal key As Keys)
        Dim box As TextBox = Nothing
        For Each child As Control In ks.Controls
            If TypeOf child Is TextBox Then box = CType(child, TextBox)
        Next
        Dim preview As New PreviewKeyDownEventArgs(key)
        GetType(Control).GetMethod("OnPreviewKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {preview})
        Assert.True(preview.IsInputKey)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub SavedOptionsLoadIntoAStoreWithOtherDefaultsAndKindsStayApart()
        UiThread.Run(Sub()
            Dim saved As OptionStore = NewStore(False)
            saved.Key("Buzzer") = Keys.Z
            saved.Color("Text") = Color.FromArgb(128, 1, 2, 3)
            saved.Text("BloodTime") = "Bleeding"
            saved.Time("BloodTime") = New TimeSpan(0, 0, 1, 2, 300)
            saved.Sound("Buzzer") = "/x/horn.wav"
            saved.DigitType("DigitType") = LEDTypeEnum.FontDigit
            saved.ClockDirection("PeriodDirection") = TimeKeeper.CountDirectionEnum.Up
            saved.SaveToRegistry(AppName)

            Dim loaded As OptionStore = NewStore(True)
            loaded.LoadFromRegistry(AppName)
            Assert.Equal(Keys.Z, loaded.Key("Buzzer"))
            Assert.Equal(Color.FromArgb(128, 1, 2, 3).ToArgb, loaded.Color("Text").ToArgb)
            Assert.Equal("Bleeding", loaded.Text("BloodTime"))
            Assert.Equal("0", loaded.Text("SelectedThicknes"))
            Assert.Equal(New TimeSpan(0, 0, 1, 2, 300), loaded.Time("BloodTime"))
            Assert.Equal("/x/horn.wav", loaded.Sound("Buzzer"))
            Assert.Equal("other.wav", loaded.SoundDefault("Buzzer"))
            Assert.Equal(LEDTypeEnum.FontDigit, loaded.DigitType("DigitType"))
            Assert.Equal(TimeKeeper.CountDirectionEnum.Up, loaded.ClockDirection("PeriodDirection"))
        End Sub)
    End Sub

    <Fact>
    Public Sub MissingUnreadableOrDisallowedStoredValuesKeepTheDefault()
        UiThread.Run(Sub()
            Dim store As OptionStore = NewStore(False)
            store.Key("Buzzer") = Keys.Z
            store.Text("BloodTime") = "Changed"
            store.LoadFromRegistry(AppName)      ' no key at all
            Assert.Equal(Keys.B, store.Key("Buzzer"))
            Assert.Equal("Blood Time", store.Text("BloodTime"))

            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & AppName)
                regKey.SetValue("Key_Buzzer", CInt(Keys.F1))
                regKey.SetValue("Color_Text", "red")
                regKey.SetValue("Time_BloodTime", "soon")
                regKey.SetValue("Sound_Buzzer", 3)
                regKey.SetValue("DigitType_DigitType", 7)
                regKey.SetValue("ClockDirection_PeriodDirection", "Up")
            End Using
            store.Key("Buzzer") = Keys.Z
            store.Color("Text") = Color.Pink
            store.Time("BloodTime") = TimeSpan.Zero
            store.Sound("Buzzer") = "x.wav"
            store.DigitType("DigitType") = LEDTypeEnum.FontDigit
            store.ClockDirection("PeriodDirection") = TimeKeeper.CountDirectionEnum.Up
            store.LoadFromRegistry(AppName)
            Assert.Equal(Keys.B, store.Key("Buzzer"))
            Assert.Equal(Color.White, store.Color("Text"))
            Assert.Equal(New TimeSpan(0, 5, 0), store.Time("BloodTime"))
            Assert.Equal("buzzer.wav", store.Sound("Buzzer"))
            Assert.Equal(LEDTypeEnum.Segments, store.DigitType("DigitType"))
            Assert.Equal(TimeKeeper.CountDirectionEnum.Down, store.ClockDirection("PeriodDirection"))
        End Sub)
    End Sub

    <Fact>
    Public Sub CopyLeavesTheStoresApart()
        UiThread.Run(Sub()
            Dim original As OptionStore = NewStore(False)
            Dim copy As OptionStore = NewStore(True)
            copy.Copy(original)
            Assert.Equal("buzzer.wav", copy.SoundDefault("Buzzer"))
            copy.Key("Buzzer") = Keys.F1                  ' the disallowed keys came along
            Assert.Equal(Keys.B, copy.Key("Buzzer"))

            copy.Time("BloodTime") = TimeSpan.Zero
            copy.Text("BloodTime") = "Copy"
            original.Color("Text") = Color.Pink
            Assert.Equal(New TimeSpan(0, 5, 0), original.Time("BloodTime"))
            Assert.Equal("Blood Time", original.Text("BloodTime"))
            Assert.Equal(Color.White, copy.Color("Text"))
        End Sub)
    End Sub

    <Fact>
    Public Sub KeySelectTakesAllowedKeysThroughTheTransferAndRefusesDisallowedOnes()
        UiThread.Run(Sub()
            Dim store As OptionStore = NewStore(False)
            Dim ks As New KeySelect
            Dim transfer As New KeyTransfer(store)
            transfer.AddKeySelect(ks, "Buzzer")
            transfer.LoadFromStore("")
            Assert.Equal(Keys.B, ks.KeyCode)

            PressKey(ks, Keys.Left)
            Assert.Equal(Keys.Left, store.Key("Buzzer"))
            Assert.Equal(Keys.Left, ks.KeyCode)

            PressKey(ks, Keys.F1)
            Assert.Equal(Keys.Left, store.Key("Buzzer"))
            Assert.Equal(Keys.Left, ks.KeyCode)
        End Sub)
    End Sub

    <Fact>
    Public Sub LoadFromDefaultsResetsStoreAndSelectors()
        UiThread.Run(Sub()
            Dim store As OptionStore = NewStore(False)
            store.Key("Buzzer") = Keys.Z
            store.Color("Text") = Color.Pink
            Dim ks As New KeySelect
            Dim cs As New ColorSelect
            Dim keyT As New KeyTransfer(store)
            Dim colorT As New ColorTransfer(store)
            keyT.AddKeySelect(ks, "Buzzer")
            colorT.AddColorSelect(cs, "Text")
            keyT.LoadFromStore("")
            colorT.LoadFromStore("")
            Assert.Equal(Keys.Z, ks.KeyCode)
            Assert.Equal(Color.Pink, cs.SelectedColor)

            keyT.LoadFromDefaults("")
            colorT.LoadFromDefaults("")
            Assert.Equal(Keys.B, store.Key("Buzzer"))
            Assert.Equal(Keys.B, ks.KeyCode)
            Assert.Equal(Color.White, store.Color("Text"))
            Assert.Equal(Color.White, cs.SelectedColor)
        End Sub)
    End Sub

End Class
