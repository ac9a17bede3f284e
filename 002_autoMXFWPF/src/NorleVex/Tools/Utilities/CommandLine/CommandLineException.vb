Namespace NorleVex.Tools.Utilities.CommandLine
    ''' <summary>Thrown by CommandLineHelper when a command can't start, is aborted or writes to standard error.</summary>
    Public Class CommandLineException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace
