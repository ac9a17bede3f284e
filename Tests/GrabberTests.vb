Imports DevComponents.DotNetBar
Imports Xunit

''' <summary>
''' xUnit runs the tests of one collection one after another, which these need because they share
''' Harness's single window thread, the registry key and the data folders.
''' </summary>
<Collection("ui")>
Public Class GrabberTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each starts with an emptied registry key, data
    ''' folders and channels table, and with the program's entries pointed at HostStub.
    ''' </summary>
    Public Sub New()
        Harness.Clean()
        Harness.RegisterStub()
    End Sub

    Private Shared Function Conf(ByVal name As String) As String
        Return Path.Combine(Harness.Dir, "conf", "XMLTV" & name & ".conf")
    End Function

    ''' <summary>Selecting an option 2 country after KaZeR shows its conf file's channels in place of the KaZeR box; Save writes them back in that form with the time shift.</summary>
    <Fact>
    Public Sub CountryConfIsShownAndSavedBackInItsForm()
        ' Values for a source sit in a subkey named after its list entry; confFile es names
        ' XMLTVes.conf.
        Harness.SetValue("option", "2", "Spain")
        Harness.SetValue("confFile", "es", "Spain")
        ' An active channel line, a commented one and a line that is not a channel; the asserts
        ' show the active one ticked and the commented one unticked, both without the channel
        ' prefix or #, and the other line in preConfig.
        File.WriteAllLines(Conf("es"), {"days 7", "channel la1 La 1", "#channel la2 La 2"})
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       Dim lista = form.Get(Of CheckedListBox)("lista"), config = form.Get(Of CheckedListBox)("config")
                       ' Fills the combo boxes whose selections Save reads.
                       Harness.ChooseLanguageAndDays(form, "1")
                       lista.Items.Add("Spain", True)
                       lista.Items.Add("KaZeR", False)
                       form.Get(Of RibbonTabItem)("ribbonTabItem1").Select()
                       ' Selecting the other source first shows kazer_box, so the checks after
                       ' selecting Spain prove the switch hides it.
                       lista.SelectedIndex = 1
                       Assert.True(form.Get(Of TextBox)("kazer_box").Visible)
                       lista.SelectedIndex = 0
                       Assert.True(config.Visible)
                       Assert.False(form.Get(Of TextBox)("kazer_box").Visible)
                       Assert.Equal({"la1 La 1", "la2 La 2"}, config.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                       Assert.True(config.GetItemChecked(0))
                       Assert.False(config.GetItemChecked(1))
                       Assert.Equal("days 7", form.Get(Of ListBox)("preConfig").Items(0).ToString)
                       ' Ticking the commented channel makes Save write it without the #.
                       config.SetItemChecked(1, True)
                       ' Index 4 of the time shift list is stored as timeShift 4 under the XMLTVes
                       ' subkey.
                       form.Get(Of ComboBoxItem)("ComboBoxItem2").SelectedIndex = 4
                       form.Call("ButtonItem2_Click", form, EventArgs.Empty)
                   End Sub)
        Assert.Equal({"days 7", "channel la1 La 1", "channel la2 La 2"}, File.ReadAllLines(Conf("es")))
        Assert.Equal("4", Harness.GetValue("XMLTVes", "timeShift"))
        ' Spain was added ticked, so its grabb value is 1.
        Assert.Equal("1", Harness.GetValue("grabb", "Spain"))
    End Sub

    ''' <summary>
    ''' TVxB without its ini shows an empty edit box, and Save writes the ini. Mono with MONO_IOMAP
    ''' takes C:\ProgramData\TVxb\ini for a folder named "C:" in the current one.
    ''' </summary>
    <Fact>
    Public Sub TvxbIniIsWrittenWhereNoneWasYet()
        ' Only the folder is made; no TVxb.ini exists, so the editor has nothing to load.
        Dim ini As String = Path.Combine(Environment.CurrentDirectory, "C:", "ProgramData", "TVxb", "ini")
        Directory.CreateDirectory(ini)
        Try
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           Harness.ChooseLanguageAndDays(form, "1")
                           form.Get(Of CheckedListBox)("lista").Items.Add("TVxB", True)
                           form.Get(Of CheckedListBox)("lista").SelectedIndex = 0
                           Assert.Equal("", form.Get(Of TextBox)("editBox").Text)
                           form.Get(Of TextBox)("editBox").Text = "[TVxb]"
                           form.Call("ButtonItem2_Click", form, EventArgs.Empty)
                       End Sub)
            Assert.Equal("[TVxb]", File.ReadAllText(Path.Combine(ini, "TVxb.ini")))
        Finally
            Directory.Delete(Path.Combine(Environment.CurrentDirectory, "C:"), True)
        End Try
    End Sub

    ''' <summary>A country whose conf file is missing shows the offline lines.</summary>
    <Fact>
    Public Sub CountryWithoutConfShowsGrabberOffline()
        ' No XMLTVno.conf is written, and Clean emptied the conf folder, so the conf file is
        ' missing.
        Harness.SetValue("option", "1", "Norway")
        Harness.SetValue("confFile", "no", "Norway")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("lista").Items.Add("Norway", True)
                       form.Get(Of CheckedListBox)("lista").SelectedIndex = 0
                       Assert.Equal("GRABBER OFFLINE", form.Get(Of CheckedListBox)("config").Items(0))
                   End Sub)
    End Sub

    ''' <summary>Grabbing two ticked sources writes their XMLTV into RAW\, lists them and moves both progress bars.</summary>
    <Fact>
    Public Sub GrabbAllWritesEachTickedSourceIntoRaw()
        ' A country source with option 1 and conf file uk_rt, whose output is named XMLTVuk_rt.
        Harness.SetValue("option", "1", "UK")
        Harness.SetValue("confFile", "uk_rt", "UK")
        ' ID 42 under that source's subkey shows up in the grabbed channel id, kazer.42.
        Harness.SetValue("ID", "42", "KaZeR")
        Harness.SetValue("days", "2")
        ' Lines in name=value form: of the two channel lines only channel=bbc1.uk is taken, as the
        ' channel check on the RAW file shows.
        File.WriteAllLines(Conf("uk_rt"), {"accept=yes", "channel=bbc1.uk", "channel!bbc2.uk"})
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       Dim lista = form.Get(Of CheckedListBox)("lista")
                       lista.Items.Add("UK", True)
                       lista.Items.Add("DVBviewer EPG", False)
                       lista.Items.Add("KaZeR", True)
                       form.Get(Of ProgressBarItem)("postoprog").Maximum = 10
                       form.Call("ButtonItem4_Click", form, EventArgs.Empty)
                       Assert.Equal(2, form.Get(Of ProgressBarItem)("postoprog").Value)
                       ' The miniGUI window's bar, reached through its default instance, moves
                       ' with the main one.
                       Assert.Equal(2, autoEPG.My.MyProject.Forms.miniGUI.mProg.Value)
                       Assert.Contains("process finished at", form.Get(Of TextBox)("cmdFlow").Text)
                       ' Files are listed by output name without .xml: XMLTV plus the conf name
                       ' for the country, and its own name for the other source.
                       Assert.Equal({"XMLTVuk_rt", "KaZeR"}, form.Get(Of CheckedListBox)("XMLfiles").Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                   End Sub)
        Dim uk = XDocument.Load(Path.Combine(Harness.Dir, "RAW", "XMLTVuk_rt.xml"))
        Assert.Equal({"bbc1.uk"}, uk.Root.Elements("channel").Select(Function(c) c.@id).ToArray())
        Assert.Equal(8, uk.Root.Elements("programme").Count())
        Dim kazer = XDocument.Load(Path.Combine(Harness.Dir, "RAW", "KaZeR.xml"))
        Assert.Equal("kazer.42", kazer.Root.Element("channel").@id)
        Assert.False(File.Exists(Path.Combine(Harness.Dir, "RAW", "DVBviewer.xml")))
    End Sub

    ''' <summary>Each line that a grabber writes to standard error is shown, the first too.</summary>
    <Fact>
    Public Sub GrabbersErrorLinesAreShown()
        Dim grabber As String = Path.Combine(Path.GetTempPath(), "grabber" & Guid.NewGuid.ToString("N"))
        ' A shell script that writes two lines to standard error; it uses vbLf line endings
        ' because /bin/sh reads it.
        File.WriteAllText(grabber, "#!/bin/sh" & vbLf & "echo first error >&2" & vbLf & "echo second error >&2" & vbLf)
        ' WaitForExit makes sure the script is executable before the program starts it.
        Process.Start("chmod", "+x " & grabber).WaitForExit()
        ' The program finds the grabber through this App Paths entry, so it runs the script
        ' instead.
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\KaZeR.exe", "", grabber)
        Try
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           form.Get(Of CheckedListBox)("lista").Items.Add("KaZeR", True)
                           form.Get(Of CheckedListBox)("lista").SelectedIndex = 0
                           form.Call("ButtonItem5_Click", form, EventArgs.Empty)
                           ' Output arrives while the process runs; WaitFor pumps messages for up
                           ' to ten seconds for the last line, and the next check shows the first
                           ' one was not lost.
                           Assert.True(Harness.WaitFor(Function() form.Get(Of TextBox)("cmdFlow").Text.Contains("second error")))
                           Assert.Contains("first error", form.Get(Of TextBox)("cmdFlow").Text)
                       End Sub)
        Finally
            ' Points App Paths back at HostStub so later tests in the collection do not run the
            ' deleted script.
            Harness.RegisterStub()
            File.Delete(grabber)
        End Try
    End Sub

    ''' <summary>After the stand-in's register, epgstream.net's downloader is where autoEPG looks: its configuration runs and Grabb One writes its file.</summary>
    <Fact>
    Public Sub EpgstreamDownloaderIsConfiguredAndGrabbed()
        ' RegisterStub in the constructor must have put the downloader here; the test stops early
        ' if not.
        Assert.True(File.Exists(FileIO.SpecialDirectories.ProgramFiles & "\epgStream.net\xmltvDownload\xmltvDownload.exe"))
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       ' Button4_Click runs the downloader's configuration, whose --configure call
                       ' shows in cmdFlow.
                       form.Call("Button4_Click", form, EventArgs.Empty)
                       Assert.Contains("recorded: --configure", form.Get(Of TextBox)("cmdFlow").Text)
                       form.Get(Of CheckedListBox)("lista").Items.Add("epgstream.net", True)
                       form.Get(Of CheckedListBox)("lista").SelectedIndex = 0
                       form.Call("ButtonItem5_Click", form, EventArgs.Empty)
                   End Sub)
        Assert.Equal("epgstream.1", XDocument.Load(Path.Combine(Harness.Dir, "RAW", "epgstream.xml")).Root.Element("channel").@id)
    End Sub

    ''' <summary>A USB disk without a drive yet changes nothing; one that appears raises Arrived with its drive; the drive of USBpath starts the GO! chain.</summary>
    <Fact>
    Public Sub UsbDiskOfUsbPathStartsTheGrab()
        Dim root As String = Path.Combine(Path.GetTempPath(), "usb" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(root)
        ' The program takes drive folders under this root from AUTOEPG_USB_ROOT; a subfolder named
        ' E: counts as drive E: being present, as the steps below show.
        Environment.SetEnvironmentVariable("AUTOEPG_USB_ROOT", root)
        Try
            Harness.SetValue("USBpath", "E:\EPG")
            Harness.SetValue("grabb", "1", "KaZeR")
            Dim form = Harness.StartBehindRegistration()
            Harness.Ui(Sub()
                           form.Get(Of CheckedListBox)("lista").Items.Add("KaZeR", True)
                           ' Builds by hand the WMI creation event that a USB disk arrival raises,
                           ' with a Win32_DiskDrive whose InterfaceType is USB.
                           Dim disk As New System.Management.ManagementBaseObject("Win32_DiskDrive")
                           disk("Name") = "\\.\PHYSICALDRIVE-F:"
                           disk("InterfaceType") = "USB"
                           Dim creation As New System.Management.ManagementBaseObject("__InstanceCreationEvent")
                           creation("TargetInstance") = disk
                           form.Call("Arrived", form, New System.Management.EventArrivedEventArgs(creation))
                           ' No E: folder exists yet, so the disk has no drive and details stays
                           ' empty.
                           Assert.Equal("", form.Get(Of String)("details"))
                           Directory.CreateDirectory(Path.Combine(root, "E:"))
                           ' The chain records the day of the year as Last Load; WaitFor pumps
                           ' messages for up to ten seconds until it appears.
                           Assert.True(Harness.WaitFor(Function() Now.DayOfYear.ToString.Equals(Harness.GetValue("Last Load"))))
                           Assert.Equal("E:", form.Get(Of String)("details"))
                       End Sub)
            Assert.True(File.Exists(Path.Combine(Harness.Dir, "RAW", "KaZeR.xml")))
        Finally
            Environment.SetEnvironmentVariable("AUTOEPG_USB_ROOT", Nothing)
            Directory.Delete(root, True)
        End Try
    End Sub
End Class
