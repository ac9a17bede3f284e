' Runs an external program without a window and returns what it wrote to standard output, with
' standard error captured separately. The Run overloads build on each other: the one-argument form
' passes no arguments, the two-argument form turns any standard error text into a
' CommandLineException, and the three-argument form returns that text through errorMessage. Both
' redirected streams are read at the same time by asynchronous delegate calls, so the child cannot
' stall on a full pipe while the other stream is being read.
Imports System
Imports System.Diagnostics

Namespace NorleVex.Tools.Utilities.CommandLine
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Unrestricted:=True)> _
    Public NotInheritable Class CommandLineHelper

        ''' <summary>
        ''' Matches the signature of StreamReader.ReadToEnd so that each stream read can be started
        ''' with BeginInvoke.
        ''' </summary>
        Private Delegate Function StringDelegate() As String

        Private Sub New()
            'Not creatable - static class only...
        End Sub

        Public Shared Function Run(ByVal fileName As String, ByVal arguments As String, ByRef errorMessage As String) As String
            errorMessage = ""

            Using cmdProcess As New Process

                With cmdProcess.StartInfo
                    .FileName = fileName
                    .Arguments = arguments
                    ' Redirecting the streams requires UseShellExecute to be False.
                    .UseShellExecute = False
                    .CreateNoWindow = True

                    .RedirectStandardOutput = True
                    .RedirectStandardError = True
                End With

                ' Start returns False when no new process resource was started, which is reported
                ' as a CommandLineException.
                If cmdProcess.Start Then
                    Dim output As String = ReadProcessOutput(cmdProcess, errorMessage, fileName)

                    Return output
                Else
                    Throw New CommandLineException(String.Format("Could not start command line process: {0}", fileName))
                End If
            End Using
        End Function

        Private Shared Function ReadProcessOutput(ByVal cmdLineProcess As Process, ByRef errorMessage As String, ByVal fileName As String) As String

            ' Create the AsyncCallbacks BEFORE calling BeginInvoke on the operation 
            ' so that you get any callbacks. 
            Dim readStandardOutputString As New StringDelegate(AddressOf cmdLineProcess.StandardOutput.ReadToEnd)
            Dim readStandardErrorString As New StringDelegate(AddressOf cmdLineProcess.StandardError.ReadToEnd)

            ' Both reads start before any waiting, because draining one stream to its end first
            ' could deadlock if the child blocks writing to the other.
            Dim readOutputResult As IAsyncResult = readStandardOutputString.BeginInvoke(Nothing, Nothing)
            Dim readErrorResult As IAsyncResult = readStandardErrorString.BeginInvoke(Nothing, Nothing)

            'Wait for reads to complete...
            Dim output As String

            ' WaitHandle.WaitAll on several handles is not supported on an STA thread, so this
            ' branch polls both results every 10 ms instead.
            If Threading.Thread.CurrentThread.GetApartmentState = Threading.ApartmentState.STA Then
                'Apparently Join() is not supported on STA threads, so let's do a spin lock:
                While Not (readOutputResult.IsCompleted AndAlso _
                           readErrorResult.IsCompleted)
                    Threading.Thread.Sleep(10)
                End While
            Else
                Dim waitHandles(1) As Threading.WaitHandle
                waitHandles(0) = readOutputResult.AsyncWaitHandle
                waitHandles(1) = readErrorResult.AsyncWaitHandle
                If Not Threading.WaitHandle.WaitAll(waitHandles) Then
                    Throw New CommandLineException(String.Format("Command line aborted: {0}", fileName))
                End If
            End If

            ' Now that we are done waiting...
            output = readStandardOutputString.EndInvoke(readOutputResult)
            errorMessage = readStandardErrorString.EndInvoke(readErrorResult)

            ' Both streams reaching their end does not guarantee the process has exited, so it is
            ' waited on before the Using block disposes it.
            If Not cmdLineProcess.HasExited Then
                cmdLineProcess.WaitForExit()
            End If

            Return output
        End Function

        Public Shared Function Run(ByVal fileName As String, ByVal arguments As String) As String
            Dim errorMessage As String = String.Empty
            Dim output As String = Run(fileName, arguments, errorMessage)

            ' Any standard error text, even a warning from a program that otherwise succeeded,
            ' becomes the exception message, and the output is discarded.
            If errorMessage.Length > 0 Then
                Throw New CommandLineException(errorMessage)
            Else
                Return output
            End If
        End Function

        Public Shared Function Run(ByVal fileName As String) As String
            Return Run(fileName, "")
        End Function

    End Class
End Namespace
