' Stand-in for the outside programs and servers of autoEPG and autoMXF, which can't be had here.
' One program plays every part, chosen by its arguments:
'   --output FILE [--config-file CONF] [--id ID] [--days N]   a guide grabber: writes an XMLTV file
'        for the ticked channels of the conf file (or one channel named after the source), N days;
'   --serve URL   the online translation service: GET URL?to=LANGUAGE&text=TEXT answers the text
'        translated word by word from words.tsv;
'   --register    points autoEPG's registry entries (App Paths, the LEDs driver, DigiGuide) at
'        this program, and copies it to where autoEPG looks for epgstream.net's downloader;
'   anything else (injectors, LEDs driver, power actions, processors): the call is recorded.
' Every call is recorded, one file a call, in the folder "calls" beside this program.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Namespace HostStub
    Module Program
        ' The folder of this program, from its own path: started by a path with backslashes (autoEPG's
        ' epgstream.net downloader), Mono can't give the AppDomain's base directory.
        Private ReadOnly Here As String = Path.GetDirectoryName(Path.GetFullPath(LocalPath(Environment.GetCommandLineArgs()(0))))

        Function Main(ByVal args As String()) As Integer
            Record(String.Join(" ", args))
            If args.Contains("--serve") Then
                Serve(Arg(args, "--serve"))
            ElseIf args.Contains("--register") Then
                Register()
            ElseIf args.Contains("--output") Then
                Grab(args)
            Else
                Console.WriteLine("recorded: " & String.Join(" ", args))
            End If
            Return 0
        End Function

        ''' <summary>Keeps the call in a file of its own in the calls folder, so that calls running at once don't mix.</summary>
        Private Sub Record(ByVal line As String)
            Dim folder As String = Path.Combine(Here, "calls")
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, DateTime.UtcNow.Ticks.ToString("D20") & "-" & Process.GetCurrentProcess().Id & ".txt"), line)
        End Sub

        Private Function Arg(ByVal args As String(), ByVal name As String) As String
            Dim i As Integer = Array.IndexOf(args, name)
            Return If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), Nothing)
        End Function

        ''' <summary>Paths as autoEPG writes them, with backslashes, work here too.</summary>
        Private Function LocalPath(ByVal windowsPath As String) As String
            Return windowsPath.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

