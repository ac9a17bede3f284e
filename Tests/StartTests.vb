Imports Xunit

<Collection("ui")>
Public Class StartTests
    Public Sub New()
        Harness.Clean()
    End Sub

    ''' <summary>An unregistered start, also after a crashed run left its "state" mark, shows the About tab alone and keeps the grabbers blocked.</summary>
    <Fact>
    Public Sub UnregisteredStartKeepsTheOtherTabsAndTheGrabbersBlocked()
        Harness.RegisterStub()
        Harness.SetValue("grabb", "1", "KaZeR")
        Harness.SetValue("state", "1")
        Dim form = Harness.Start()
        Harness.Ui(Sub()
                       Dim about = form.Get(Of DevComponents.DotNetBar.RibbonTabItem)("RibbonTabItem5")
                       Assert.True(about.Checked)
                       Assert.False(form.Get(Of DevComponents.DotNetBar.RibbonTabItem)("ribbonTabItem1").Enabled)
                       Assert.False(form.Get(Of DevComponents.DotNetBar.RibbonTabItem)("RibbonTabItem4").Enabled)
                       Assert.True(form.Get(Of Label)("Label13").Visible)
                       form.Call("GrabbEm")
                       form.Call("Grabb_all")
                   End Sub)
        Assert.Empty(Directory.GetFiles(Path.Combine(Harness.Dir, "RAW")))
        Assert.Equal("1", Harness.GetValue("state"))
    End Sub

    ''' <summary>A made-up code is stored by "register" and refused at the next start; a clean close lets the program start again.</summary>
    <Fact>
    Public Sub MadeUpCodeIsStoredAndRefusedAtTheNextStart()
        Dim form = Harness.Start()
        Harness.Ui(Sub()
                       form.Get(Of TextBox)("TextBox13").Text = "user@example.org"
                       form.Get(Of TextBox)("TextBox14").Text = "1234-ABCD"
                       form.Call("Button2_Click", form, EventArgs.Empty)
                       form.Close()
                   End Sub)
        Assert.Equal("1234-ABCD", Harness.GetValue("reg_code"))
        Assert.Equal("0", Harness.GetValue("state"))
        form = Harness.Start()
        Harness.Ui(Sub()
                       Assert.True(form.Get(Of Label)("Label13").Visible)
                       Assert.False(form.Get(Of TextBox)("TextBox13").Enabled)
                       Assert.False(form.Get(Of DevComponents.DotNetBar.RibbonTabItem)("ribbonTabItem1").Enabled)
                   End Sub)
    End Sub

    ''' <summary>
    ''' "request code" keeps the e-mail and opens the request with the e-mail and the processor id. Mono
    ''' has no handler for addresses, but runs a program named like the address from PATH: the test
    ''' puts one there under the name of the request it expects.
    ''' </summary>
    <Fact>
    Public Sub RequestCodeSendsTheMailAndTheProcessorId()
        Dim processorId As String = ""
        For Each processor As Object In autoEPG.WmiMoniker.GetObject("winmgmts:").InstancesOf("Win32_Processor")
            processorId = processor.ProcessorId
        Next
        Dim folder As String = Path.Combine(Path.GetTempPath(), "handler" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim request As String = "mailto:?subject=autoEPG%20registration&body=" & Uri.EscapeDataString("user@example.org" & vbLf & processorId)
        File.WriteAllText(Path.Combine(folder, request), "#!/bin/sh" & vbLf & "touch """ & Path.Combine(folder, "opened") & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(folder, request) & """").WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            Dim form = Harness.Start()
            Harness.Ui(Sub()
                           form.Get(Of TextBox)("TextBox13").Text = "user@example.org"
                           form.Call("Button1_Click", form, EventArgs.Empty)
                       End Sub)
            Assert.True(Harness.WaitFor(Function() File.Exists(Path.Combine(folder, "opened"))))
            Assert.Equal("user@example.org", Harness.GetValue("reg_mail"))
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>With the "debug" and "Ox64" marker files the start skips the database and the automatic grab, without an exception.</summary>
    <Fact>
    Public Sub StartsWithTheDebugAndOx64Markers()
        Dim debug As String = Path.Combine(Harness.Dir, "debug"), ox64 As String = Path.Combine(Harness.Dir, "Ox64")
        File.WriteAllText(debug, "")
        File.WriteAllText(ox64, "")
        Try
            Dim form = Harness.Start()
            Harness.Ui(Sub()
                           Assert.Equal("autoEPG - DEBUG MODE!!!", form.Text)
                           Assert.Equal(0, form.Get(Of autoEPG.ChannelsDataSet)("ChannelsDataSet2").CH.Rows.Count)
                       End Sub)
        Finally
            File.Delete(debug)
            File.Delete(ox64)
        End Try
    End Sub
End Class
