Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports NorleVex.Tools.Utilities.CommandLine

Namespace autoMXF_WPF
    ''' <summary>
    ''' The run that the main window starts: the pre-processor, the XMLTV file and the channels file
    ''' read into TVChannel and TVProgramme objects, the MXF file that Media Center's loader takes,
    ''' then the post-processor. It uses no WPF type.
    ''' </summary>
    Public Class MxfRun
        ''' <summary>
        ''' The two paths below are opened as files by the reader and writer calls in ReadChannels,
        ''' ReadProgrammes and WriteMxf, so each must name a readable or writable file before Run is
        ''' called. A processor command is only used when its flag is True, and it must then be
        ''' non-Nothing because Replace is called on it.
        ''' </summary>
        Public Property UsePreProcessor As Boolean
        Public Property PreProcessorCommand As String
        Public Property InputXMLTVfile As String
        Public Property ChannelsXML As String
        Public Property ProviderString As String
        Public Property OutputMXFfile As String
        Public Property UsePostProcessor As Boolean
        Public Property PostProcessorCommand As String

        ''' <summary>Runs every step and returns what the processors printed.</summary>
        Public Function Run() As String
            Dim log As New Text.StringBuilder()
            ' The pre-processor finishes before either XML file is loaded, so it can rewrite the
            ' XMLTV file in place. The $INPUTFILE token is replaced case-sensitively with the
            ' XMLTV path.
            If UsePreProcessor Then log.Append(RunCommand(PreProcessorCommand.Replace("$INPUTFILE", InputXMLTVfile)))
            ' The channels are read first because ReadProgrammes keeps only programmes whose
            ' channel attribute matches one of them.
            Dim channels As List(Of TVChannel) = ReadChannels()
            Dim programmes As List(Of TVProgramme) = ReadProgrammes(channels)
            WriteMxf(channels, programmes)
            ' The programme count is taken after ReadProgrammes has dropped the open-ended last
            ' programmes.
            log.AppendLine(String.Format("{0} channels, {1} programmes written to {2}", channels.Count, programmes.Count, OutputMXFfile))
            ' The post-processor starts only after WriteMxf's Using block has closed the writer,
            ' so it sees a complete MXF file.
            If UsePostProcessor Then log.Append(RunCommand(PostProcessorCommand.Replace("$OUTPUTFILE", OutputMXFfile)))
            Return log.ToString()
        End Function

        ''' <summary>The first word (or quoted text) is the program, the rest its arguments.</summary>
        Private Shared Function RunCommand(ByVal command As String) As String
            command = command.Trim()
            ' A quoted program ends just after its closing quote; otherwise it ends at the first
            ' space. For "a b.exe" -x, the closing quote is at index 8, so split is 9, the program
            ' is a b.exe and the arguments are -x.
            Dim split As Integer = If(command.StartsWith(""""), command.IndexOf(""""c, 1) + 1, command.IndexOf(" "c))
            ' No space gives IndexOf -1, and an unclosed quote gives -1 + 1 = 0. In both cases the
            ' whole command becomes the program with no arguments, and Trim then strips a leading
            ' quote.
            If split <= 0 Then split = command.Length
            Dim errorMessage As String = ""
            Dim output As String = CommandLineHelper.Run(command.Substring(0, split).Trim(""""c), command.Substring(split).Trim(), errorMessage)
            ' errorMessage starts as "", so the concatenation never meets Nothing unless the
            ' helper sets it.
            Return output & errorMessage
        End Function

        ''' <summary>The channels file as autoEPG writes it: Channel elements with id, cid (the XMLTV id), name and logo.</summary>
        Friend Function ReadChannels() As List(Of TVChannel)
            Dim channels As New List(Of TVChannel)
            Dim doc As New XmlDocument()
            doc.Load(ChannelsXML)
            For Each node As XmlElement In doc.SelectNodes("/Channels/Channel")
                ' GetAttribute returns "" for a missing attribute, so a channel without cid is
                ' skipped here. Nothing in the XMLTV file could be matched to it.
                If node.GetAttribute("cid") = "" Then Continue For
                ' CInt throws for a missing or non-numeric id, and that exception ends the whole
                ' run.
                Dim channel As New TVChannel(CInt(node.GetAttribute("id")), node.GetAttribute("name"), node.GetAttribute("cid"))
                ' A missing logo stays "", which WriteMxf treats as no logo for both the
                ' GuideImage list and the Service logoImage.
                channel.logoURL = node.GetAttribute("logo")
                channels.Add(channel)
            Next
            Return channels
        End Function

        ''' <summary>
        ''' The programmes of the channels that the channels file lists, matched on the XMLTV id. A
        ''' programme without stop ends where its channel's next programme starts; a channel's last
        ''' programme without stop is left out.
        ''' </summary>
        Friend Function ReadProgrammes(ByVal channels As List(Of TVChannel)) As List(Of TVProgramme)
            Dim programmes As New List(Of TVProgramme)
            Dim withoutStop As New List(Of TVProgramme)
            Dim doc As New XmlDocument()
            ' XmlReaderSettings defaults to DtdProcessing.Prohibit, which throws on a DOCTYPE.
            ' Ignore lets XMLTV files that declare a DTD load without processing it.
            Using reader As XmlReader = XmlReader.Create(InputXMLTVfile, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore})
                doc.Load(reader)
            End Using
            For Each node As XmlElement In doc.SelectNodes("/tv/programme")
                ' The comparison ignores case. The first channel that matches wins, so duplicate
                ' entries in the channels file get no programmes after the first.
                Dim channel As TVChannel = channels.FirstOrDefault(Function(c) String.Equals(c.searchString_, node.GetAttribute("channel"), StringComparison.OrdinalIgnoreCase))
                If channel Is Nothing Then Continue For
                ' Ids run 1, 2, 3 in document order, though removals below can leave gaps. The
                ' second value uses only the start text before its first space, so the offset is
                ' dropped.
                Dim programme As New TVProgramme(programmes.Count + 1, channel.callsign() & "!" & node.GetAttribute("start").Split(" "c)(0))
                programme.channel = channel.id()
                ' The ?. operator yields Nothing when the child element is missing. Element then
                ' leaves that attribute out of the MXF.
                programme.title = node.SelectSingleNode("title")?.InnerText
                programme.description = node.SelectSingleNode("desc")?.InnerText
                programme.rating = node.SelectSingleNode("rating/value")?.InnerText
                programme.startTime = XmltvTime(node.GetAttribute("start"))
                ' A programme without stop is still added to the list, so its start can end an
                ' earlier open programme.
                If node.GetAttribute("stop") = "" Then withoutStop.Add(programme) Else programme.stopTime = XmltvTime(node.GetAttribute("stop"))
                programmes.Add(programme)
            Next
            For Each programme As TVProgramme In withoutStop
                ' Only strictly later starts on the same channel count. For example, a programme
                ' starting at 18:00 followed by one at 19:00 gets stopTime 19:00.
                Dim following As TVProgramme = programmes.Where(Function(p) p.channel = programme.channel AndAlso p.startTime > programme.startTime).OrderBy(Function(p) p.startTime).FirstOrDefault()
                ' Removals happen in document order. If a channel's last open programme comes
                ' earlier in the file than another open programme, it is removed before that one
                ' looks for a following start.
                If following Is Nothing Then programmes.Remove(programme) Else programme.stopTime = following.startTime
            Next
            Return programmes
        End Function

        ''' <summary>An XMLTV time ("yyyyMMddHHmmss +hhmm") in UTC; without an offset it is taken as UTC.</summary>
        Public Shared Function XmltvTime(ByVal value As String) As DateTime
            Dim parts As String() = value.Trim().Split(" "c)
            ' The digits are padded or cut to 14, so a value with minutes only gets 00 seconds.
            Dim time As DateTime = DateTime.ParseExact(parts(0).PadRight(14, "0"c).Substring(0, 14), "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
            If parts.Length > 1 Then
                ' The offset text must have a sign and four digits; for example, +0130 gives 1 ×
                ' 60 + 30 = 90 minutes.
                Dim offset As Integer = Integer.Parse(parts(1).Substring(1, 2)) * 60 + Integer.Parse(parts(1).Substring(3, 2))
                ' A positive offset is subtracted to reach UTC, so 18:00 +0130 becomes 16:30,
                ' while a negative offset is added.
                time = time.AddMinutes(If(parts(1).StartsWith("-"), offset, -offset))
            End If
            Return DateTime.SpecifyKind(time, DateTimeKind.Utc)
        End Function

        Private Sub WriteMxf(ByVal channels As List(Of TVChannel), ByVal programmes As List(Of TVProgramme))
            Using w As XmlWriter = XmlWriter.Create(OutputMXFfile, New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("MXF")
                w.WriteAttributeString("version", "1.0")
                ' The Assembly declarations are written before any data, and they list every
                ' element type the file then uses.
                WriteAssembly(w, "mcepg", "Microsoft.MediaCenter.Guide", {"Lineup", "Channel", "Service", "ScheduleEntry", "Program", "Affiliate", "GuideImage"})
                WriteAssembly(w, "mcstore", "Microsoft.MediaCenter.Store", {"Provider", "UId"})
                w.WriteStartElement("Providers")
                Element(w, "Provider", "id", "provider1", "name", ProviderString, "displayName", ProviderString, "copyright", "")
                w.WriteEndElement()
                w.WriteStartElement("With")
                w.WriteAttributeString("provider", "provider1")
                w.WriteStartElement("GuideImages")
                ' This filter must match the logoImage condition on Services, because each Service
                ' refers to a GuideImage by the same logoID().
                For Each c As TVChannel In channels.Where(Function(ch) ch.logoURL <> "")
                    Element(w, "GuideImage", "id", c.logoID(), "uid", c.logoUID(), "imageUrl", c.logoURL)
                Next
                w.WriteEndElement()
                w.WriteStartElement("Affiliates")
                Element(w, "Affiliate", "name", ProviderString, "uid", New TVChannel(0, "", "").affiliate())
                w.WriteEndElement()
                w.WriteStartElement("Services")
                For Each c As TVChannel In channels
                    ' A Nothing logoImage is dropped by Element, so channels without a logo get no
                    ' logoImage attribute.
                    Element(w, "Service", "id", c.id(), "uid", c.uid(), "name", c.name_, "callSign", c.callsign(), "affiliate", c.affiliate(), "logoImage", If(c.logoURL <> "", c.logoID(), Nothing))
                Next
                w.WriteEndElement()
                w.WriteStartElement("Programs")
                For Each p As TVProgramme In programmes
                    ' Boolean.ToString gives True or False, so it is lowercased to the XML boolean
                    ' form.
                    Element(w, "Program", "id", p.id.ToString, "uid", p.uid, "title", p.title, "description", p.description, "isSeries", p.isSeries.ToString.ToLower)
                Next
                w.WriteEndElement()
                ' Each channel gets one ScheduleEntries block, which is empty if the channel has
                ' no programmes. The filter works because ReadProgrammes set programme.channel
                ' from the same channel.id().
                For Each c As TVChannel In channels
                    Dim service As String = c.id()
                    w.WriteStartElement("ScheduleEntries")
                    w.WriteAttributeString("service", service)
                    For Each p As TVProgramme In programmes.Where(Function(pr) pr.channel = service).OrderBy(Function(pr) pr.startTime)
                        ' The startTime is the UTC value from XmltvTime, written without a zone
                        ' suffix.
                        Element(w, "ScheduleEntry", "program", p.id.ToString, "startTime", p.startTime.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture), "duration", p.duration())
                    Next
                    w.WriteEndElement()
                Next
                w.WriteStartElement("Lineups")
                w.WriteStartElement("Lineup")
                w.WriteAttributeString("id", "l1")
                w.WriteAttributeString("uid", "!Lineup!" & ProviderString)
                w.WriteAttributeString("name", ProviderString)
                w.WriteAttributeString("primaryProvider", "!MCLineup!MainLineup")
                w.WriteStartElement("channels")
                For Each c As TVChannel In channels
                    Element(w, "Channel", "uid", c.channelUID(), "lineup", "l1", "service", c.id(), "number", c.id_.ToString)
                Next
                ' The closing calls end, in this order, channels, Lineup, Lineups, With and MXF.
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
        End Sub

        Private Shared Sub WriteAssembly(ByVal w As XmlWriter, ByVal name As String, ByVal namespaceName As String, ByVal types As String())
            w.WriteStartElement("Assembly")
            w.WriteAttributeString("name", name)
            ' Both assemblies are declared with the same fixed version.
            w.WriteAttributeString("version", "6.0.6000.0")
            w.WriteStartElement("NameSpace")
            w.WriteAttributeString("name", namespaceName)
            For Each t As String In types
                Element(w, "Type", "name", t)
            Next
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

        ''' <summary>An empty element with the attributes given as name, value pairs; a Nothing value is left out.</summary>
        Private Shared Sub Element(ByVal w As XmlWriter, ByVal name As String, ByVal ParamArray attributes As String())
            w.WriteStartElement(name)
            ' The loop steps over name and value pairs up to Length - 2. With an odd count, such
            ' as ("id", "x", "name"), only i = 0 runs and the trailing name is ignored.
            For i As Integer = 0 To attributes.Length - 2 Step 2
                ' Only Nothing is skipped; an empty string is still written as an empty attribute.
                If attributes(i + 1) IsNot Nothing Then w.WriteAttributeString(attributes(i), attributes(i + 1))
            Next
            w.WriteEndElement()
        End Sub
    End Class
End Namespace
