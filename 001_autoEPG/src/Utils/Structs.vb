' Three plain value types hold list-box entries, digital TV channels and programme listings. Each
' overrides ToString, so a list control showing one displays its itemText, ChannelName or Desc
' field instead of the type name.
Namespace Utils
    Public Structure MyListBoxItem
        Public itemData As String
        Public itemText As String

        Public Overrides Function ToString() As String
            Return itemText
        End Function
    End Structure
    
    Public Structure DigiTVChannel
        Public LCN As Int32
        Public ChannelName As String
        Public Freq As String

        Public Overrides Function ToString() As String
            Return ChannelName

        End Function
    End Structure

    Public Structure ProgrammeDetail
        Public Desc As String
        Public Subtitle As String
        Public ChannelID As String
        Public ChannelName As String
        Public Start As DateTime
        ''' <summary>
        ''' Duration has no unit of its own; it is stored next to the DurUnits text.
        ''' </summary>
        Public Duration As Int32
        Public DurUnits As String
        Public Overrides Function ToString() As String
            Return Desc
        End Function
    End Structure
End Namespace
