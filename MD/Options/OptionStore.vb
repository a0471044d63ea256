Imports Microsoft.Win32

Namespace Options

    ''' <summary>
    ''' The program's options by kind and name, each with the default it was declared with. Every
    ''' kind keeps its own names, so a text and a time may both be called "BloodTime". Saved under
    ''' HKEY_CURRENT_USER\Software\&lt;appName&gt;, one value per option named kind_name.
    ''' </summary>
    Public Class OptionStore

        ''' <summary>
        ''' The options of one kind: value and default by name.
        ''' </summary>
        Private Class OptionList(Of T)
            Public Values As New Dictionary(Of String, T)
            Public Defaults As New Dictionary(Of String, T)

            Public Sub Add(ByVal name As String, ByVal value As T)
                Values(name) = value
                Defaults(name) = value
            End Sub

            Public Function ValueOf(ByVal name As String) As T
                Dim value As T
                Values.TryGetValue(name, value)
                Return value
            End Function

            Public Function DefaultOf(ByVal name As String) As T
                Dim value As T
                Defaults.TryGetValue(name, value)
                Return value
            End Function

            ''' <summary>The declared names, as a list of their own, so values can be set while going through them.</summary>
            Public Function Names() As List(Of String)
                Return New List(Of String)(Defaults.Keys)
            End Function

            ''' <summary>Every T used here is a value or an immutable string, so copying the dictionaries copies all.</summary>
            Public Sub CopyFrom(ByVal other As OptionList(Of T))
                Values = New Dictionary(Of String, T)(other.Values)
                Defaults = New Dictionary(Of String, T)(other.Defaults)
            End Sub
        End Class

        Private m_Keys As New OptionList(Of Keys)
        Private m_Colors As New OptionList(Of Color)
        Private m_Texts As New OptionList(Of String)
        Private m_Times As New OptionList(Of TimeSpan)
        Private m_Sounds As New OptionList(Of String)
        Private m_DigitTypes As New OptionList(Of LED.LEDTypeEnum)
        Private m_ClockDirections As New OptionList(Of Timing.TimeKeeper.CountDirectionEnum)
        Private m_Disallowed As New List(Of Keys)