#Region "Grabber"

        Private ReadOnly Slots As String() = {"Morning news", "Family movie", "Evening sport", "Night show"}

        ''' <summary>
        ''' The ticked channels of the conf file: "channel=ID", "channel ID NAME" and bare "ID NAME"
        ''' lines; lines starting with "#" or "channel!" and other "key=value" lines are not channels.
        ''' </summary>
        Private Function Channels(ByVal args As String()) As List(Of KeyValuePair(Of String, String))
            Dim found As New List(Of KeyValuePair(Of String, String))
            Dim conf As String = Arg(args, "--config-file")
            If conf IsNot Nothing AndAlso File.Exists(LocalPath(conf)) Then
                For Each raw As String In File.ReadAllLines(LocalPath(conf))
                    Dim line As String = raw.Trim()
                    If line = "" OrElse line.StartsWith("#") OrElse line.StartsWith("channel!") Then Continue For
                    If line.StartsWith("channel=") Then
                        found.Add(New KeyValuePair(Of String, String)(line.Substring(8), line.Substring(8)))
                        Continue For
                    End If
                    If line.Contains("=") Then Continue For
                    If line.StartsWith("channel ") Then line = line.Substring(8).Trim()
                    Dim parts As String() = line.Split(New Char() {" "c}, 2)
                    found.Add(New KeyValuePair(Of String, String)(parts(0), If(parts.Length > 1, parts(1), parts(0))))
                Next
            Else
                Dim source As String = Path.GetFileNameWithoutExtension(LocalPath(Arg(args, "--output")))
                Dim id As String = If(Arg(args, "--id"), "1")
                found.Add(New KeyValuePair(Of String, String)(source.ToLower & "." & id, source & " " & id))
            End If
            Return found
        End Function

        ''' <summary>Four programmes a day on each channel, from today on, written as XMLTV.</summary>
        Private Sub Grab(ByVal args As String())
            Dim days As Integer = Math.Max(1, CInt(Val(If(Arg(args, "--days"), "1"))))
            Dim list As List(Of KeyValuePair(Of String, String)) = Channels(args)
            Dim output As String = LocalPath(Arg(args, "--output"))
            Using w As XmlWriter = XmlWriter.Create(output, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("tv")
                w.WriteAttributeString("generator-info-name", "hoststub")
                For Each channel In list
                    w.WriteStartElement("channel")
                    w.WriteAttributeString("id", channel.Key)
                    w.WriteElementString("display-name", channel.Value)
                    w.WriteEndElement()
                Next
                For Each channel In list
                    For day As Integer = 0 To days - 1
                        For slot As Integer = 0 To Slots.Length - 1
                            Dim start As DateTime = Date.Today.AddDays(day).AddHours(6 * slot)
                            w.WriteStartElement("programme")
                            w.WriteAttributeString("start", start.ToString("yyyyMMddHHmmss") & " +0100")
                            w.WriteAttributeString("stop", start.AddHours(6).ToString("yyyyMMddHHmmss") & " +0100")
                            w.WriteAttributeString("channel", channel.Key)
                            w.WriteStartElement("title")
                            w.WriteAttributeString("lang", "en")
                            w.WriteString(Slots(slot))
                            w.WriteEndElement()
                            w.WriteElementString("desc", Slots(slot) & " on " & channel.Value)
                            w.WriteEndElement()
                        Next
                    Next
                    Console.WriteLine("grabbed " & channel.Value)
                Next
                w.WriteEndElement()
            End Using
        End Sub

#End Region

#Region "Translation service"

        ''' <summary>Each word found in the English column takes the word of the language's column; the others stay.</summary>
        Public Function Translate(ByVal text As String, ByVal language As String) As String
            Dim rows As String()() = File.ReadAllLines(Path.Combine(Here, "words.tsv"), Encoding.UTF8).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
            Dim column As Integer = Array.IndexOf(rows(0), language)
            If column < 0 Then Return text
            Dim words As String() = text.Split(" "c)
            For i As Integer = 0 To words.Length - 1
                Dim word As String = words(i)
                Dim row As String() = rows.Skip(1).FirstOrDefault(Function(r) String.Equals(r(0), word, StringComparison.OrdinalIgnoreCase))
                If row Is Nothing OrElse column >= row.Length OrElse row(column) = "" Then Continue For
                words(i) = If(Char.IsUpper(word(0)), Char.ToUpper(row(column)(0)) & row(column).Substring(1), row(column))
            Next
            Return String.Join(" ", words)
        End Function

        Private Sub Serve(ByVal prefix As String)
            Dim listener As New HttpListener()
            listener.Prefixes.Add(prefix.TrimEnd("/"c) & "/")
            listener.Start()
            Console.WriteLine("serving " & prefix)
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                Dim answer As Byte() = Encoding.UTF8.GetBytes(Translate(If(context.Request.QueryString("text"), ""), context.Request.QueryString("to")))
                context.Response.ContentType = "text/plain; charset=utf-8"
                context.Response.OutputStream.Write(answer, 0, answer.Length)
                context.Response.Close()
            Loop
        End Sub

#End Region

        ''' <summary>
        ''' The registry entries through which autoEPG finds its outside programs, all pointing here,
        ''' and this program copied to where autoEPG looks for epgstream.net's downloader.
        ''' </summary>
        Private Sub Register()
            Dim me_ As String = Path.Combine(Here, "hoststub.exe")
            For Each exe As String In {"xmltv.exe", "DigiGuide.exe", "XMLTVGUI.exe", "myTheatreEPG.exe", "DVBViewerEPG.exe", "KaZeR.exe", "bsEPG.exe", "shutdown.exe", "rundll32.exe"}
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\" & exe, "", me_)
            Next
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", "LEDSdriver", me_)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\DigiGuide TV Guide", "DisplayName", "DigiGuide TV Guide")
            Dim downloader As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, "epgStream.net", "xmltvDownload", "xmltvDownload.exe")
            Directory.CreateDirectory(Path.GetDirectoryName(downloader))
            File.Copy(me_, downloader, True)
            Console.WriteLine("registered " & me_)
        End Sub
    End Module
End Namespace
