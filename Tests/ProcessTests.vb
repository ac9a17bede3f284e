Imports DevComponents.DotNetBar
Imports Xunit

''' <summary>
''' Collection("ui") puts these tests with the others that start the form, so xUnit runs them one
''' after another.
''' </summary>
<Collection("ui")>
Public Class ProcessTests
    Public Sub New()
        Harness.Clean()
        Harness.RegisterStub()
    End Sub

    ''' <summary>
    ''' Loads a processed guide, e.g. Guide("XMLTV", "A") reads XMLTV\A.xml under Harness.Dir.
    ''' </summary>
    Private Shared Function Guide(ByVal folder As String, ByVal name As String) As XDocument
        Return XDocument.Load(Path.Combine(Harness.Dir, folder, name & ".xml"))
    End Function

    ''' <summary>
    ''' Proceed takes both files into XMLTV\, translates the ticked one through the online service,
    ''' applies the channels' category and HD, shifts the stored time and removes descriptions, one
    ''' progress step each; the unticked file keeps its titles.
    ''' </summary>
    <Fact>
    Public Sub ProceedTranslatesTheTickedFileAndAppliesEachStep()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "B.xml"), "B")
        ' A1 is the only channel listed, with HD True and CAT Sport; the checks below expect these
        ' on A's first programme and no category on its last.
        File.WriteAllText(Path.Combine(Harness.Dir, "EPG", "MCE.xml"), "<?xml version=""1.0""?><Channels><Channel id=""0"" cid=""A1"" name=""A One"" logo="""" HD=""True"" CAT=""Sport"" /></Channels>")
        Harness.SetValue("onLine", "1")
        Harness.SetValue("translateTO", "German")
        Harness.SetValue("collorCat", "1")
        Harness.SetValue("removeDESC", "1")
        ' The timeShift of 4 is set for file A alone; A's start offsets are then expected as +0200
        ' while B's stay +0100.
        Harness.SetValue("A", "4", "timeShift")
        ' The translation service runs under mono; reading its first output line blocks until it
        ' writes, so the grab starts only once it is up.
        Dim service As Process = Process.Start(New ProcessStartInfo("mono", """" & Harness.HostStub & """ --serve http://localhost:8088/translate") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            service.StandardOutput.ReadLine()
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           Dim files = form.Get(Of CheckedListBox)("XMLfiles")
                           files.Items.Add("A", True)
                           files.Items.Add("B", False)
                           ' Maximum 20 leaves room above the six expected steps.
                           form.Get(Of ProgressBarItem)("postoprog").Maximum = 20
                           form.Call("ButtonItem1_Click", form, EventArgs.Empty)
                           ' 1 translated, 2 categorised, 1 shifted, 2 without descriptions: taking the files in is the grab's step.
                           Assert.Equal(6, form.Get(Of ProgressBarItem)("postoprog").Value)
                           ' TextBox5 is expected to show the last title translated, A's fourth.
                           Assert.Equal("Familie Film", form.Get(Of TextBox)("TextBox5").Text)
                       End Sub)
        Finally
            ' Killed in Finally so a failing assertion does not leave the service holding port
            ' 8088.
            service.Kill()
        End Try
        Dim a = Guide("XMLTV", "A")
        Assert.Equal({"Morgen Nachrichten", "Abend Sport", "Morgen Nachrichten", "Familie Film"}, a.Root.Elements("programme").Select(Function(p) p.Element("title").Value).ToArray())
        Dim first = a.Root.Elements("programme").First()
        Assert.Equal("Sport", first.Element("category").Value)
        Assert.Equal("HDTV", first.Element("video").Element("quality").Value)
        Assert.Empty(a.Root.Elements("programme").Last().Elements("category"))
        Assert.EndsWith("+0200", first.@start)
        Assert.Empty(a.Descendants("desc"))
        Dim b = Guide("XMLTV", "B")
        Assert.Equal("Morning news", b.Root.Element("programme").Element("title").Value)
        Assert.EndsWith("+0100", b.Root.Element("programme").@start)
        Assert.Empty(b.Descendants("desc"))
        ' The online answers are also written to the offline base as original, tab, translation,
        ' the same form the next test seeds.
        Assert.Contains("Morning news" & vbTab & "Morgen Nachrichten", File.ReadAllText(Path.Combine(Harness.Dir, "conf", "baseGerman.txt")))
    End Sub

    ''' <summary>Local translation answers from the offline base alone; the base is emptied when baseDays days, not runs, have passed.</summary>
    <Fact>
    Public Sub OfflineBaseTranslatesAndIsReloadedWhenItsDaysRunOut()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        ' Only Morning news is in the base, so Evening sport must come back untranslated.
        File.WriteAllText(Path.Combine(Harness.Dir, "conf", "baseGerman.txt"), "Morning news" & vbTab & "Frühnachrichten" & vbNewLine)
        Harness.SetValue("offLine", "1")
        Harness.SetValue("translateTO", "German")
        Harness.SetValue("cleanBase", "1")
        Harness.SetValue("baseDays", "2")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("XMLfiles").Items.Add("A", True)
                       form.Call("Process_all")
                       ' TextBox10 shows the baseDays setting of 2.
                       Assert.Equal("2", form.Get(Of TextBox)("TextBox10").Text)
                   End Sub)
        Assert.Equal({"Frühnachrichten", "Evening sport"}, Guide("XMLTV", "A").Root.Elements("programme").Take(2).Select(Function(p) p.Element("title").Value).ToArray())
        Assert.Equal("1", Harness.GetValue("baseDaysDay"))
        ' A second run on the same day keeps both the base and the count at 1: the limit counts
        ' days, not runs.
        Harness.Ui(Sub() form.Call("Process_all"))
        Assert.True(File.Exists(Path.Combine(Harness.Dir, "conf", "baseGerman.txt")))
        Assert.Equal("1", Harness.GetValue("baseDaysDay"))
        ' With the stored date moved to yesterday the next run counts a second day, reaching
        ' baseDays 2, so the base file is deleted and the counter restarts at 0.
        Harness.SetValue("baseDaysDate", Date.Today.AddDays(-1).ToString("yyyyMMdd"))
        Harness.Ui(Sub() form.Call("Process_all"))
        Assert.False(File.Exists(Path.Combine(Harness.Dir, "conf", "baseGerman.txt")))
        Assert.Equal("0", Harness.GetValue("baseDaysDay"))
    End Sub

    ''' <summary>Fix errors mends the titles and series marks a title shown more than once.</summary>
    <Fact>
    Public Sub FixErrorsAndSeriesChangeTheTitles()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        ' A lower-case start, double spaces, a doubly escaped ampersand and a trailing space are
        ' what fixErrors must mend into "Family & movie".
        File.WriteAllText(Path.Combine(Harness.Dir, "RAW", "A.xml"), File.ReadAllText(Path.Combine(Harness.Dir, "RAW", "A.xml")).Replace(">Family movie<", ">family  &amp;amp;  movie <"))
        Harness.SetValue("fixErrors", "1")
        Harness.SetValue("series", "1")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("XMLfiles").Items.Add("A", False)
                       form.Call("Process_all")
                   End Sub)
        Dim programmes = Guide("XMLTV", "A").Root.Elements("programme").ToArray()
        Assert.Equal("Family & movie", programmes(3).Element("title").Value)
        ' Programmes 0 and 2 share the title Morning news, so series marks both; Evening sport
        ' appears once and gets no category.
        Assert.Equal("Series", programmes(0).Element("category").Value)
        Assert.Equal("Series", programmes(2).Element("category").Value)
        Assert.Null(programmes(1).Element("category"))
    End Sub
End Class