#Region "Declaring"

        Public Sub KeyAdd(ByVal name As String, ByVal key As Keys)
            m_Keys.Add(name, key)
        End Sub

        Public Sub ColorAdd(ByVal name As String, ByVal color As Color)
            m_Colors.Add(name, color)
        End Sub

        ''' <summary>Numbers are taken too and kept as their text, e.g. 0 as "0".</summary>
        Public Sub TextAdd(ByVal name As String, ByVal value As Object)
            m_Texts.Add(name, CStr(value))
        End Sub

        Public Sub TimeAdd(ByVal name As String, ByVal time As TimeSpan)
            m_Times.Add(name, time)
        End Sub

        Public Sub SoundAdd(ByVal name As String, ByVal path As String)
            m_Sounds.Add(name, path)
        End Sub

        Public Sub DigitTypeAdd(ByVal name As String, ByVal digitType As LED.LEDTypeEnum)
            m_DigitTypes.Add(name, digitType)
        End Sub

        Public Sub ClockDirectionAdd(ByVal name As String, ByVal direction As Timing.TimeKeeper.CountDirectionEnum)
            m_ClockDirections.Add(name, direction)
        End Sub

        ''' <summary>
        ''' A disallowed key is never given to a key option: setting it is ignored, and a stored one
        ''' is not loaded.
        ''' </summary>
        Public Sub KeyDisallow(ByVal key As Keys)
            If Not m_Disallowed.Contains(key) Then m_Disallowed.Add(key)
        End Sub

#End Region

#Region "Values"

        ''' <summary>A disallowed key is refused: the option keeps its key.</summary>
        Public Property Key(ByVal name As String) As Keys
            Get
                Return m_Keys.ValueOf(name)
            End Get
            Set(ByVal value As Keys)
                If Not m_Disallowed.Contains(value) Then m_Keys.Values(name) = value
            End Set
        End Property

        Public Property Color(ByVal name As String) As Color
            Get
                Return m_Colors.ValueOf(name)
            End Get
            Set(ByVal value As Color)
                m_Colors.Values(name) = value
            End Set
        End Property

        Public Property Text(ByVal name As String) As String
            Get
                Return m_Texts.ValueOf(name)
            End Get
            Set(ByVal value As String)
                m_Texts.Values(name) = value
            End Set
        End Property

        Public Property Time(ByVal name As String) As TimeSpan
            Get
                Return m_Times.ValueOf(name)
            End Get
            Set(ByVal value As TimeSpan)
                m_Times.Values(name) = value
            End Set
        End Property

        Public Property Sound(ByVal name As String) As String
            Get
                Return m_Sounds.ValueOf(name)
            End Get
            Set(ByVal value As String)
                m_Sounds.Values(name) = value
            End Set
        End Property

        Public Property DigitType(ByVal name As String) As LED.LEDTypeEnum
            Get
                Return m_DigitTypes.ValueOf(name)
            End Get
            Set(ByVal value As LED.LEDTypeEnum)
                m_DigitTypes.Values(name) = value
            End Set
        End Property

        Public Property ClockDirection(ByVal name As String) As Timing.TimeKeeper.CountDirectionEnum
            Get
                Return m_ClockDirections.ValueOf(name)
            End Get
            Set(ByVal value As Timing.TimeKeeper.CountDirectionEnum)
                m_ClockDirections.Values(name) = value
            End Set
        End Property

        ''' <summary>The path SoundAdd gave for this sound.</summary>
        Public ReadOnly Property SoundDefault(ByVal name As String) As String
            Get
                Return m_Sounds.DefaultOf(name)
            End Get
        End Property

        Friend ReadOnly Property KeyDefault(ByVal name As String) As Keys
            Get
                Return m_Keys.DefaultOf(name)
            End Get
        End Property

        Friend ReadOnly Property ColorDefault(ByVal name As String) As Color
            Get
                Return m_Colors.DefaultOf(name)
            End Get
        End Property

#End Region

#Region "Copy and registry"

        ''' <summary>
        ''' Makes this store hold what the other holds (values, defaults and disallowed keys);
        ''' afterwards the two change apart.
        ''' </summary>
        Public Sub Copy(ByVal other As OptionStore)
            m_Keys.CopyFrom(other.m_Keys)
            m_Colors.CopyFrom(other.m_Colors)
            m_Texts.CopyFrom(other.m_Texts)
            m_Times.CopyFrom(other.m_Times)
            m_Sounds.CopyFrom(other.m_Sounds)
            m_DigitTypes.CopyFrom(other.m_DigitTypes)
            m_ClockDirections.CopyFrom(other.m_ClockDirections)
            m_Disallowed = New List(Of Keys)(other.m_Disallowed)
        End Sub

        ''' <summary>Writes every declared option to HKEY_CURRENT_USER\Software\appName.</summary>
        Public Sub SaveToRegistry(ByVal appName As String)
            Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & appName)
                For Each name As String In m_Keys.Names
                    regKey.SetValue("Key_" & name, CInt(Key(name)))
                Next
                For Each name As String In m_Colors.Names
                    regKey.SetValue("Color_" & name, Color(name).ToArgb)
                Next
                For Each name As String In m_Texts.Names
                    regKey.SetValue("Text_" & name, If(Text(name), ""))
                Next
                For Each name As String In m_Times.Names
                    regKey.SetValue("Time_" & name, Time(name).ToString)
                Next
                For Each name As String In m_Sounds.Names
                    regKey.SetValue("Sound_" & name, If(Sound(name), ""))
                Next
                For Each name As String In m_DigitTypes.Names
                    regKey.SetValue("DigitType_" & name, CInt(DigitType(name)))
                Next
                For Each name As String In m_ClockDirections.Names
                    regKey.SetValue("ClockDirection_" & name, CInt(ClockDirection(name)))
                Next
                ' Written now: Mono otherwise writes a closed key a few seconds later, after a
                ' new reader (or the end of the program) may have missed it.
                regKey.Flush()
            End Using
        End Sub

        ''' <summary>
        ''' Reads every declared option from HKEY_CURRENT_USER\Software\appName, as SaveToRegistry
        ''' writes it. An option with nothing stored, or a disallowed key, gets its default.
        ''' </summary>
        Public Sub LoadFromRegistry(ByVal appName As String)
            Using regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & appName)
                For Each name As String In m_Keys.Names
                    m_Keys.Values(name) = m_Keys.DefaultOf(name)
                    Dim stored As Object = StoredValue(regKey, "Key_" & name)
                    If stored IsNot Nothing Then Key(name) = CType(stored, Keys)
                Next
                For Each name As String In m_Colors.Names
                    Dim stored As Object = StoredValue(regKey, "Color_" & name)
                    Color(name) = If(stored Is Nothing, m_Colors.DefaultOf(name), Drawing.Color.FromArgb(CInt(stored)))
                Next
                For Each name As String In m_Texts.Names
                    Dim stored As Object = StoredValue(regKey, "Text_" & name)
                    Text(name) = If(stored Is Nothing, m_Texts.DefaultOf(name), CStr(stored))
                Next
                For Each name As String In m_Times.Names
                    Dim stored As Object = StoredValue(regKey, "Time_" & name)
                    Time(name) = If(stored Is Nothing, m_Times.DefaultOf(name), TimeSpan.Parse(CStr(stored), Globalization.CultureInfo.InvariantCulture))
                Next
                For Each name As String In m_Sounds.Names
                    Dim stored As Object = StoredValue(regKey, "Sound_" & name)
                    Sound(name) = If(stored Is Nothing, m_Sounds.DefaultOf(name), CStr(stored))
                Next
                For Each name As String In m_DigitTypes.Names
                    Dim stored As Object = StoredValue(regKey, "DigitType_" & name)
                    DigitType(name) = If(stored Is Nothing, m_DigitTypes.DefaultOf(name), CType(stored, LED.LEDTypeEnum))
                Next
                For Each name As String In m_ClockDirections.Names
                    Dim stored As Object = StoredValue(regKey, "ClockDirection_" & name)
                    ClockDirection(name) = If(stored Is Nothing, m_ClockDirections.DefaultOf(name), CType(stored, Timing.TimeKeeper.CountDirectionEnum))
                Next
            End Using
        End Sub

        ''' <summary>The stored value, or Nothing when the key or the value is missing.</summary>
        Private Shared Function StoredValue(ByVal regKey As RegistryKey, ByVal valueName As String) As Object
            If regKey Is Nothing Then Return Nothing
            Return regKey.GetValue(valueName)
        End Function

#End Region

    End Class

End Namespace
