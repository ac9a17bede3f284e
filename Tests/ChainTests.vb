Imports DevComponents.DotNetBar
Imports Xunit

<Collection("ui")>
Public Class ChainTests
    Public Sub New()
        Harness.Clean()
        Harness.RegisterStub()
    End Sub

    ''' <summary>
    ''' GO! grabs a source whose file is set to be translated, lists it ticked, translates it, injects
    ''' it and moves the progress one step for each: grab, translation and inject.
    ''' </summary>
    <Fact>
    Public Sub GoTranslatesTheNewlyGrabbedFileAndInjectsIt()
        File.WriteAllText(Path.Combine(Harness.Dir, "conf", "baseGerman.txt"), "Morning news" & vbTab & "Frühnachrichten" & vbNewLine)
        Harness.SetValue("KaZeR", "1", "translate")
        Harness.SetValue("offLine", "1")
        Harness.SetValue("translateTO", "German")
        Harness.SetValue("autoTranslate", "1")
        Harness.SetValue("autoInject", "1")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("lista").Items.Add("KaZeR", True)
                       form.Get(Of ProgressBarItem)("postoprog").Maximum = 20
                       form.Call("GrabbEm")
                       Assert.Equal({"KaZeR"}, form.Get(Of CheckedListBox)("XMLfiles").CheckedItems.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                       Assert.Equal(3, form.Get(Of ProgressBarItem)("postoprog").Value)
                   End Sub)
        Assert.Equal("Frühnachrichten", XDocument.Load(Path.Combine(Harness.Dir, "XMLTV", "KaZeR.xml")).Root.Element("programme").Element("title").Value)
        Assert.Contains(Harness.StubCalls(), Function(c) c.StartsWith("--import ") AndAlso c.EndsWith("XMLTV\KaZeR.xml"))
    End Sub

    ''' <summary>A client's GO! takes the server's files in from the USB folder, lists them and hands them to the injector.</summary>
    <Fact>
    Public Sub ClientTakesTheServersFilesInAndInjectsThem()
        Dim usb As String = Path.Combine(Path.GetTempPath(), "usb" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(usb)
        Harness.WriteGuide(Path.Combine(usb, "A.xml"), "A")
        Harness.SetValue("USBmode", "1")
        Harness.SetValue("USBmode_injector", "1")
        Harness.SetValue("Pmode", "onUSB mode")
        Harness.SetValue("USBpath", usb)
        Harness.SetValue("autoInject", "1")
        Try
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           form.Call("GrabbEm")
                           Assert.Equal({"A"}, form.Get(Of CheckedListBox)("XMLfiles").Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                       End Sub)
            Assert.Contains(Harness.StubCalls(), Function(c) c.StartsWith("--import ") AndAlso c.EndsWith("XMLTV\A.xml"))
        Finally
            Directory.Delete(usb, True)
        End Try
    End Sub
End Class
