Namespace Options

    ''' <summary>
    ''' Joins ColorSelects to the colour options of a store: fills them from the store or the
    ''' defaults, and writes a colour the operator picks into the store.
    ''' </summary>
    Public Class ColorTransfer

        Private m_Store As OptionStore
        Private m_Names As New Dictionary(Of ColorSelect, String)
        Private m_Prefix As String = ""

        Public Sub New(ByVal store As OptionStore)
            m_Store = store
        End Sub

        Public Sub AddColorSelect(ByVal colorSelect As ColorSelect, ByVal name As String)
            m_Names(colorSelect) = name
            AddHandler colorSelect.ColorPicked, AddressOf ColorSelect_ColorPicked
        End Sub

        ''' <summary>Each ColorSelect shows the colour of option prefix &amp; its name.</summary>
        Public Sub LoadFromStore(ByVal prefix As String)
            m_Prefix = prefix
            For Each pair As KeyValuePair(Of ColorSelect, String) In m_Names
                pair.Key.SelectedColor = m_Store.Color(prefix & pair.Value)
            Next
        End Sub

        ''' <summary>Each option and its ColorSelect get the option's default colour.</summary>
        Public Sub LoadFromDefaults(ByVal prefix As String)
            For Each pair As KeyValuePair(Of ColorSelect, String) In m_Names
                m_Store.Color(prefix & pair.Value) = m_Store.ColorDefault(prefix & pair.Value)
            Next
            LoadFromStore(prefix)
        End Sub

        Private Sub ColorSelect_ColorPicked(ByVal sender As ColorSelect)
            m_Store.Color(m_Prefix & m_Names(sender)) = sender.SelectedColor
        End Sub

    End Class

End Namespace
