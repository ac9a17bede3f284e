Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Process"

    Private Function Setting(ByVal name As String) As Boolean
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", name, "nothing") = "1"
    End Function

    ''' <summary>
    ''' Shows the icons named for the running stage in the Progress bar and in the mini window, and
    ''' hides the other stage icons: imgG grab, imgED processing, imgI and imgB (BigScreen EPG) inject,
    ''' imgCopy the server/client copy. A shown icon of the mini window brings the main one back.
    ''' </summary>
    Private Sub ShowStage(ByVal ParamArray icons As String())
        For Each icon As PictureBox In {imgG, imgB, imgCopy, miniGUI.imgG, miniGUI.imgED, miniGUI.imgI, miniGUI.imgB, miniGUI.imgCopy}
            icon.Visible = icons.Contains(icon.Name)
        Next
    End Sub

    Private Sub StepDone()
        postoprog.Value = Math.Min(postoprog.Value + 1, postoprog.Maximum)
        postoprog.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Takes each grabbed file from RAW\ into XMLTV\ and runs the steps that frmMain_Load counts
    ''' for postoprog, in its order: translation of the ticked files, categories, fix errors, series,
    ''' descriptions, time shift and removal of descriptions. Each step on a file moves postoprog by one;
    ''' the copy is not a step of its own (frmMain_Load counts one step a file for the grab).
    ''' </summary>
    Private Sub Process_all()
        If Not m_Registered Then Exit Sub
        ShowStage("imgED")
        LEDs(1, 1)
        postoprog.Visible = True
        CleanBase()
        Dim files As New List(Of String)
        For Each item As Object In XMLfiles.Items
            files.Add(item.ToString)
            If File.Exists(Application.StartupPath & "\RAW\" & item.ToString & ".xml") Then
                File.Copy(Application.StartupPath & "\RAW\" & item.ToString & ".xml", XmltvFile(item.ToString), True)
            End If
        Next
        For Each item As Object In XMLfiles.CheckedItems
            EditGuide(item.ToString, Sub(doc) TranslateAll(doc, item.ToString, "title"))
        Next
        If Setting("collorCat") Then ForEachFile(files, Sub(name) CAT_HD_byChannel(XmltvFile(name)))
        If Setting("fixErrors") Then ForEachFile(files, Sub(name) EditGuide(name, AddressOf FixErrors, False))
        If Setting("series") Then ForEachFile(files, Sub(name) EditGuide(name, AddressOf MarkSeries, False))
        If Setting("DESC") Then
            ForEachFile(files, Sub(name) If XMLfiles.CheckedItems.Contains(name) Then EditGuide(name, Sub(doc) TranslateAll(doc, name, "desc"), False))
        End If
        For Each name As String In files
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", name, Nothing) = "" Then Continue For
            XMLShift(XmltvFile(name), name)
            StepDone()
        Next
        If Setting("removeDESC") Then ForEachFile(files, Sub(name) EditGuide(name, AddressOf RemoveDescriptions, False))
        LEDs(1, 0)
    End Sub

    Private Function XmltvFile(ByVal name As String) As String
        Return Application.StartupPath & "\XMLTV\" & name & ".xml"
    End Function

    ''' <summary>A listed guide's file: processed where it is, else as grabbed.</summary>
    Private Function GuideFile(ByVal name As String) As String
        Return If(File.Exists(XmltvFile(name)), XmltvFile(name), Application.StartupPath & "\RAW\" & name & ".xml")
    End Function

    Private Sub ForEachFile(ByVal files As List(Of String), ByVal work As Action(Of String))
        For Each name As String In files
            If File.Exists(XmltvFile(name)) Then work(name)
            StepDone()
        Next
    End Sub

    ''' <summary>Loads XMLTV\name.xml, lets edit change it and saves it; a step of its own unless counted by the caller.</summary>
    Private Sub EditGuide(ByVal name As String, ByVal edit As Action(Of XmlDocument), Optional ByVal ownStep As Boolean = True)
        If File.Exists(XmltvFile(name)) Then
            Dim doc As XmlDocument = LoadGuide(XmltvFile(name))
            edit(doc)
            doc.Save(XmltvFile(name))
        End If
        If ownStep Then StepDone()
    End Sub

    ''' <summary>Translates the text of every element of the tag in the file's programmes, showing each on the Progress tab.</summary>
    Private Sub TranslateAll(ByVal doc As XmlDocument, ByVal name As String, ByVal tag As String)
        Dim language As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "translateTO", Nothing)
        Dim nodes As XmlNodeList = doc.SelectNodes("/tv/programme/" & tag)
        TextBox6.Text = name
        TextBox3.Text = language
        TextBox11.Text = nodes.Count.ToString
        TextBox10.Text = "0"
        Dim known As New Dictionary(Of String, String)
        If File.Exists(BaseFile(language)) Then
            For Each line As String In File.ReadAllLines(BaseFile(language))
                Dim pair As String() = line.Split(ControlChars.Tab)
                If pair.Length = 2 Then known(pair(0)) = pair(1)
            Next
        End If
        For i As Integer = 0 To nodes.Count - 1
            Dim node As XmlElement = DirectCast(nodes(i), XmlElement)
            TextBox2.Text = node.GetAttribute("lang")
            TextBox4.Text = node.InnerText
            node.InnerText = Translate(node.InnerText, language, known)
            TextBox5.Text = node.InnerText
            LB1.Items.Add(TextBox4.Text & " > " & TextBox5.Text)
            TextBox7.Text = (i + 1).ToString
        Next
    End Sub

    Private Function BaseFile(ByVal language As String) As String
        Return Application.StartupPath & "\conf\base" & language & ".txt"
    End Function

    ''' <summary>
    ''' With local translation the offline base answers first; with online translation the
    ''' service answers the rest, and each answer goes into the base, and into known, the base as
    ''' TranslateAll read it. Text neither knows stays.
    ''' </summary>
    Private Function Translate(ByVal text As String, ByVal language As String, ByVal known As Dictionary(Of String, String)) As String
        If Setting("offLine") AndAlso known.ContainsKey(text) Then
            TextBox9.Text = known(text)
            TextBox10.Text = (Val(TextBox10.Text) + 1).ToString
            Return known(text)
        End If
        If Not Setting("onLine") Then Return text
        Dim translated As String
        Using client As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
            translated = client.DownloadString(My.Settings.TranslateService & "?to=" & Uri.EscapeDataString(language) & "&text=" & Uri.EscapeDataString(text))
        End Using
        File.AppendAllText(BaseFile(language), text.Replace(ControlChars.Tab, " ") & ControlChars.Tab & translated.Replace(ControlChars.Tab, " ") & vbNewLine)
        known(text.Replace(ControlChars.Tab, " ")) = translated.Replace(ControlChars.Tab, " ")
        Return translated
    End Function

    ''' <summary>
    ''' baseDaysDay counts the days since the base was last reloaded, from the day of the run that
    ''' last counted (baseDaysDate); with "periodically reload the base" on, the base is emptied once
    ''' it reaches baseDays.
    ''' </summary>
    Private Sub CleanBase()
        Dim counted As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDaysDate", Nothing)
        Dim passed As Integer = If(Len(counted) = 0, 1, CInt(Today.Subtract(Date.ParseExact(counted, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)).TotalDays))
        Dim day As Integer = Val(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDaysDay", "0")) + passed
        If Setting("cleanBase") AndAlso day >= Val(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDays", "0")) Then
            For Each f As String In Directory.GetFiles(Application.StartupPath & "\conf\", "base*.txt")
                File.Delete(f)
            Next
            day = 0
        End If
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDaysDay", day.ToString)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDaysDate", Today.ToString("yyyyMMdd"))
    End Sub

    ''' <summary>Mends what translation leaves in titles: entities, doubled spaces and a lower-case first letter.</summary>
    Private Sub FixErrors(ByVal doc As XmlDocument)
        For Each node As XmlNode In doc.SelectNodes("/tv/programme/title")
            Dim text As String = System.Text.RegularExpressions.Regex.Replace(WebUtility.HtmlDecode(node.InnerText), "\s+", " ").Trim()
            If text.Length > 0 Then text = Char.ToUpper(text(0)) & text.Substring(1)
            node.InnerText = text
        Next
    End Sub

    ''' <summary>A title shown more than once is a series: its programmes get the category "Series".</summary>
    Private Sub MarkSeries(ByVal doc As XmlDocument)
        Dim programmes As List(Of XmlElement) = doc.SelectNodes("/tv/programme").Cast(Of XmlElement).ToList()
        For Each group In programmes.GroupBy(Function(p) p("title")?.InnerText).Where(Function(g) g.Key IsNot Nothing AndAlso g.Count() > 1)
            For Each programme As XmlElement In group
                If programme.SelectSingleNode("category[.='Series']") Is Nothing Then
                    Dim category As XmlElement = doc.CreateElement("category")
                    category.SetAttribute("lang", "en")
                    category.InnerText = "Series"
                    programme.AppendChild(category)
                End If
            Next
        Next
    End Sub

    Private Sub RemoveDescriptions(ByVal doc As XmlDocument)
        For Each node As XmlNode In doc.SelectNodes("/tv/programme/desc")
            node.ParentNode.RemoveChild(node)
        Next
    End Sub

    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        Process_all()
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        miniGUI.TextBox5.Text = TextBox6.Text & ": " & TextBox7.Text & " / " & TextBox11.Text & "  " & TextBox5.Text
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Label9.Text = "title from Base (" & TextBox10.Text & ")"
    End Sub

    Private Sub remDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remDesc.Click
        ToolStripMenuItem26.Checked = remDesc.Checked
    End Sub

    Private Sub transDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles transDesc.Click
        ToolStripMenuItem25.Checked = transDesc.Checked
    End Sub

#End Region

#Region "Inject"

    ''' <summary>
    ''' With "use autoEPG" the files go through conf\tvxb.mxf and xmltvMERGE; otherwise BigScreen EPG
    ''' takes each listed file, processed where it is, else as grabbed. The injector's finished run is
    ''' its one postoprog step (the "%" line); then the power action the settings ask for.
    ''' </summary>
    Private Sub Inject_em()
        If Not m_Registered Then Exit Sub
        ShowStage("imgI", "imgB")
        LEDs(2, 1)
        If Setting("OwnINJECT") Then
            xmltvMERGE()
        Else
            Dim files As New List(Of String)
            For Each item As Object In XMLfiles.Items
                Dim guide As String = GuideFile(item.ToString)
                If File.Exists(guide) Then files.Add("""" & guide & """")
            Next
            RunGrabber(AppPath("bsEPG.exe"), "--import " & String.Join(" ", files))
        End If
        LEDs(2, 0)
        If Setting("Power") Then
            If Setting("PowerOff") Then
                Process.Start(AppPath("shutdown.exe"), "-s -t 60")
            ElseIf Setting("Hibernate") Then
                Process.Start(AppPath("rundll32.exe"), "powrprof.dll,SetSuspendState Hibernate")
            End If
        End If
    End Sub

    Private Sub ButtonItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem7.Click
        Inject_em()
    End Sub

#End Region

#Region "Reset"

    ''' <summary>
    ''' Deletes the grabbed and processed files and empties the lists and the progress; with "reload
    ''' the base" the offline base goes too. In portable mode the files under USBpath are taken in.
    ''' </summary>
    Private Sub ResetA()
        For Each folder As String In {"\RAW\", "\XMLTV\"}
            For Each f As String In Directory.GetFiles(Application.StartupPath & folder, "*.xml")
                File.Delete(f)
            Next
        Next
        If Setting("cleanBase") Then
            For Each f As String In Directory.GetFiles(Application.StartupPath & "\conf\", "base*.txt")
                File.Delete(f)
            Next
        End If
        XMLfiles.Items.Clear()
        ListBox1.Items.Clear()
        ComboBoxItem4.Items.Clear()
        postoprog.Value = 0
        cmdFlow.Text = ""
        If Setting("USBmode") Then
            PortableMode(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing), Application.StartupPath & "\RAW\")
            For Each f As String In Directory.GetFiles(Application.StartupPath & "\RAW\", "*.xml")
                ListGuideFile(Path.GetFileNameWithoutExtension(f))
            Next
        End If
    End Sub

    Private Sub ButtonItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem3.Click
        ResetA()
    End Sub

    ''' <summary>Deletes the grabbed and processed file of the file selected in XMLfiles.</summary>
    Private Sub ButtonItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem6.Click
        If XMLfiles.SelectedItem Is Nothing Then Exit Sub
        Dim name As String = XMLfiles.SelectedItem.ToString
        File.Delete(Application.StartupPath & "\RAW\" & name & ".xml")
        File.Delete(XmltvFile(name))
        XMLfiles.Items.Remove(name)
        ListBox1.Items.Remove(name)
        ComboBoxItem4.Items.Remove(name)
    End Sub

#End Region

#Region "Server / client"

    ''' <summary>The server hands its processed files on: zipped onto USBpath, and in FTP mode uploaded; onUSB mode copies them.</summary>
    Private Sub SyncServer()
        ShowStage("imgCopy")
        Dim usbPath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing)
        Select Case My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", Nothing)
            Case "onUSB mode"
                PortableMode(Application.StartupPath & "\XMLTV\", usbPath & "\")
            Case "FTP mode"
                zipIT()
                ftpPUT(usbPath & "\autoEPG.zip", "autoEPG.zip")
            Case Else
                zipIT()
        End Select
    End Sub

    ''' <summary>The client takes the server's files in (downloaded in FTP mode and unzipped; onUSB mode copies them) and lists them.</summary>
    Private Sub SyncClient()
        ShowStage("imgCopy")
        Dim usbPath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing)
        Select Case My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", Nothing)
            Case "onUSB mode"
                PortableMode(usbPath & "\", Application.StartupPath & "\XMLTV\")
            Case "FTP mode"
                check_ftp()
                ftpGET("autoEPG.zip", usbPath & "\autoEPG.zip")
                UNzipIT()
            Case Else
                UNzipIT()
        End Select
        For Each f As String In Directory.GetFiles(Application.StartupPath & "\XMLTV\", "*.xml")
            ListGuideFile(Path.GetFileNameWithoutExtension(f))
        Next
    End Sub

    Private Sub ButtonItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem27.Click
        If Not m_Registered Then Exit Sub
        If Setting("USBmode_grabber") Then
            SyncServer()
        Else
            SyncClient()
        End If
    End Sub

#End Region

End Class
