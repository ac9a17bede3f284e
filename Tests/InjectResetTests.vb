Imports DevComponents.DotNetBar
Imports Xunit

''' <summary>
''' Shares the ui collection, so these tests run one after another on Harness's window thread.
''' </summary>
<Collection("ui")>
Public Class InjectResetTests
    ''' <summary>
    ''' Runs before each test to empty the registry, folders and channels table and to point the
    ''' entries at HostStub.
    ''' </summary>
    Public Sub New()
        Harness.Clean()
        Harness.RegisterStub()
    End Sub

    ''' <summary>Inject EPG hands BigScreen EPG each file, processed or else as grabbed, with the LEDs and the power-off as set.</summary>
    <Fact>
    Public Sub InjectRunsTheInjectorThenTheLedsAndPowerActions()
        ' A has a processed copy in XMLTV and a grabbed one in RAW, while B has only a grabbed
        ' one, so the import is expected to take XMLTV\A.xml and RAW\B.xml.
        Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", "A.xml"), "A")
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "B.xml"), "B")
        ' These three values make the inject add the USEREVENT2 calls and the -s -t 60 call
        ' checked below.
        Harness.SetValue("LEDS", "1")
        Harness.SetValue("Power", "1")
        Harness.SetValue("PowerOff", "1")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("XMLfiles").Items.AddRange({"A", "B"})
                       ' The injection moves the bar one step, so the value should be 1.
                       form.Get(Of ProgressBarItem)("postoprog").Maximum = 5
                       form.Call("ButtonItem7_Click", form, EventArgs.Empty)
                       Assert.Equal(1, form.Get(Of ProgressBarItem)("postoprog").Value)
                   End Sub)
        ' The LEDs driver and the power action are started without waiting for them, so their records may come late.
        Harness.WaitFor(Function() {"USEREVENT2=1", "USEREVENT2=0", "-s -t 60"}.All(Function(c) Harness.StubCalls().Contains(c)))
        Dim calls = Harness.StubCalls()
        Assert.Contains(calls, Function(c) c.StartsWith("--import ") AndAlso c.Contains("XMLTV\A.xml ") AndAlso c.EndsWith("RAW\B.xml"))
        Assert.Contains("USEREVENT2=1", calls)
        Assert.Contains("USEREVENT2=0", calls)
        Assert.Contains("-s -t 60", calls)
    End Sub

    ''' <summary>Reset One deletes the selected file; Reset all deletes the rest; a folder dropped in portable mode is taken in.</summary>
    <Fact>
    Public Sub ResetOneResetAllAndPortableDrop()
        For Each name In {"A", "B"}
            Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", name & ".xml"), name)
            Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", name & ".xml"), name)
        Next
        Dim portable As String = Path.Combine(Path.GetTempPath(), "portable" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(portable)
        Harness.WriteGuide(Path.Combine(portable, "C.xml"), "C")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       Dim files = form.Get(Of CheckedListBox)("XMLfiles")
                       files.Items.AddRange({"A", "B"})
                       files.SelectedItem = "A"
                       ' Reset One on the selected A removes it from the list and deletes
                       ' XMLTV\A.xml, while B's files stay.
                       form.Call("ButtonItem6_Click", form, EventArgs.Empty)
                       Assert.Equal({"B"}, files.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                       Assert.False(File.Exists(Path.Combine(Harness.Dir, "XMLTV", "A.xml")))
                       Assert.True(File.Exists(Path.Combine(Harness.Dir, "RAW", "B.xml")))
                       ' Reset all empties both the list and the RAW folder.
                       form.Call("ButtonItem3_Click", form, EventArgs.Empty)
                       Assert.Empty(files.Items)
                       Assert.Empty(Directory.GetFiles(Path.Combine(Harness.Dir, "RAW")))
                       ' Portable mode is switched on only now, and the drop handler sees it.
                       Harness.SetValue("USBmode", "1")
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {portable})
                       ' The drop carries the folder path; the handler copies C.xml into RAW,
                       ' lists C and stores the folder as USBpath.
                       form.Call("dropXML_DragDrop1", form, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       Assert.Equal({"C"}, files.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                   End Sub)
        Assert.True(File.Exists(Path.Combine(Harness.Dir, "RAW", "C.xml")))
        Assert.Equal(portable, Harness.GetValue("USBpath"))
        Directory.Delete(portable, True)
    End Sub
End Class
