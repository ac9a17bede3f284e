' Handles the form's tray icon and menus, the choice of window mode, a few appearance settings and
' several background jobs. Most menu handlers save their choice as string flags under
' HKEY_CURRENT_USER\Software\autoEPG, and other handlers read flags such as USBpath and USBmode
' from there. Prio is set by the slider and read when xmltvMERGE starts the reader thread for
' tvxb's output, and m_Process holds that tvxb run. zipIT packs the listed XMLTV files into an
' archive on the USB path, and UNzipIT extracts that archive back into the XMLTV folder.
' CAT_HD_byChannel uses the channel list in MCE.xml to add category and HDTV elements to a guide
' file.
Imports System.Management
Imports Microsoft.Win32
Imports System.Timers
Imports System.Threading
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions

Partial Public Class frmMain

    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Set by xmltvMERGE to the tvxb run, which it waits on. The two threads below are started
    ''' right after that process starts and run StreamOutput and StreamError.
    ''' </summary>
    Private m_Process As Process
    Private m_OutputThread As Thread
    Private m_ErrorThread As Thread
    ''' <summary>
    ''' Only prioSlider assigns this, and only the output thread takes it. Until the slider is moved
    ''' it keeps the enum's default of zero, which is ThreadPriority.Lowest.
    ''' </summary>
    Private Prio As ThreadPriority

    ''' <summary>
    ''' Blocks whichever thread calls it. xmltvMERGE calls it from its own thread, so when that is
    ''' the UI thread the window freezes for the full delay.
    ''' </summary>
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses in this file can bind to these menu, combo
    ''' and checkbox items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CheckBoxItem10 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents CheckBoxItem11 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents CheckBoxItem19 As DevComponents.DotNetBar.CheckBoxItem


#Region "Tray"


    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click

        ' End stops the whole application right after the form closes, so exit does not wait on
        ' other forms such as miniGUI or on running threads.
        Me.Close()
        End
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        Show_hide()
    End Sub

    ''' <summary>
    ''' Shared by the tray menu and the icon double-click. The menu text always names the action
    ''' that the next click will perform, not the current state.
    ''' </summary>
    Private Sub Show_hide()


        If Me.Visible = True Then
            Me.Hide()
            ToolStripMenuItem21.Text = "Show"
        ElseIf Me.Visible = False Then
            Me.Show()
            ToolStripMenuItem21.Text = "Hide"
        End If

    End Sub

#End Region

#Region "GUI"

    ''' <summary>
    ''' This handler and the next two form a three-way mode choice: full window, miniGUI only, or no
    ''' window. Each one checks exactly one of the three menu items and one of the three
    ''' CheckBoxItems. Each writes both registry flags, so at most one of miniGUI and noGUI is "1".
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripMenuItem3.CheckState = CheckState.Checked
        ToolStripMenuItem4.CheckState = CheckState.Unchecked
        ToolStripMenuItem5.CheckState = CheckState.Unchecked
        Me.Visible = True
        miniGUI.Visible = False
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "0")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "0")

        CheckBoxItem10.Checked = True
        CheckBoxItem11.Checked = False
        CheckBoxItem19.Checked = False
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        ToolStripMenuItem3.CheckState = CheckState.Unchecked
        ToolStripMenuItem4.CheckState = CheckState.Checked
        ToolStripMenuItem5.CheckState = CheckState.Unchecked
        Me.Visible = False
        miniGUI.Visible = True
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "1")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "0")

        CheckBoxItem10.Checked = False
        CheckBoxItem11.Checked = True
        CheckBoxItem19.Checked = False
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ToolStripMenuItem3.CheckState = CheckState.Unchecked
        ToolStripMenuItem4.CheckState = CheckState.Unchecked
        ToolStripMenuItem5.CheckState = CheckState.Checked
        Me.Visible = False
        miniGUI.Visible = False
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "0")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "1")

        CheckBoxItem10.Checked = False
        CheckBoxItem11.Checked = False
        CheckBoxItem19.Checked = True
    End Sub

    ''' <summary>
    ''' Items 6 and 7 act as a pair. Item 6 checked means USBmode is "0" and item 7 checked means
    ''' "1". Clicking either one flips both check marks and writes the matching flag, so a click on
    ''' the item that is already checked switches the mode.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If ToolStripMenuItem6.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "1")
            ToolStripMenuItem6.CheckState = CheckState.Unchecked : ToolStripMenuItem7.CheckState = CheckState.Checked
        ElseIf ToolStripMenuItem6.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "0")
            ToolStripMenuItem6.CheckState = CheckState.Checked : ToolStripMenuItem7.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If ToolStripMenuItem7.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "0")
            ToolStripMenuItem7.CheckState = CheckState.Unchecked : ToolStripMenuItem6.CheckState = CheckState.Checked
        ElseIf ToolStripMenuItem7.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "1")
            ToolStripMenuItem7.CheckState = CheckState.Checked : ToolStripMenuItem6.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Only index 1 selects the grabber. Every other index, including -1 when the selection is
    ''' cleared, selects the injector. The two registry flags are always written as opposites.
    ''' </summary>
    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        If ToolStripComboBox3.SelectedIndex = 1 Then
            CheckBoxItem12.Checked = True
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "0")
        Else
            CheckBoxItem13.Checked = True
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "1")
        End If


    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        ' Stores the displayed text rather than the index, so the saved value is whatever string
        ' the combo shows.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", ToolStripComboBox4.Text)

    End Sub


    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click

        ' The main form is only hidden, not closed, so its state and the tray icon stay alive
        ' while FS is shown.
        FS.Show()
        Me.Hide()
    End Sub

#End Region

#Region "ContextMenu"

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Grabb_all()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Process_all()
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        Inject_em()

    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click


        ' If the key or value is missing, the comparison with "1" fails and the HDD panel is
        ' shown. The panels are set before GrabbEm runs.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "nothing") = "1" Then

            modeUSB.Visible = True
            modeHDD.Visible = False
        Else
            modeUSB.Visible = False
            modeHDD.Visible = True

        End If
        GrabbEm()




    End Sub

#End Region

    ''' <summary>The slider sets the priority of the grabbers' output threads; LabelItem29 names it.</summary>
    Private Sub prioSlider_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prioSlider.ValueChanged
        ' Slider values outside 1 to 5 match no case, so both Prio and the label keep their
        ' previous values.
        Select Case prioSlider.Value
            Case 1 : Prio = ThreadPriority.Lowest : LabelItem29.Text = "Lowest"
            Case 2 : Prio = ThreadPriority.BelowNormal : LabelItem29.Text = "Below normal"
            Case 3 : Prio = ThreadPriority.Normal : LabelItem29.Text = "Normal"
            Case 4 : Prio = ThreadPriority.AboveNormal : LabelItem29.Text = "Above normal"
            Case 5 : Prio = ThreadPriority.Highest : LabelItem29.Text = "Highest"
        End Select
    End Sub
    Private Sub iKona_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles iKona.DoubleClick
        Show_hide()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' With the shell used by default, the link opens in the user's registered handler.
        Process.Start("http://social.example/epgfeed")
    End Sub

    Private Sub logoBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles logoBox.DoubleClick

        ' The clipboard text goes into the label first. The check is case-sensitive:
        ' "C:\img\logo.png" passes because its last three characters are "png", but "LOGO.PNG"
        ' fails and the label is cleared. The length guard is needed because Or evaluates every
        ' Mid call. With fewer than four characters, the "jpeg" Mid would start at position zero
        ' or below, which raises an error.
        LabelItem13.Text = Clipboard.GetText
        If Len(LabelItem13.Text) >= 4 AndAlso (Mid(LabelItem13.Text, Len(LabelItem13.Text) - 2, 3) = "jpg" Or Mid(LabelItem13.Text, Len(LabelItem13.Text) - 2, 3) = "png" Or Mid(LabelItem13.Text, Len(LabelItem13.Text) - 2, 3) = "bmp" Or Mid(LabelItem13.Text, Len(LabelItem13.Text) - 3, 4) = "jpeg") Then
            logoBox.ImageLocation = Clipboard.GetText

            LabelItem13.Text = Clipboard.GetText
        Else
            LabelItem13.Text = ""
        End If
    End Sub

    Private Sub logoBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles logoBox.DragDrop

        ' Only the first of the dropped paths is used, and here the extension is not checked.
        ' ImageLocation then loads that path.
        logoBox.ImageLocation = e.Data.GetData(DataFormats.FileDrop).GetValue(0).ToString
        LabelItem13.Text = e.Data.GetData(DataFormats.FileDrop).GetValue(0).ToString
    End Sub


    Private Sub logoBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles logoBox.DragEnter
        ' For anything other than a file drop, the effect stays None and DragDrop never fires, so
        ' logoBox_DragDrop can rely on FileDrop data being there.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub




    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        Dim proc = New Process()
        ' Reads the default value of the App Paths key for XMLTVGUI.exe. If the key is absent,
        ' FileName ends up empty and Start throws.
        proc.StartInfo.FileName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\XMLTVGUI.exe", "", Nothing)

        proc.StartInfo.UseShellExecute = False
        proc.StartInfo.CreateNoWindow = True
        proc.StartInfo.RedirectStandardOutput = True
        proc.StartInfo.RedirectStandardError = True
        proc.StartInfo.RedirectStandardInput = True
        Afinity()
        proc.Start()
        Afinity()
        ' Blocks the calling thread until the external program exits.
        proc.WaitForExit()

    End Sub

    Private Sub ButtonStyleOffice2010Blue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStyleOffice2010Blue.Click
        ' These three handlers switch the global DotNetBar style, each with its own tint colour.
        StyleManager.ChangeStyle(DevComponents.DotNetBar.eStyle.Office2010Blue, Color.AliceBlue)

    End Sub

    Private Sub ButtonItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem54.Click
        StyleManager.ChangeStyle(DevComponents.DotNetBar.eStyle.Office2010Silver, Color.AliceBlue)
    End Sub


    Private Sub ButtonItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem55.Click
        StyleManager.ChangeStyle(DevComponents.DotNetBar.eStyle.Windows7Blue, Color.Blue)

    End Sub

