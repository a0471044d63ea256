Namespace Options

    ''' <summary>
    ''' Joins KeySelects to the key options of a store: fills them from the store or the defaults,
    ''' and writes a key the operator gives a KeySelect into the store. A disallowed key is refused
    ''' and the KeySelect shows its option's key again.
    ''' </summary>
    Public Class KeyTransfer

        Private m_Store As OptionStore
        Private m_Names As New Dictionary(Of KeySelect, String)
        Private m_Prefix As String = ""

        Public Sub New(ByVal store As OptionStore)
            m_Store = store
        End Sub

        Public Sub AddKeySelect(ByVal keySelect As KeySelect, ByVal name As String)
            m_Names(keySelect) = name
            AddHandler keySelect.KeyCodePicked, AddressOf KeySelect_KeyCodePicked
        End Sub

        ''' <summary>Each KeySelect shows the key of option prefix &amp; its name.</summary>
        Public Sub LoadFromStore(ByVal prefix As String)
            m_Prefix = prefix
            For Each pair As KeyValuePair(Of KeySelect, String) In m_Names
                pair.Key.KeyCode = m_Store.Key(prefix & pair.Value)
            Next
        End Sub

        ''' <summary>Each option and its KeySelect get the option's default key.</summary>
        Public Sub LoadFromDefaults(ByVal prefix As String)
            For Each pair As KeyValuePair(Of KeySelect, String) In m_Names
                m_Store.Key(prefix & pair.Value) = m_Store.KeyDefault(prefix & pair.Value)
            Next
            LoadFromStore(prefix)
        End Sub

        Private Sub KeySelect_KeyCodePicked(ByVal sender As KeySelect)
            Dim name As String = m_Prefix & m_Names(sender)
            m_Store.Key(name) = sender.KeyCode      ' the store refuses a disallowed key
            sender.KeyCode = m_Store.Key(name)
        End Sub

    End Class

End Namespace
