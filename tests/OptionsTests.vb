Imports MD.Options
Imports Microsoft.Win32

Public Class OptionsTests
    Implements IDisposable

    Private Const AppName As String = "WSP Options Tests"

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes each test's instance, so any registry key a test wrote is removed
        ' afterwards; False keeps a missing key from raising an error.
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & AppName, False)
    End Sub

    Private Shared Function NewStore() As OptionStore
        Dim store As New OptionStore
        ' F1 is disallowed so the second half of the first test can store it and see the load
        ' reject it.
        store.KeyDisallow(Keys.F1)
        store.KeyAdd("Buzzer", Keys.B)
        store.ColorAdd("Text", Color.White)
        store.TextAdd("BloodTime", "Blood Time")
        Return store
    End Function

    <Fact>
    Public Sub MissingOrDisallowedStoredValuesKeepTheDefault()
        UiThread.Run(Sub()
            Dim store As OptionStore = NewStore()
            ' Non-default values are set first, so a load that falls back to the defaults shows up
            ' as a change.
            store.Key("Buzzer") = Keys.Z
            store.Text("BloodTime") = "Changed"
            store.LoadFromRegistry(AppName)      ' no key at all
            Assert.Equal(Keys.B, store.Key("Buzzer"))
            Assert.Equal("Blood Time", store.Text("BloodTime"))

            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & AppName)
                regKey.SetValue("Key_Buzzer", CInt(Keys.F1))
            End Using
            ' Buzzer is set back to Z so that reading B after the load proves the disallowed F1
            ' was replaced by the default rather than left untouched.
            store.Key("Buzzer") = Keys.Z
            store.LoadFromRegistry(AppName)
            Assert.Equal(Keys.B, store.Key("Buzzer"))
        End Sub)
    End Sub

    <Fact>
    Public Sub LoadFromDefaultsResetsStoreAndSelectors()
        UiThread.Run(Sub()
            Dim store As OptionStore = NewStore()
            store.Key("Buzzer") = Keys.Z
            store.Color("Text") = Color.Pink
            Dim ks As New KeySelect
            Dim cs As New ColorSelect
            Dim keyT As New KeyTransfer(store)
            Dim colorT As New ColorTransfer(store)
            keyT.AddKeySelect(ks, "Buzzer")
            colorT.AddColorSelect(cs, "Text")
            ' Loading the selectors here proves they follow the store's current values before the
            ' defaults are tested.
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