#Region "zipit"
    Private Sub zipIT()
        ' Exceptions are ignored from here on. This includes the delete failing when no earlier
        ' archive exists on the USB path. A failed write of the archive is reported.
        On Error Resume Next
        My.Computer.FileSystem.DeleteFile(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing) & "\autoEPG.zip")

        ' Both zipIT and UNzipIT stop with a message box if unlocking the Chilkat component fails,
        ' before touching any archive.
        Dim zip As New Chilkat.Zip()
        Dim success As Boolean

        success = zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")

        If (success = False) Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If
        zip.NewZip(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing) & "\autoEPG.zip")
        Dim i As Integer
        ' Each list entry is a bare name mapped to StartupPath\XMLTV\<name>.xml, so an entry
        ' "bbc1" adds XMLTV\bbc1.xml. An empty list skips the loop and an empty archive is
        ' written.
        For i = 0 To XMLfiles.Items.Count - 1
            zip.AppendFiles(Application.StartupPath & "\XMLTV\" & XMLfiles.Items(i).ToString & ".xml", True)
        Next
        ' The archive path is USBpath\autoEPG.zip, which is the same file that UNzipIT opens.
        success = zip.WriteZipAndClose()
        If (success = False) Then
            MsgBox(zip.LastErrorText)
        End If
    End Sub

    Private Sub UNzipIT()
        Dim zip As New Chilkat.Zip()
        Dim success As Boolean

        success = zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")

        If (success = False) Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If
        ' If USBpath is missing, the path becomes "\autoEPG.zip" at the drive root, and a failed
        ' open is reported and ends the method.
        success = zip.OpenZip(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing) & "\autoEPG.zip")
        If (success = False) Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If

        zip.Unzip(Application.StartupPath & "\XMLTV")
    End Sub



