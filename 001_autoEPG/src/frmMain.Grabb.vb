Imports System.IO
Imports System.Threading

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private listFile As Integer
    Private details As String
    Private usbEPG As Thread
    Private c_Proc As Process
    Private m_TextToAdd As String
    Private m_BaseColorScheme As DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme
    Private m_ColorSelected As Boolean
    Private strFileNameOnly As String
    Private FileToLoad As String
    Private strCurrentFile As String
    ''' <summary>Set by frmMain_Load only when the stored registration code matches.</summary>
    Private m_Registered As Boolean

    Private Delegate Sub SetProgress(ByVal value As Integer)

    ''' <summary>PTSafe hands over here on the UI thread, where it runs its checks.</summary>
    Private Sub USBcheck(ByVal value As Integer)
        PTSafe()
    End Sub

    ''' <summary>The program that the App Paths key names for exe, or exe itself when none is registered.</summary>
    Private Function AppPath(ByVal exe As String) As String
        Dim found As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\" & exe, "", Nothing)
        If Len(found) > 0 Then Return found
        Return exe
    End Function

#Region "XMLTV configuration"

    ''' <summary>The confFile value of the selected XMLTV source.</summary>
    Private Function ConfName() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.SelectedItem, "confFile", Nothing)
    End Function

    ''' <summary>The conf file of the selected XMLTV source, as XMLTVoption1_2 names it.</summary>
    Private Function ConfFileName() As String
        Return Application.StartupPath & "\conf\XMLTV" & ConfName() & ".conf"
    End Function

    ''' <summary>
    ''' Loads the conf file: a line starting with selected is a ticked channel, one starting with
    ''' unselected an unticked one, each shown without its prefix; every other line goes to preConfig.
    ''' The panel shows config and preConfig and hides the other sources' controls, as the *_open
    ''' routines set it.
    ''' </summary>
    Private Sub LoadConf(ByVal selected As String, ByVal unselected As String)
        For Each other As Control In {PictureBox5, Button3, editBox, Button4, PictureBox1, kazer_box, kazer_label, kazer_help}
            other.Visible = False
        Next
        config.Visible = True
        preConfig.Visible = True
        If Not File.Exists(ConfFileName()) Then Exit Sub
        For Each line As String In File.ReadAllLines(ConfFileName())
            If line.StartsWith(unselected) Then
                config.Items.Add(line.Substring(unselected.Length), False)
            ElseIf line.StartsWith(selected) Then
                config.Items.Add(line.Substring(selected.Length), True)
            Else
                preConfig.Items.Add(line)
            End If
        Next
        ' The stored time shift is the index of ComboBoxItem2; an empty value is index 3, no shift.
        Dim shift As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", "XMLTV" & ConfName(), Nothing)
        ComboBoxItem2.SelectedIndex = If(Len(shift) > 0, CInt(shift), 3)
    End Sub

    ''' <summary>Writes preConfig, then each channel with the prefix of its tick, as XMLTVoption1_2 does.</summary>
    Private Sub SaveConf(ByVal selected As String, ByVal unselected As String)
        Dim lines As New List(Of String)
        For Each line As Object In preConfig.Items
            lines.Add(line.ToString)
        Next
        For i As Integer = 0 To config.Items.Count - 1
            lines.Add(If(config.GetItemChecked(i), selected, unselected) & config.Items(i).ToString)
        Next
        File.WriteAllLines(ConfFileName(), lines)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", "XMLTV" & ConfName(), If(ComboBoxItem2.SelectedIndex = 3, "", ComboBoxItem2.SelectedIndex.ToString))
    End Sub

    ' Option 1 grabbers keep "channel=<id>" for a ticked channel and "channel!<id>" for the others.
    Private Sub XMLTVoption1_1()
        LoadConf("channel=", "channel!")
    End Sub

    ' Option 2 grabbers keep "channel <id> <name>" lines, commented out with "#" when not grabbed.
    Private Sub XMLTVoption2_1()
        LoadConf("channel ", "#channel ")
    End Sub

    Private Sub XMLTVoption2_2()
        SaveConf("channel ", "#channel ")
    End Sub

    ' Option 3 grabbers keep bare "<id> <name>" lines, commented out with "#" when not grabbed.
    Private Sub XMLTVoption3_1()
        LoadConf("", "#")
    End Sub

    Private Sub XMLTVoption3_2()
        SaveConf("", "#")
    End Sub

#End Region

