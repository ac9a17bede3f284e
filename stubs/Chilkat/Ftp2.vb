' Stand-in for Chilkat.Ftp2, over the framework's FTP client (FtpWebRequest). Hostname may carry a
' port ("host:2121").
Imports System.IO
Imports System.Net

Namespace Chilkat
    Public Class Ftp2
        Private m_Connected As Boolean
        Private m_Dir As String = ""

        Public Property Hostname As String
        Public Property Username As String
        Public Property Password As String
        Public Property LastErrorText As String = ""

        ''' <summary>
        ''' unlockCode is ignored: the result comes only from Licence.Check, whereas Chilkat's
        ''' UnlockComponent checks the code it is given.
        ''' </summary>
        Public Function UnlockComponent(unlockCode As String) As Boolean
            Return Licence.Check(LastErrorText)
        End Function

        Private Function Request(remotePath As String, method As String) As FtpWebRequest
            Dim req As FtpWebRequest = DirectCast(WebRequest.Create("ftp://" & Hostname & "/" & m_Dir & remotePath), FtpWebRequest)
            req.Method = method
            req.Credentials = New NetworkCredential(Username, Password)
            req.UsePassive = True
            req.KeepAlive = False
            Return req
        End Function

        ''' <summary>Runs one request; on failure keeps its message and returns False.</summary>
        Private Function Run(remotePath As String, method As String, Optional body As Action(Of FtpWebRequest) = Nothing, Optional reply As Action(Of FtpWebResponse) = Nothing) As Boolean
            If Not Licence.Check(LastErrorText) Then Return False
            Try
                Dim req As FtpWebRequest = Request(remotePath, method)
                If body IsNot Nothing Then body(req)
                Using res As FtpWebResponse = DirectCast(req.GetResponse(), FtpWebResponse)
                    If reply IsNot Nothing Then reply(res)
                End Using
                Return True
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is UriFormatException
                LastErrorText = method & " " & remotePath & ": " & ex.Message
                Return False
            End Try
        End Function

        ''' <summary>Logs in by listing the login folder.</summary>
        Public Function Connect() As Boolean
            m_Dir = ""
            ' No session stays open: Connect only lists the login folder and each call sends its
            ' own request with the credentials, unlike Chilkat's Ftp2, which keeps one logged-in
            ' connection until Disconnect.
            m_Connected = Run("", WebRequestMethods.Ftp.ListDirectory, reply:=Sub(r) r.GetResponseStream().CopyTo(Stream.Null))
            Return m_Connected
        End Function

        Public Function Disconnect() As Boolean
            m_Connected = False
            m_Dir = ""
            Return True
        End Function

        Public Function ChangeRemoteDir(dirPath As String) As Boolean
            Dim previous As String = m_Dir
            ' The folder is only appended to a path prefix and checked by a listing, not entered
            ' with a CWD command as in Chilkat.
            m_Dir &= dirPath.Trim("/"c) & "/"
            If Run("", WebRequestMethods.Ftp.ListDirectory, reply:=Sub(r) r.GetResponseStream().CopyTo(Stream.Null)) Then Return True
            m_Dir = previous
            Return False
        End Function

        Public Function PutFile(localPath As String, remotePath As String) As Boolean
            If Not File.Exists(localPath) Then
                LastErrorText = "PutFile: no such file: " & localPath
                Return False
            End If
            Return Run(remotePath, WebRequestMethods.Ftp.UploadFile, body:=Sub(req)
                                                                              Using s As Stream = req.GetRequestStream(), f As FileStream = File.OpenRead(localPath)
                                                                                  f.CopyTo(s)
                                                                              End Using
                                                                          End Sub)
        End Function

        Public Function GetFile(remotePath As String, localPath As String) As Boolean
            Return Run(remotePath, WebRequestMethods.Ftp.DownloadFile, reply:=Sub(r)
                                                                                  Using f As FileStream = File.Create(localPath)
                                                                                      r.GetResponseStream().CopyTo(f)
                                                                                  End Using
                                                                              End Sub)
        End Function

        ''' <summary>The size of the remote file, read from the folder's listing ("ls -l" form), or -1 when it is not there.</summary>
        Public Function GetSizeByName(remotePath As String) As Long
            Dim size As Long = -1
            Run("", WebRequestMethods.Ftp.ListDirectoryDetails, reply:=Sub(r)
                                                                           Using reader As New StreamReader(r.GetResponseStream())
                                                                               For Each line As String In reader.ReadToEnd().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                                                                                   Dim fields As String() = line.Split({" "c}, 9, StringSplitOptions.RemoveEmptyEntries)
                                                                                   If fields.Length = 9 AndAlso fields(8) = remotePath Then size = Long.Parse(fields(4))
                                                                               Next
                                                                           End Using
                                                                       End Sub)
            Return size
        End Function
    End Class
End Namespace