#End Region

    Private Sub xmltvMERGE()
        Dim tvxbPath As String
        tvxbPath = ""

        ' The 64-bit Program Files path is checked first, and the first install found decides
        ' tvxbPath. Before the run, the live TVxb.ini is backed up to conf\tvxb.ini and then
        ' overwritten with conf\tvxb.mxf. The backup must come first, because the restore after
        ' the run copies it back.
        If My.Computer.FileSystem.FileExists("C:\Program Files\TVxb\bin\tvxb.exe") Then
            tvxbPath = "C:\Program Files\TVxb\bin\tvxb.exe"
            My.Computer.FileSystem.CopyFile("C:\ProgramData\TVxb\ini\TVxb.ini", Application.StartupPath & "\conf\tvxb.ini", True)
            Sleep(1000)
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\conf\tvxb.mxf", "C:\ProgramData\TVxb\ini\TVxb.ini", True)
        ElseIf My.Computer.FileSystem.FileExists("C:\Program Files (x86)\TVxb\bin\tvxb.exe") Then
            tvxbPath = "C:\Program Files (x86)\TVxb\bin\tvxb.exe"
            My.Computer.FileSystem.CopyFile("C:\ProgramData\TVxb\ini\TVxb.ini", Application.StartupPath & "\conf\tvxb.ini", True)
            Sleep(1000)
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\conf\tvxb.mxf", "C:\ProgramData\TVxb\ini\TVxb.ini", True)
        End If

        ' When neither install exists, nothing has been copied yet, so returning here leaves
        ' TVxb.ini untouched.
        If tvxbPath = "" Then

            Exit Sub
        End If
        m_Process = New Process()
        With m_Process.StartInfo
            .FileName = tvxbPath
            .Arguments = "-NoConsole"
            .UseShellExecute = False
            .CreateNoWindow = True
            .RedirectStandardOutput = True
            .RedirectStandardError = True
            .RedirectStandardInput = True
        End With
        Afinity()
        m_Process.Start()
        Afinity()
        ' Both readers are background threads, so they never keep the application alive after
        ' exit.
        m_OutputThread = New Thread(AddressOf StreamOutput)
        m_OutputThread.IsBackground = True
        m_OutputThread.Priority = Prio
        m_OutputThread.Start()

        m_ErrorThread = New Thread(AddressOf StreamError)
        m_ErrorThread.IsBackground = True
        m_ErrorThread.Start()

        ' The restore below runs only after tvxb has exited, so tvxb reads the swapped ini for its
        ' whole run.
        m_Process.WaitForExit()

        ' The two checks are independent, so with both installs present the same backup is copied
        ' back twice, with the same result.
        If My.Computer.FileSystem.FileExists("C:\Program Files\TVxb\bin\tvxb.exe") Then
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\conf\tvxb.ini", "C:\ProgramData\TVxb\ini\TVxb.ini", True)
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\TVxb\bin\tvxb.exe") Then
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\conf\tvxb.ini", "C:\ProgramData\TVxb\ini\TVxb.ini", True)
        End If

    End Sub

    ''' <summary>
    ''' Walks every channel in MCE.xml and, for channels whose cid occurs in the guide file FName,
    ''' changes that file's programme nodes in place.
    ''' </summary>
    Private Sub CAT_HD_byChannel(ByVal FName As String)

        Dim epg As String
        Dim tempDName As String
        Dim tempCid As String

        Dim guide As New Chilkat.Xml
        Dim channels As New Chilkat.Xml
        Dim newNode As Chilkat.Xml


        Dim xmlReader As System.IO.StreamReader
        channels.LoadXmlFile(Application.StartupPath & "\EPG\MCE.xml")
        channels.GetChildWithTag("Channels")
        Dim channelCount As Long = channels.NumChildren

        xmlReader = New System.IO.StreamReader(FName)
        epg = xmlReader.ReadToEnd()
        xmlReader.Close()


        ' With no channels, the loop does not run and FName is left unchanged.
        For i = 0 To channelCount - 1

            channels.GetChild2(i)
            tempCid = channels.GetAttrValue("cid")

            ' The cid is looked for as literal text in the whole file, so this is only a
            ' prefilter. The exact match is made below. The file is loaded and saved only for
            ' channels that pass it.
            If System.Text.RegularExpressions.Regex.IsMatch(epg, System.Text.RegularExpressions.Regex.Escape(tempCid)) Then

                ' The guide is reloaded from FName on every matching channel, so it includes the
                ' changes saved for earlier channels. Each match costs one full load and one full
                ' save.
                guide.LoadXmlFile(FName)
                Dim node As Chilkat.Xml
                node = guide.FirstChild

                Do While node IsNot Nothing

                    tempDName = node.GetAttrValue("channel") 'Dname

                    ' The programme's channel attribute must equal the cid exactly, case included.
                    If tempDName = channels.GetAttrValue("cid") Then
                        ' Category and HD are decided separately, so a programme can get both.
                        ' With CAT "Sports" and HD "True", a programme gains <category
                        ' lang="en">Sports</category> and <video><quality>HDTV</quality></video>.
                        ' An empty CAT adds no category, and any HD value other than "True" adds
                        ' no video element.
                        If channels.GetAttrValue("CAT") = "" Then
                        Else

                            node.NewChild("category", channels.GetAttrValue("CAT")).AddAttribute("lang", "en")
                            ' TextBox5 is overwritten for each change, so it shows only the latest
                            ' one, while cmdFlow keeps a timestamped line for every change.
                            miniGUI.TextBox5.Text = " Channel " & channels.GetAttrValue("name").ToString & " / Show " & node.GetChildContent("title").ToString & " / applied " & channels.GetAttrValue("CAT")
                            cmdFlow.AppendText(DateTime.Now & " Channel " & channels.GetAttrValue("name").ToString & " / Show " & node.GetChildContent("title").ToString & " / applied " & channels.GetAttrValue("CAT") & vbNewLine)
                        End If
                        If channels.GetAttrValue("HD") = "True" Then
                            newNode = node.NewChild("video", "")
                            newNode.NewChild("quality", "HDTV")
                            miniGUI.TextBox5.Text = " Channel " & channels.GetAttrValue("name").ToString & " / Show " & node.GetChildContent("title").ToString & " / applied HDTV "
                            cmdFlow.AppendText(DateTime.Now & " Channel " & channels.GetAttrValue("name").ToString & " / Show " & node.GetChildContent("title").ToString & " / applied HDTV " & vbNewLine)
                        End If

                    End If
                    guide.GetRoot2()
                    ' node is separate from guide's own position, so the walk moves on through
                    ' node. NextSibling returns Nothing after the last top-level child, which ends
                    ' the loop.
                    node = node.NextSibling()
                Loop

                ' Saves over FName, so the changes persist for the next channel's reload.
                guide.SaveXml(FName)


            End If
            ' GetChild2 moves channels itself, so it must return to the root here. Otherwise the next
            ' GetChild2(i) would index into the previous channel's children.
            channels.GetRoot2()

        Next
    End Sub


#Region "Sql"

    ''' <summary>
    ''' get_from_DB runs first and do_ChannelsXML last. The adapter writes the dataset back only
    ''' when no Ox64 file sits in the startup folder.
    ''' </summary>
    Private Sub ButtonItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem10.Click
        get_from_DB()
        ' FileExists is true only for a file named Ox64, not for a folder of that name.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Ox64") Then

        Else
            ' Update writes the inserted, changed and deleted rows of the CH table back to the
            ' database.
            Me.CHTableAdapter.Update(Me.ChannelsDataSet2.CH)
        End If
        do_ChannelsXML()


    End Sub


#End Region


End Class