#Region "Grabb"

    ''' <summary>The "GO!" chain: grabb (or take the files in as a portable client), process and inject as the settings say.</summary>
    Private Sub GrabbEm()
        If Not m_Registered Then Exit Sub
        Dim portable As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "nothing") = "1"
        If portable AndAlso My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "nothing") = "1" Then
            SyncClient()
        Else
            Grabb_all()
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoTranslate", "nothing") = "1" Then Process_all()
        If portable AndAlso My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "nothing") = "1" Then SyncServer()
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoInject", "nothing") = "1" Then Inject_em()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Last Load", Now.DayOfYear.ToString)
    End Sub

    Private Sub Grabb_all()
        If Not m_Registered Then Exit Sub
        postoprog.Visible = True
        LEDs(0, 1)
        For i As Integer = 0 To lista.Items.Count - 1
            If lista.GetItemChecked(i) Then Grabb(lista.Items(i).ToString)
        Next
        LEDs(0, 0)
    End Sub

    Private Sub ButtonItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem4.Click
        Grabb_all()
    End Sub

    Private Sub ButtonItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem5.Click
        If m_Registered AndAlso lista.SelectedItem IsNot Nothing Then Grabb(lista.SelectedItem.ToString)
    End Sub

    ''' <summary>Runs the grabber of one source into RAW\ and lists the file it writes.</summary>
    Private Sub Grabb(ByVal source As String)
        Dim days As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "days", Nothing)
        If Len(days) = 0 Then days = "1"
        Dim name As String
        Dim program As String
        Dim arguments As String
        Dim confile As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & source, "confFile", Nothing)
        If Len(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & source, "option", Nothing)) > 0 Then
            ' An XMLTV country: xmltv runs the country's grabber on its conf file.
            name = "XMLTV" & confile
            program = AppPath("xmltv.exe")
            arguments = "tv_grab_" & confile & " --config-file """ & Application.StartupPath & "\conf\XMLTV" & confile & ".conf"""
        Else
            Select Case source
                Case "DigiGuide" : name = "DigiGuide" : program = AppPath("DigiGuide.exe")
                Case "TVxB" : name = "TVxB" : program = If(File.Exists("C:\Program Files\TVxb\bin\tvxb.exe"), "C:\Program Files\TVxb\bin\tvxb.exe", "C:\Program Files (x86)\TVxb\bin\tvxb.exe")
                Case "XmltvGUI" : name = "XmltvGUI" : program = AppPath("XMLTVGUI.exe")
                Case "epgstream.net" : name = "epgstream" : program = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\epgStream.net\xmltvDownload\xmltvDownload.exe"
                Case "myTheatre EPG" : name = "myTheatre" : program = AppPath("myTheatreEPG.exe")
                Case "DVBviewer EPG" : name = "DVBviewer" : program = AppPath("DVBViewerEPG.exe")
                Case "KaZeR" : name = "KaZeR" : program = AppPath("KaZeR.exe")
                Case Else : Exit Sub
            End Select
            arguments = If(source = "KaZeR", "--id """ & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\KaZeR", "ID", Nothing) & """", "")
        End If
        arguments &= " --output """ & Application.StartupPath & "\RAW\" & name & ".xml"" --days " & days
        ShowStage("imgG")
        AddText("grabbing " & source & " started at: " & CStr(TimeOfDay))
        RunGrabber(program, arguments)
        If File.Exists(Application.StartupPath & "\RAW\" & name & ".xml") Then ListGuideFile(name)
    End Sub

    ''' <summary>Lists a grabbed file not listed yet where frmMain_Load lists them: XMLfiles (ticked as its translate value says), ListBox1 and ComboBoxItem4.</summary>
    Private Sub ListGuideFile(ByVal name As String)
        If XMLfiles.Items.Contains(name) Then Exit Sub
        XMLfiles.Items.Add(name, If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\translate\", name, Nothing) = "1", CheckState.Checked, CheckState.Unchecked))
        ListBox1.Items.Add(name)
        ComboBoxItem4.Items.Add(name)
    End Sub

    ''' <summary>
    ''' Runs a program through m_Process with its output read on two threads, as xmltvMERGE does. The
    ''' window keeps handling the lines the threads hand over until the program and its output end.
    ''' </summary>
    Private Sub RunGrabber(ByVal program As String, ByVal arguments As String)
        m_Process = New Process()
        With m_Process.StartInfo
            .FileName = program
            .Arguments = arguments
            .UseShellExecute = False
            .CreateNoWindow = True
            .RedirectStandardOutput = True
            .RedirectStandardError = True
            .RedirectStandardInput = True
        End With
        Afinity()
        Try
            m_Process.Start()
        Catch ex As System.ComponentModel.Win32Exception
            AddText(program & ": " & ex.Message)
            AddText("%")
            Exit Sub
        End Try
        Afinity()
        m_OutputThread = New Thread(AddressOf StreamOutput)
        m_OutputThread.IsBackground = True
        m_OutputThread.Priority = Prio
        m_OutputThread.Start()

        m_ErrorThread = New Thread(AddressOf StreamError)
        m_ErrorThread.IsBackground = True
        m_ErrorThread.Start()

        Do While Not m_Process.HasExited OrElse m_OutputThread.IsAlive
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunGrabber(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\epgStream.net\xmltvDownload\xmltvDownload.exe", "--configure")
    End Sub

    Private Sub ButtonItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem9.Click
        RunGrabber(AppPath("bsEPG.exe"), "--configure")
    End Sub

#End Region

End Class
