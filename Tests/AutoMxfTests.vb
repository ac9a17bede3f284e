Imports autoMXF_WPF
Imports NorleVex.Tools.Utilities.CommandLine
Imports Xunit

''' <summary>
''' Checks MxfRun, which turns an XMLTV guide and a Channels.xml mapping into an MXF file, and it
''' checks the CommandLineHelper.Run overloads. Each MXF test makes its own temporary folder and
''' writes a two-channel guide with Harness.WriteGuide plus a mapping. It then runs the conversion,
''' reads the MXF back and deletes the folder in Finally. Only mapped channels reach the MXF, so the
''' guide's channel A2 never appears.
''' </summary>
Public Class AutoMxfTests
    ''' <summary>
    ''' The run reads the XMLTV and channels files and writes services, channels, programmes and
    ''' schedule entries that match them, with the processors run through CommandLineHelper.Run.
    ''' </summary>
    <Fact>
    Public Sub RunWritesTheMxfOfTheGuideBetweenTheProcessors()
        ' The N format gives the GUID as 32 hex digits without hyphens, so each run gets a folder
        ' of its own.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mxf" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Harness.WriteGuide(Path.Combine(folder, "guide.xml"), "A")
            ' Mapping entry 0 ties guide channel A1 to a name, logo and HD flag; entry 1 has an
            ' empty cid, and the Single call below shows it yields no Service.
            File.WriteAllText(Path.Combine(folder, "Channels.xml"), "<?xml version=""1.0""?><Channels><Channel id=""0"" cid=""A1"" name=""A One"" logo=""http://localhost/a1.png"" HD=""True"" CAT="""" /><Channel id=""1"" cid="""" name="""" logo="""" HD=""False"" CAT="""" /></Channels>")
            ' The $INPUTFILE and $OUTPUTFILE tokens are replaced by the guide and MXF paths, as
            ' the recorded lines asserted below show; the quotes keep a HostStub path with spaces
            ' as one argument.
            Dim run As New MxfRun With {
                .UsePreProcessor = True, .PreProcessorCommand = """" & Harness.HostStub & """ pre $INPUTFILE",
                .InputXMLTVfile = Path.Combine(folder, "guide.xml"), .ChannelsXML = Path.Combine(folder, "Channels.xml"),
                .ProviderString = "XMLTVNZ", .OutputMXFfile = Path.Combine(folder, "guide.mxf"),
                .UsePostProcessor = True, .PostProcessorCommand = """" & Harness.HostStub & """ post $OUTPUTFILE"}
            Dim log As String = run.Run()
            Assert.Contains("recorded: pre " & Path.Combine(folder, "guide.xml"), log)
            Assert.Contains("recorded: post " & Path.Combine(folder, "guide.mxf"), log)
            Dim mxf = XDocument.Load(Path.Combine(folder, "guide.mxf")).Root.Element("With")
            Dim service = mxf.Element("Services").Elements("Service").Single()
            Assert.Equal({"s0", "!Service!A1", "A One", "i0"}, {service.@id, service.@uid, service.@name, service.@logoImage})
            Assert.Equal("http://localhost/a1.png", mxf.Element("GuideImages").Element("GuideImage").@imageUrl)
            ' Only A1's three programmes appear, in guide order; the repeated Morning news gets a
            ' Program of its own each time.
            Assert.Equal({"Morning news", "Evening sport", "Morning news"}, mxf.Element("Programs").Elements("Program").Select(Function(p) p.@title).ToArray())
            Dim entries = mxf.Elements("ScheduleEntries").Single(Function(s) s.@service = "s0").Elements("ScheduleEntry").ToArray()
            Assert.Equal(3, entries.Length)
            ' The guide's 08:00 at +0100 is written as 07:00, the same instant in UTC.
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd") & "T07:00:00", entries(0).@startTime)
            ' Durations are in seconds: 08:00 to 09:00 gives 3600, and 20:00 to 21:30 gives 5400.
            Assert.Equal({"3600", "5400", "3600"}, entries.Select(Function(e) e.@duration).ToArray())
            Assert.Equal("!Channel!!0", mxf.Element("Lineups").Element("Lineup").Element("channels").Element("Channel").@uid)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>A programme without stop ends where its channel's next one starts; the channel's last one without stop is left out.</summary>
    <Fact>
    Public Sub ProgrammeWithoutStopEndsAtTheNextOrIsLeftOut()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mxf" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Harness.WriteGuide(Path.Combine(folder, "guide.xml"), "A")
            Dim tomorrow As String = Date.Today.AddDays(1).ToString("yyyyMMdd")
            ' Drops the stop of today's 20:00 programme and of tomorrow's 08:00 one; the search
            ' strings must match WriteGuide's date format and +0100 offset exactly or nothing is
            ' removed.
            File.WriteAllText(Path.Combine(folder, "guide.xml"), File.ReadAllText(Path.Combine(folder, "guide.xml")).Replace(" stop=""" & Date.Today.ToString("yyyyMMdd") & "213000 +0100""", "").Replace(" stop=""" & tomorrow & "090000 +0100""", ""))
            File.WriteAllText(Path.Combine(folder, "Channels.xml"), "<?xml version=""1.0""?><Channels><Channel id=""0"" cid=""A1"" name=""A One"" logo="""" HD=""False"" CAT="""" /></Channels>")
            Dim run As New MxfRun With {.InputXMLTVfile = Path.Combine(folder, "guide.xml"), .ChannelsXML = Path.Combine(folder, "Channels.xml"), .ProviderString = "XMLTVNZ", .OutputMXFfile = Path.Combine(folder, "guide.mxf")}
            run.Run()
            Dim entries = XDocument.Load(Path.Combine(folder, "guide.mxf")).Root.Element("With").Element("ScheduleEntries").Elements("ScheduleEntry").ToArray()
            ' 08:00 to 09:00 keeps its stop, giving 3600; 20:00 has none and runs to tomorrow's
            ' 08:00, 12 hours or 43200; tomorrow's 08:00 is the channel's last and has none, so
            ' there is no third entry.
            Assert.Equal({"3600", "43200"}, entries.Select(Function(e) e.@duration).ToArray())
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>The page that App.xaml names as StartupUri is compiled into autoMXF.g.resources under that name, where WPF looks for it.</summary>
    <Fact>
    Public Sub StartupPageIsInTheBuiltResources()
        Dim app As String = Path.Combine(Harness.Dir, "..", "..", "..", "..", "002_autoMXFWPF", "src", "autoMXF_WPF", "App.xaml")
        ' Compiled XAML is kept as BAML under a lowercased name, so the StartupUri is lowercased
        ' before its extension is swapped, which also catches an upper-case .XAML.
        Dim page As String = XDocument.Load(app).Root.@StartupUri.ToLowerInvariant().Replace(".xaml", ".baml")
        Dim names As New List(Of String)
        Using stream = GetType(MxfRun).Assembly.GetManifestResourceStream("autoMXF.g.resources"), reader As New Resources.ResourceReader(stream)
            Dim entry = reader.GetEnumerator()
            While entry.MoveNext()
                names.Add(CStr(entry.Key))
            End While
        End Using
        Assert.Contains(page, names)
    End Sub

    ''' <summary>The overload without an error message throws what the command wrote to standard error; the others return it.</summary>
    <Fact>
    Public Sub RunThrowsOnStandardErrorOnlyWhereItHasNoErrorMessage()
        Dim errorMessage As String = Nothing
        ' The shell writes out to standard output and oops to standard error; this overload
        ' returns only the first, with echo's LF ending, and hands the second back through
        ' errorMessage.
        Assert.Equal("out" & vbLf, CommandLineHelper.Run("/bin/sh", "-c ""echo out; echo oops >&2""", errorMessage))
        Assert.Equal("oops" & vbLf, errorMessage)
        Dim thrown = Assert.Throws(Of CommandLineException)(Function() CommandLineHelper.Run("/bin/sh", "-c ""echo oops >&2"""))
        Assert.Equal("oops" & vbLf, thrown.Message)
        ' With nothing on standard error, the overload without errorMessage returns normally.
        Assert.Equal("fine" & vbLf, CommandLineHelper.Run("/bin/sh", "-c ""echo fine"""))
    End Sub
End Class
