Namespace autoMXF_WPF
''' <summary>
''' Holds one programme's times, channel and text fields as public mutable fields; the constructor
''' sets id, marks the programme a series and prefixes the GUID into uid, while ToString joins the
''' fields with a culture-formatted start time and duration().
''' </summary>
Class TVProgramme

    Public startTime, stopTime As DateTime
    Public channel As String

    Public description, rating, title As String
    Public id As Integer
    Public isSeries As Boolean
    Public uid As String

    Sub New(theID As Integer, GUID As String)

        id = theID
        isSeries = True
        ' A GUID of "abc" gives a uid of "!Program!abc".
        uid = "!Program!" & GUID

    End Sub

    ''' <summary>
    ''' For 19:00 to 19:30, gives "1800". Negative when stopTime precedes startTime. Fractions and
    ''' separators follow the current culture.
    ''' </summary>
    Public Function duration() As String
        Return stopTime.Subtract(startTime).TotalSeconds.ToString
    End Function

    Public Overrides Function ToString() As String
        ' Unset string fields concatenate as empty text.
        Return title & " : " & description & ",@ " & startTime.ToString & ",  for " & duration() & ", on " & channel & ", " & rating
    End Function

    Function ToShortString() As String
        Return id.ToString & " : " & uid & ":" & title
    End Function
End Class
End Namespace
