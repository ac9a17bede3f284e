' Stand-in for Chilkat.Zip, over System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace Chilkat
    Public Class Zip
        Private m_Path As String
        Private ReadOnly m_Files As New List(Of String)

        Public Property LastErrorText As String = ""

        ''' <summary>
        ''' The unlock code is ignored here and the answer comes from Licence.Unlocked alone,
        ''' whereas Chilkat checks the code it is given.
        ''' </summary>
        Public Function UnlockComponent(unlockCode As String) As Boolean
            Return Licence.Check(LastErrorText)
        End Function

        ''' <summary>Starts a new archive that WriteZipAndClose writes to the path.</summary>
        Public Function NewZip(zipPath As String) As Boolean
            m_Path = zipPath
            m_Files.Clear()
            Return True
        End Function

        ''' <summary>Adds the files that the pattern names, each under its own file name.</summary>
        Public Function AppendFiles(filePattern As String, recurse As Boolean) As Boolean
            Dim folder As String = Path.GetDirectoryName(filePattern)
            If Not Directory.Exists(folder) Then
                LastErrorText = "AppendFiles: no such folder: " & folder
                Return False
            End If
            m_Files.AddRange(Directory.GetFiles(folder, Path.GetFileName(filePattern), If(recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)))
            Return True
        End Function

        Public Function WriteZipAndClose() As Boolean
            If Not Licence.Check(LastErrorText) Then Return False
            Try
                If File.Exists(m_Path) Then File.Delete(m_Path)
                Using archive As ZipArchive = ZipFile.Open(m_Path, ZipArchiveMode.Create)
                    For Each name As String In m_Files
                        archive.CreateEntryFromFile(name, Path.GetFileName(name))
                    Next
                End Using
                Return True
            Catch ex As IOException
                LastErrorText = ex.Message
                Return False
            End Try
        End Function

        Public Function OpenZip(zipPath As String) As Boolean
            If Not File.Exists(zipPath) Then
                LastErrorText = "OpenZip: no such file: " & zipPath
                Return False
            End If
            m_Path = zipPath
            Return True
        End Function

        ''' <summary>Extracts every entry into the folder, overwriting; returns the count, or -1.</summary>
        Public Function Unzip(directoryPath As String) As Integer
            If Not Licence.Check(LastErrorText) OrElse m_Path Is Nothing Then Return -1
            Dim count As Integer
            Directory.CreateDirectory(directoryPath)
            Using archive As ZipArchive = ZipFile.OpenRead(m_Path)
                For Each entry As ZipArchiveEntry In archive.Entries
                    ' Each entry goes to the joined path without its subfolders being made first,
                    ' and any exception escapes the method, whereas Chilkat's Unzip creates
                    ' subfolders as needed and reports failure as -1.
                    entry.ExtractToFile(Path.Combine(directoryPath, entry.FullName), True)
                    count += 1
                Next
            End Using
            Return count
        End Function
    End Class
End Namespace
