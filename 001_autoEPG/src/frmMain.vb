Imports System.IO
Imports System.Text
Imports System.Management
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar
Imports Microsoft.Win32
Imports System.Xml
Imports System.Threading
Imports Chilkat

Partial Public Class frmMain
    Inherits Office2007RibbonForm

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        iKona.Visible = False
        Dim CPU() As CheckBoxItem = {CPU_1, CPU_2, CPU_3, CPU_4, CPU_5, CPU_6, CPU_7, CPU_8}
        ' Only as many boxes as there are cores are shown, capped at the eight that exist.
        For cpuValue = 0 To Math.Min(Environment.ProcessorCount, CPU.Length) - 1
            CPU(cpuValue).Visible = True
            ' The default "1" leaves cores with no saved value checked. The stored string is
            ' converted to Boolean, so "0" unchecks and "1" checks.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG", "CPU_" & cpuValue, "1") Then
                CPU(cpuValue).Checked = True
            Else
                CPU(cpuValue).Checked = False
            End If
        Next
        ' This runs only after every visible core box holds its restored state.
        Afinity()
        dropXML.AllowDrop = True
        logoBox.AllowDrop = True
        ' A mark left by a crashed run counts only while another copy of the program runs.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "state", Nothing) = 1 AndAlso Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Me.Close()
            End
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "state", "1") 'Set app state to close by default - in case of crash!
        End If
        RibbonTabItem8.Select()
        ribbonTabItem1.Select()

        'Load main database
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Ox64") Then

        Else
            ' The channel table is filled only when no "Ox64" file sits in the startup folder.
            Me.CHTableAdapter.Fill(Me.ChannelsDataSet2.CH)
        End If
        listFile = 0
        Dim processorId As String = ReadProcessorId()
        Dim pcname As String = My.Computer.Name
        ' An address of three or more characters is treated as entered, and the field is locked so
        ' the registered address can't be edited.
        If Len(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_mail", Nothing)) > 2 Then
            TextBox13.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_mail", Nothing)
            TextBox13.Enabled = False
            TextBox13.BackColor = Color.Yellow
        End If

        ' The machine part is the first half of processorId, then reg_mail, then a slice starting
        ' at a quarter of its length. For a 16-character id that is characters 1-8, then 5
        ' characters from position 4 (16/3 rounds to 5). An empty id makes the slice start 0,
        ' which Mid rejects.
        Dim haszHelpTMP As String = Mid(processorId, 1, (Len(processorId.ToString) / 2)) + My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_mail", Nothing) + Mid(processorId.ToString, Len(processorId.ToString) / 4, Len(processorId.ToString) / 3)
        Dim sb = New StringBuilder()
        For i As Integer = 0 To (haszHelpTMP.Length - 1)
            ' Each character becomes two uppercase hex digits of its code, so "AB" becomes "4142"
            ' and the string doubles in length.
            sb.Append(Asc(haszHelpTMP(i)).ToString("X2"))
        Next
        ' The stored code must equal a fixed prefix, the hex form of haszHelpTMP and a fixed
        ' suffix. Any mismatch counts as unregistered.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_code", Nothing) = "--<keysHY^$*tart&NJG&*&SAGH%&#))*" & sb.ToString & "HY^&MK)GT(BH^%_NHSJ^%KSJD+_SI2I3D4HJ5SHGJ888BWJHEG^SD^key&*^%end>--" Then
            Label10.Visible = False
            Label11.Visible = False
            TextBox13.Visible = False
            TextBox14.Visible = False
            Button1.Visible = False
            Button2.Visible = False
            Label12.Visible = True
            Label13.Visible = False
            m_Registered = True

        Else
            RibbonTabItem5.Select()
            ribbonTabItem1.Enabled = False
            RibbonTabItem2.Enabled = False
            RibbonTabItem6.Enabled = False
            RibbonTabItem6.Enabled = False
            RibbonTabItem7.Enabled = False
            RibbonTabItem8.Enabled = False
            Settings.Enabled = False
            Label13.Visible = True
            ' An unregistered copy skips every settings restore below and goes straight to NOreg
            ' with the tabs disabled.
            GoTo NOreg
        End If

        'Adding Ribbon Layout
        Dim reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\DevComponents\Ribbon")
        If reg IsNot Nothing Then
            Try
                Dim val As String = reg.GetValue("RibbonPadVBLayout", "").ToString
                If val <> "" And val IsNot Nothing Then
                    ribbonControl1.QatLayout = val
                End If
            Finally
                reg.Close()
            End Try
        End If
        'Adding List Of Grabbed Channels 
        Dim l As Int32 = 1
        ' Reads XMLTV_1, XMLTV_2 and so on until the first missing or empty value. A gap in the
        ' numbering ends the list there.
        While Len(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "XMLTV_" & l, Nothing)) > 0
            Dim chan As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "XMLTV_" & l, Nothing)
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & chan & "\", "grabb", Nothing) = "1" Then
                lista.Items.Add(chan, CheckState.Checked)
            Else
                lista.Items.Add(chan, CheckState.Unchecked)
            End If
            l += 1
        End While

        'Adding DigiGuide TV Guide
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\DigiGuide TV Guide", "DisplayName", Nothing) = "DigiGuide TV Guide" Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\DigiGuide\", "grabb", Nothing) = "1" Then
                lista.Items.Add("DigiGuide", CheckState.Checked)
            Else
                lista.Items.Add("DigiGuide", CheckState.Unchecked)
            End If
        End If
        'Adding TVxB ini file
        If My.Computer.FileSystem.FileExists("C:\Program Files\TVxb\bin\tvxb.exe") Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\TvXB\", "grabb", Nothing) = "1" Then
                lista.Items.Add("TVxB", CheckState.Checked)
            Else
                lista.Items.Add("TVxB", CheckState.Unchecked)
            End If
        End If
        If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\TVxb\bin\tvxb.exe") Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\TvXB\", "grabb", Nothing) = "1" Then
                lista.Items.Add("TVxB", CheckState.Checked)
            Else
                lista.Items.Add("TVxB", CheckState.Unchecked)
            End If
        End If

        'Adding XmltvGUI.exe
        If Len(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\XMLTVGUI.exe", "", Nothing)) > 0 Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\XmltvGUI\", "grabb", Nothing) = "1" Then
                lista.Items.Add("XmltvGUI", CheckState.Checked)
            Else
                lista.Items.Add("XmltvGUI", CheckState.Unchecked)
            End If
        End If
        'Adding epgstream.net
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\epgStream.net\xmltvDownload\xmltvDownload.exe") Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\epgstream.net\", "grabb", Nothing) = "1" Then
                lista.Items.Add("epgstream.net", CheckState.Checked)
            Else
                lista.Items.Add("epgstream.net", CheckState.Unchecked)
            End If
        End If
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & " (x86)\epgStream.net\xmltvDownload\xmltvDownload.exe") Then
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\epgstream.net\", "grabb", Nothing) = "1" Then
                lista.Items.Add("epgstream.net", CheckState.Checked)
            Else
                lista.Items.Add("epgstream.net", CheckState.Unchecked)
            End If
        End If
        ' myTheatre EPG, DVBviewer EPG and KaZeR are always listed, whatever is installed, and
        ' only their tick comes from the registry.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\myTheatre EPG\", "grabb", Nothing) = "1" Then
            lista.Items.Add("myTheatre EPG", CheckState.Checked)
        Else
            lista.Items.Add("myTheatre EPG", CheckState.Unchecked)
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\DVBviewer EPG", "grabb", Nothing) = "1" Then
            lista.Items.Add("DVBviewer EPG", CheckState.Checked)
        Else
            lista.Items.Add("DVBviewer EPG", CheckState.Unchecked)
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\KaZeR", "grabb", Nothing) = "1" Then
            lista.Items.Add("KaZeR", CheckState.Checked)
        Else
            lista.Items.Add("KaZeR", CheckState.Unchecked)
        End If
        'Loading perfromance slider
        LabelItem29.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Performance", Nothing)
        ' A missing value converts to 0. Only slider values 1 to 5 set Prio, and any other value
        ' leaves Prio as it was.
        prioSlider.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "PerformanceSlider", Nothing)
        If prioSlider.Value = 1 Then
            Prio = ThreadPriority.Lowest
        End If
        If prioSlider.Value = 2 Then
            Prio = ThreadPriority.BelowNormal
        End If
        If prioSlider.Value = 3 Then
            Prio = ThreadPriority.Normal
        End If
        If prioSlider.Value = 4 Then
            Prio = ThreadPriority.AboveNormal
        End If
        If prioSlider.Value = 5 Then
            Prio = ThreadPriority.Highest
        End If

        'adding days
        dennovi.Items.Add("1")
        dennovi.Items.Add("2")
        dennovi.Items.Add("3")
        ' A stored "2" selects index 1, which is the item "2". A missing value gives Val 0, so the
        ' index becomes -1 and nothing is selected.
        dennovi.SelectedIndex = Val(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "days", Nothing)) - 1
        ''''''''create xml FILEWRITE filenames and size
        Dim di As New IO.DirectoryInfo(Application.StartupPath & "\RAW\")
        Dim fiArr As IO.FileInfo() = di.GetFiles("*.xml")
        ' In own-inject mode the RAW files are also written into conf\tvxb.mxf as a
        ' comma-separated xmltvimport line followed by the xmltvoutput path.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "OwnINJECT", "nothing") = "1" Then
            If My.Computer.FileSystem.FileExists("C:\Program Files\TVxb\bin\tvxb.exe") Then
                My.Computer.FileSystem.CopyFile("C:\ProgramData\TVxb\ini\TVxb.ini", Application.StartupPath & "\conf\tvxb.ini", True)
                cmdFlow.Text = ""
                cmdFlow.AppendText("! TVxb Version 2.0009" & vbCrLf)
                cmdFlow.AppendText("xmltvimport=")

            End If

            If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\TVxb\bin\tvxb.exe") Then
                My.Computer.FileSystem.CopyFile("C:\ProgramData\TVxb\ini\TVxb.ini", Application.StartupPath & "\conf\tvxb.ini", True)
                cmdFlow.Text = ""
                cmdFlow.AppendText("! TVxb Version 2.0009" & vbCrLf)
                cmdFlow.AppendText("xmltvimport=")
            End If
            For Each fi As System.IO.FileInfo In fiArr
                ' Once XMLfiles holds four entries the loop stops, before the fifth file is added
                ' to cmdFlow and ListBox1, and later files are never read.
                If XMLfiles.Items.Count > 3 Then
                    XMLfiles.BackColor = Color.Red
                    Exit For
                End If
                cmdFlow.AppendText(fi.FullName & ",")
                ' Mid with length minus 4 drops the ".xml" extension, so "BBC.xml" is listed as
                ' "BBC". That name is also the value name under the translate key.
                ListBox1.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\translate\", Mid(fi.Name, 1, Len(fi.Name) - 4), Nothing) = "1" Then
                    XMLfiles.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)), CheckState.Checked)
                    ComboBoxItem4.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))
                Else
                    XMLfiles.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)), CheckState.Unchecked)
                    ComboBoxItem4.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))
                End If
            Next
            ' Every listed file is followed by a comma, so the import line also ends with one.
            cmdFlow.AppendText(vbCrLf)
            cmdFlow.AppendText("xmltvoutput=" & Application.StartupPath & "\EPG\autoEPG.xml" & vbCrLf)
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\conf\tvxb.mxf", cmdFlow.Text, False)
        Else
            For Each fi As System.IO.FileInfo In fiArr

                ListBox1.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))

                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\translate\", Mid(fi.Name, 1, Len(fi.Name) - 4), Nothing) = "1" Then
                    XMLfiles.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)), CheckState.Checked)
                    ComboBoxItem4.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))
                Else
                    XMLfiles.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)), CheckState.Unchecked)
                    ComboBoxItem4.Items.Add((Mid(fi.Name, 1, Len(fi.Name) - 4)))
                End If
            Next
        End If

        ' cmdFlow served only as a buffer for the mxf text and is emptied once the file is
        ' written.
        cmdFlow.Text = ""

        lannG.Items.Add("English")
        lannG.Items.Add("Macedonian")
        lannG.Items.Add("Afrikaans")
        lannG.Items.Add("Albanian")
        lannG.Items.Add("Arabic")
        lannG.Items.Add("Belarusian")
        lannG.Items.Add("Bulgarian")
        lannG.Items.Add("Catalan")
        lannG.Items.Add("Chinese")
        lannG.Items.Add("Croatian")
        lannG.Items.Add("Czech")
        lannG.Items.Add("Danish")
        lannG.Items.Add("Dutch")
        lannG.Items.Add("English")
        lannG.Items.Add("Estonian")
        lannG.Items.Add("Filipino")
        lannG.Items.Add("Finnish")
        lannG.Items.Add("French")
        lannG.Items.Add("Galician")
        lannG.Items.Add("German")
        lannG.Items.Add("Greek")
        lannG.Items.Add("Haitian Creole")
        lannG.Items.Add("Hebrew")
        lannG.Items.Add("Hindi")
        lannG.Items.Add("Hungarian")
        lannG.Items.Add("Icelandic")
        lannG.Items.Add("Indonesian")
        lannG.Items.Add("Irish")
        lannG.Items.Add("Italian")
        lannG.Items.Add("Japanese")
        lannG.Items.Add("Korean")
        lannG.Items.Add("Latvian")
        lannG.Items.Add("Lithuanian")
        lannG.Items.Add("Malay")
        lannG.Items.Add("Maltese")
        lannG.Items.Add("Norwegian")
        lannG.Items.Add("Persian")
        lannG.Items.Add("Polish")
        lannG.Items.Add("Portuguese")
        lannG.Items.Add("Romanian")
        lannG.Items.Add("Russian")
        lannG.Items.Add("Serbian")
        lannG.Items.Add("Slovak")
        lannG.Items.Add("Slovenian")
        lannG.Items.Add("Spanish")
        lannG.Items.Add("Swahili")
        lannG.Items.Add("Swedish")
        lannG.Items.Add("Thai")
        lannG.Items.Add("Turkish")
        lannG.Items.Add("Ukrainian")
        lannG.Items.Add("Vietnamese")
        lannG.Items.Add("Welsh")
        lannG.Items.Add("Yiddish")
        ComboBoxItem5.Items.Add("FTP mode")
        ComboBoxItem5.Items.Add("USB mode")
        ComboBoxItem5.Items.Add("onUSB mode")
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "onLine", "nothing") = "1" Then
            onLinetr.Checked = True
            ToolStripMenuItem23.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "offLine", "nothing") = "1" Then
            locTrans.Checked = True
            ToolStripMenuItem24.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "removeDESC", "nothing") = "1" Then
            remDesc.Checked = True
            ToolStripMenuItem26.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "DESC", "nothing") = "1" Then
            transDesc.Checked = True
            ToolStripMenuItem25.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "fixErrors", "nothing") = "1" Then
            fixERR.Checked = True
            ToolStripMenuItem27.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoGrabb", "nothing") = "1" Then
            CheckBoxItem7.Checked = True
            ToolStripMenuItem29.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoTranslate", "nothing") = "1" Then
            CheckBoxItem8.Checked = True
            ToolStripMenuItem30.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoInject", "nothing") = "1" Then
            autoInject.Checked = True
            ToolStripMenuItem31.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "nothing") = "1" Then
            CheckBoxItem10.Checked = False
            CheckBoxItem11.Checked = True
            CheckBoxItem19.Checked = False
            ToolStripMenuItem3.CheckState = CheckState.Unchecked
            ToolStripMenuItem4.CheckState = CheckState.Checked
            ToolStripMenuItem5.CheckState = CheckState.Unchecked
        End If
        ' This check comes after miniGUI, so if both are "1" the no-GUI choice wins.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "nothing") = "1" Then
            CheckBoxItem10.Checked = False
            CheckBoxItem11.Checked = False
            CheckBoxItem19.Checked = True
            ToolStripMenuItem3.CheckState = CheckState.Unchecked
            ToolStripMenuItem4.CheckState = CheckState.Unchecked
            ToolStripMenuItem5.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "cleanBase", "nothing") = "1" Then
            CheckBoxItem18.Checked = True
            ToolStripMenuItem33.CheckState = CheckState.Checked
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "LEDS", "nothing") = "1" Then
            CheckBoxItem14.Checked = True
            LEDs(0, 0)
            LEDs(1, 0)
            LEDs(2, 0)
            ToolStripMenuItem32.CheckState = CheckState.Checked
        End If
        ' Without a LEDSdriver Run entry the LED option is disabled and hidden, even if it was
        ' restored as checked above.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", "LEDSdriver", "nothing") = "nothing" Then
            CheckBoxItem14.Enabled = False
            ToolStripMenuItem32.Visible = False
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "OwnINJECT", "nothing") = "1" Then
            CheckBoxItem20.Checked = True
            RibbonBar7.Visible = True
        Else : CheckBoxItem2.Checked = True
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "collorCat", "nothing") = "1" Then
            USEcat.Checked = True
            ToolStripMenuItem34.CheckState = CheckState.Checked
        End If
        kazer_box.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\KaZeR", "ID", "nothing")
        TextBoxItem6.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDays", "nothing")
        ' Shows baseDays minus baseDaysDay, for example 14 and 3 give 11. A missing value reads as
        ' 0 through Val.
        TextBoxItem7.TextBox.Text = Val(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDays", "nothing")) - Val(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDaysDay", "nothing"))
        lannG.SelectedItem = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "translateTO", "nothing")
        ' The progress maximum counts the steps the run will take. It starts at one per XML file
        ' and adds the stages enabled below.
        postoprog.Maximum = XMLfiles.Items.Count
        postoprog.Value = 0
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoTranslate", "nothing") = "1" Then
            ' Colour, fix, series and description steps are counted only when autoTranslate is on.
            ' For example, 4 files with 2 checked and colour on give 4 + 2 + 4 = 10.
            postoprog.Maximum = postoprog.Maximum + XMLfiles.CheckedItems.Count
            ToolStripMenuItem30.CheckState = CheckState.Checked
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "collorCat", "nothing") = "1" Then
                postoprog.Maximum = postoprog.Maximum + XMLfiles.Items.Count
                ToolStripMenuItem34.CheckState = CheckState.Checked
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "fixErrors", "nothing") = "1" Then
                postoprog.Maximum = postoprog.Maximum + XMLfiles.Items.Count
                ToolStripMenuItem27.CheckState = CheckState.Checked
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "series", "nothing") = "1" Then
                postoprog.Maximum = postoprog.Maximum + XMLfiles.Items.Count
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "DESC", "nothing") = "1" Then
                postoprog.Maximum = postoprog.Maximum + XMLfiles.Items.Count
                ToolStripMenuItem25.CheckState = CheckState.Checked
            End If
        End If
        For i = 0 To XMLfiles.Items.Count - 1
            ' A missing timeShift value compares equal to "" here, so only files with a non-empty
            ' shift add a step.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", XMLfiles.Items(i), Nothing) = "" Then
                Continue For
            Else
                postoprog.Maximum = postoprog.Maximum + 1
            End If
        Next
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "removeDESC", "nothing") = "1" Then
            postoprog.Maximum = postoprog.Maximum + XMLfiles.Items.Count

        End If

        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoInject", "nothing") = "1" Then
            ' Injection counts as a single step however many files there are.
            postoprog.Maximum = postoprog.Maximum + 1

        End If
        ' The mini window's bar uses the same maximum so both bars show the same fraction.
        miniGUI.mProg.Maximum = postoprog.Maximum
        postoprog.Visible = False
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "nothing") = "1" Then
            ComboBoxItem5.SelectedItem = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", "nothing")
            CheckBoxItem9.Checked = True
            dropXML.Visible = True
            ToolStripMenuItem6.CheckState = CheckState.Unchecked
            ToolStripMenuItem7.CheckState = CheckState.Checked
        Else
            CheckBoxItem9.Checked = False
            CheckBoxItem12.Enabled = False
            CheckBoxItem13.Enabled = False
            ToolStripMenuItem6.CheckState = CheckState.Checked
            ToolStripMenuItem7.CheckState = CheckState.Unchecked
        End If
        ToolStripComboBox4.SelectedItem = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", "nothing")

        ftpURL.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpURL", "nothing")
        ftpUSER.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpUSER", "nothing")
        ftpPASS.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPASS", "nothing")
        ftpPORT.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPORT", "nothing")
        ftpDIR.TextBox.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", "nothing")
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "nothing") = "1" Then
            CheckBoxItem12.Checked = True
            ToolStripComboBox3.SelectedIndex = 1
        End If
        CheckBoxItem12.Checked = True
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "nothing") = "1" Then
            ToolStripComboBox3.SelectedIndex = 0
            CheckBoxItem13.Checked = True
        End If

        ' With power actions off, the power-off and hibernate boxes are disabled but keep the
        ' state restored below.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Power", "nothing") = "1" Then
            CheckBoxItem15.Checked = True
        Else : CheckBoxItem15.Checked = False
            CheckBoxItem16.Enabled = False
            CheckBoxItem17.Enabled = False
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "PowerOff", "nothing") = "1" Then
            CheckBoxItem16.Checked = True
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Hibernate", "nothing") = "1" Then
            CheckBoxItem17.Checked = True
        End If
NOreg:  'Identification code Label13 is to prevent start of GRABBERS    
        ' Both registered and unregistered starts reach this point. The tabs are disabled here in
        ' either case.
        RibbonTabItem5.Select()
        postoprog.Visible = True
        ' The form is shown here so the window is visible while detection and any automatic grab
        ' run below.
        Me.Show()
        Timer1.Enabled = True
        ribbonTabItem1.Enabled = False
        RibbonTabItem2.Enabled = False
        RibbonTabItem8.Enabled = False
        RibbonTabItem4.Enabled = False
        RibbonTabItem6.Enabled = False
        RibbonTabItem7.Enabled = False
        Settings.Enabled = False
        StartDetection()
        ' A "debug" file in the startup folder skips the automatic grab and the database update
        ' and reload.
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\debug") Then
            ribbonControl1.TitleText = "autoEPG - DEBUG MODE!!!"

        Else
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoGrabb", "nothing") = "1" Then
                GrabbEm()
            End If
            ' Pending channel changes are written before the table is reloaded, so the reload does
            ' not discard them.
            Me.CHTableAdapter.Update(Me.ChannelsDataSet2.CH)
            Me.CHTableAdapter.Fill(Me.ChannelsDataSet2.CH)
        End If
    End Sub

End Class
