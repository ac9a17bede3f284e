' Holds one channel's number, name and search string, and builds identifier strings from them with
' fixed prefixes: the number feeds id, channelUID and logoID, while uid and logoUID use the
' upper-cased search string.
Namespace autoMXF_WPF
Class TVChannel

    Public id_ As Integer
    Public searchString_, name_, logoURL As String


    Sub New(ByVal id As Integer, ByVal name As String, ByVal searchString As String)
        id_ = id
        name_ = name
        searchString_ = searchString
    End Sub

    ''' <summary>
    ''' For id_ 7 this gives "s7", and channelUID gives "!Channel!!7".
    ''' </summary>
    Public Function id() As String
        Return "s" & id_.ToString
    End Function

    Public Function uid() As String
        Return "!Service!" & callsign()
    End Function

    Public Function channelUID() As String
        Return "!Channel!!" & id_.ToString
    End Function

    ''' <summary>
    ''' A search string of "abc" yields "ABC", so uid returns "!Service!ABC" and logoUID returns
    ''' "!Image!ZABC".
    ''' </summary>
    Public Function callsign() As String
        Return searchString_.ToUpper

    End Function

    Public Function affiliate() As String
        Return "!Affiliate!"
    End Function

    Public Function logoUID() As String
        Return "!Image!Z" & callsign()
    End Function

    Public Function logoID() As String

        Return "i" & id_.ToString

    End Function
End Class
End Namespace
