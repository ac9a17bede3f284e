Imports Xunit

<Collection("ui")>
Public Class PortableTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so Clean runs before every one of them.
    ''' </summary>
    Public Sub New()
        Harness.Clean()
    End Sub

    ''' <summary>Without an unlock code the server/client sync stops at Chilkat's licence check with its message.</summary>
    <Fact>
    Public Sub SyncStopsAtTheUnlockWithItsMessage()
        ' The licence flag is shared, so each test sets it itself; with False the unlock fails and
        ' the sync must end on Chilkat's not-unlocked text.
        Chilkat.Licence.Unlocked = False
        Harness.SetValue("USBmode_grabber", "1")
        Harness.SetValue("Pmode", "FTP mode")
        Harness.SetValue("USBpath", Path.GetTempPath())
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Call("ButtonItem27_Click", form, EventArgs.Empty)
                       ' The text is expected twice, so the wait is for two messages; asserting
                       ' earlier could miss the second.
                       Harness.WaitFor(Function() Harness.Messages.Count >= 2)
                   End Sub)
        Assert.Equal({Chilkat.Licence.NotUnlockedText, Chilkat.Licence.NotUnlockedText}, Harness.Messages.ToArray())
    End Sub

    ''' <summary>With the unlock set by the test: zipIT then UNzipIT bring the XMLTV files back; ftpPUT, check_ftp and ftpGET reach the loopback server.</summary>
    <Fact>
    Public Sub ZipAndFtpCarryTheFilesAcross()
        Dim usb As String = Path.Combine(Path.GetTempPath(), "usb" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(usb)
        Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", "A.xml"), "A")
        Dim original As String = File.ReadAllText(Path.Combine(Harness.Dir, "XMLTV", "A.xml"))
        Harness.SetValue("USBpath", usb)
        Harness.SetValue("ftpURL", If(Environment.GetEnvironmentVariable("AUTOEPG_FTP"), "127.0.0.1:2121"))
        Harness.SetValue("ftpUSER", "epg")
        Harness.SetValue("ftpPASS", "epg")
        Harness.SetValue("ftpDIR", "htdocs/XMLTV")
        Chilkat.Licence.Unlocked = True
        Try
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           form.Get(Of CheckedListBox)("XMLfiles").Items.Add("A")
                           form.Call("zipIT")
                           ' With the file deleted, the equality below holds only if UNzipIT
                           ' rebuilt it from the archive.
                           File.Delete(Path.Combine(Harness.Dir, "XMLTV", "A.xml"))
                           form.Call("UNzipIT")
                           Assert.Equal(original, File.ReadAllText(Path.Combine(Harness.Dir, "XMLTV", "A.xml")))
                           form.Call("ftpPUT", Path.Combine(usb, "autoEPG.zip"), "XMLTVcs.xml")
                           form.Call("check_ftp")
                           Harness.WaitFor(Function() Harness.Messages.Count >= 1)
                           form.Call("ftpGET", "XMLTVcs.xml", Path.Combine(usb, "back.zip"))
                       End Sub)
            Dim size As Long = New FileInfo(Path.Combine(usb, "autoEPG.zip")).Length
            ' The message embeds the local archive's length: a 512-byte autoEPG.zip must give
            ' "file exists and is 512 bytes in size", so the remote size must match the upload.
            Assert.Equal({"file exists and is " & size & " bytes in size"}, Harness.Messages.ToArray())
            Assert.Equal(File.ReadAllBytes(Path.Combine(usb, "autoEPG.zip")), File.ReadAllBytes(Path.Combine(usb, "back.zip")))
        Finally
            ' Reset in Finally so a failing test does not leave the licence unlocked for later
            ' tests.
            Chilkat.Licence.Unlocked = False
            Directory.Delete(usb, True)
        End Try
    End Sub
End Class
