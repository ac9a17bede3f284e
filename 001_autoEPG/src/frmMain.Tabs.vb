Imports System.IO
Imports System.Xml

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Start"

    ''' <summary>
    ''' frmMain_Load leaves every tab disabled and the About tab selected. A registered copy gets its
    ''' tabs back here; an unregistered one keeps the About tab alone, with Label13 shown.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If Not m_Registered Then Exit Sub
        ribbonTabItem1.Enabled = True
        RibbonTabItem2.Enabled = True
        RibbonTabItem4.Enabled = True
        RibbonTabItem6.Enabled = True
        RibbonTabItem7.Enabled = True
        RibbonTabItem8.Enabled = True
        Settings.Enabled = True
        ComboBoxItem4.Enabled = True
        ButtonItem22.Enabled = True
        ButtonItem23.Enabled = True
        ButtonItem25.Enabled = True
        cboChannel.Enabled = True
        cboDay.Enabled = True
    End Sub

    ''' <summary>Shows the window mode restored by frmMain_Load: full window, the mini window or the tray alone.</summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        iKona.Visible = True
        If CheckBoxItem11.Checked Then
            miniGUI.Show()
        ElseIf CheckBoxItem19.Checked Then
            noGUI()
        End If
    End Sub

    ''' <summary>A clean close clears the "state" mark that frmMain_Load sets against a crashed run.</summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "state", "0")
    End Sub

    Private Sub ribbonTabItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonTabItem1.Click
        If lista.SelectedIndex < 0 AndAlso lista.Items.Count > 0 Then lista.SelectedIndex = 0
    End Sub

    ''' <summary>The mini window's bar follows the main one.</summary>
    Private Sub postoprog_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles postoprog.ValueChanged
        miniGUI.mProg.Value = Math.Min(postoprog.Value, miniGUI.mProg.Maximum)
    End Sub

    Private Sub buttonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonNew.Click
        ResetA()
    End Sub

    Private Sub buttonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSave.Click
        SaveMe()
    End Sub

#End Region

#Region "Registration"

    ''' <summary>
    ''' Keeps the e-mail and opens the request for a code in the program's own way of opening an
    ''' address, with the e-mail and this machine's processor id, which frmMain_Load checks too.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_mail", TextBox13.Text)
        Process.Start("mailto:?subject=autoEPG%20registration&body=" & Uri.EscapeDataString(TextBox13.Text & vbLf & ReadProcessorId()))
    End Sub

    ''' <summary>This machine's processor id, through WMI.</summary>
    Private Function ReadProcessorId() As String
        Dim processorId As String = ""
        Dim processor As Object = GetObject("winmgmts:").InstancesOf("Win32_Processor")
        Dim itemX As Object
        ' On a machine with several processors only the last ProcessorId is kept.
        For Each itemX In processor
            processorId = itemX.ProcessorId
        Next itemX
        Return processorId
    End Function

    ''' <summary>Stores the e-mail and the code; frmMain_Load checks them at the next start.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_mail", TextBox13.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "reg_code", TextBox14.Text)
        MsgBox("The code is stored and will be checked when autoEPG starts again.")
    End Sub

#End Region

#Region "Categories"

    ''' <summary>The categories that ComboBoxItem3 offers, in the order of ButtonItem11 to ButtonItem15.</summary>
    Private Sub CategoryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem11.Click, ButtonItem12.Click, ButtonItem13.Click, ButtonItem14.Click, ButtonItem15.Click
        Dim categories As New Dictionary(Of Object, String) From {{ButtonItem11, "Movies"}, {ButtonItem12, "Family/Kids"}, {ButtonItem13, "Sport"}, {ButtonItem14, "News"}, {ButtonItem15, "Special"}}
        SetCategory(categories(sender))
    End Sub

    ''' <summary>A double click takes the category off the channel.</summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        SetCategory("")
    End Sub

    ''' <summary>Gives the channel selected in ListBox2 the category in the channels grid, where Save keeps it.</summary>
    Private Sub SetCategory(ByVal category As String)
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        Dim channel As Utils.MyListBoxItem = ListBox2.SelectedItem
        For Each row As DataGridViewRow In chGridd.Rows
            If row.Cells(2).Value IsNot Nothing AndAlso row.Cells(2).Value.ToString = channel.itemData Then row.Cells(5).Value = category
        Next
        ListBox1_SelectedIndexChanged(ListBox1, EventArgs.Empty)
    End Sub

    Private Sub RibbonTabItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonTabItem6.Click
        If ListBox1.SelectedIndex < 0 AndAlso ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>Lists the channels of the grabbed file with the category each has in the channels grid.</summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim selected As Integer = ListBox2.SelectedIndex
        ListBox2.Items.Clear()
        If ListBox1.SelectedItem Is Nothing OrElse Not File.Exists(Application.StartupPath & "\RAW\" & ListBox1.SelectedItem.ToString & ".xml") Then Exit Sub
        For Each channel As Utils.MyListBoxItem In ChannelsOf(Application.StartupPath & "\RAW\" & ListBox1.SelectedItem.ToString & ".xml")
            Dim category As String = ""
            For Each row As DataGridViewRow In chGridd.Rows
                If row.Cells(2).Value IsNot Nothing AndAlso row.Cells(2).Value.ToString = channel.itemData Then category = row.Cells(5).Value.ToString
            Next
            channel.itemText &= If(category = "", "", "  > " & category)
            ListBox2.Items.Add(channel)
        Next
        If selected < ListBox2.Items.Count Then ListBox2.SelectedIndex = selected
    End Sub

    Private Shared Function LoadGuide(ByVal fileName As String) As XmlDocument
        Dim doc As New XmlDocument()
        Using reader As XmlReader = XmlReader.Create(fileName, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore})
            doc.Load(reader)
        End Using
        Return doc
    End Function

    ''' <summary>The channels of an XMLTV file: the id as itemData, the display name as itemText.</summary>
    Private Shared Function ChannelsOf(ByVal fileName As String) As List(Of Utils.MyListBoxItem)
        Dim channels As New List(Of Utils.MyListBoxItem)
        For Each channel As XmlElement In LoadGuide(fileName).SelectNodes("/tv/channel")
            channels.Add(New Utils.MyListBoxItem With {.itemData = channel.GetAttribute("id"), .itemText = channel.SelectSingleNode("display-name")?.InnerText})
        Next
        Return channels
    End Function

#End Region

#Region "Listings"

    Private m_Listing As New List(Of Utils.ProgrammeDetail)

    ''' <summary>Reads the file chosen in ComboBoxItem4 (processed if it is, else as grabbed) and offers its channels and days.</summary>
    Private Sub ButtonItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem23.Click
        If ComboBoxItem4.SelectedItem Is Nothing Then Exit Sub
        Dim fileName As String = GuideFile(ComboBoxItem4.SelectedItem.ToString)
        If Not File.Exists(fileName) Then Exit Sub
        Dim names As New Dictionary(Of String, String)
        cboChannel.Items.Clear()
        For Each channel As Utils.MyListBoxItem In ChannelsOf(fileName)
            names(channel.itemData) = channel.itemText
            cboChannel.Items.Add(New Utils.DigiTVChannel With {.LCN = cboChannel.Items.Count + 1, .ChannelName = channel.itemText, .Freq = channel.itemData})
        Next
        m_Listing.Clear()
        For Each programme As XmlElement In LoadGuide(fileName).SelectNodes("/tv/programme")
            Dim start As DateTime = XmltvTime(programme.GetAttribute("start"))
            m_Listing.Add(New Utils.ProgrammeDetail With {
                .ChannelID = programme.GetAttribute("channel"),
                .ChannelName = If(names.ContainsKey(programme.GetAttribute("channel")), names(programme.GetAttribute("channel")), ""),
                .Subtitle = programme.SelectSingleNode("title")?.InnerText,
                .Desc = programme.SelectSingleNode("desc")?.InnerText,
                .Start = start,
                .Duration = CInt(XmltvTime(programme.GetAttribute("stop")).Subtract(start).TotalMinutes),
                .DurUnits = "minutes"})
        Next
        cboDay.Items.Clear()
        For Each day As Date In m_Listing.Select(Function(p) p.Start.Date).Distinct().OrderBy(Function(d) d)
            cboDay.Items.Add(New Utils.MyListBoxItem With {.itemData = day.ToString("yyyyMMdd"), .itemText = day.ToLongDateString})
        Next
        If cboChannel.Items.Count > 0 Then cboChannel.SelectedIndex = 0
        If cboDay.Items.Count > 0 Then cboDay.SelectedIndex = 0
    End Sub

    ''' <summary>An XMLTV time, "yyyyMMddHHmmss" and an optional offset, as the local time of the guide.</summary>
    Friend Shared Function XmltvTime(ByVal value As String) As DateTime
        If Len(value) < 12 Then Return DateTime.MinValue
        Return DateTime.ParseExact(value.Substring(0, Math.Min(14, value.Split(" "c)(0).Length)).PadRight(14, "0"c), "yyyyMMddHHmmss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Fills lvw1 with the programmes of the chosen channel on the chosen day.</summary>
    Private Sub Listing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannel.SelectedIndexChanged, cboDay.SelectedIndexChanged
        lvw1.Rows.Clear()
        If cboChannel.SelectedItem Is Nothing OrElse cboDay.SelectedItem Is Nothing Then Exit Sub
        Dim channel As Utils.DigiTVChannel = cboChannel.SelectedItem
        Dim day As Utils.MyListBoxItem = cboDay.SelectedItem
        For Each programme As Utils.ProgrammeDetail In m_Listing.Where(Function(p) p.ChannelID = channel.Freq AndAlso p.Start.ToString("yyyyMMdd") = day.itemData).OrderBy(Function(p) p.Start)
            lvw1.Rows.Add(programme.Start.ToString("HH:mm"), programme.Start.AddMinutes(programme.Duration).ToString("HH:mm"), programme.Subtitle, programme.Desc)
        Next
    End Sub

#End Region

End Class

''' <summary>The listings window of the tray's "Show Listings": the programmes of the Listings tab; closing it brings the main window back.</summary>
Public Class FS
    Inherits Form

    Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "autoEPG listings"
        Size = New Size(640, 400)
        Controls.Add(grid)
    End Sub

    Private Sub FS_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        grid.Columns.Clear()
        grid.Rows.Clear()
        For Each column As DataGridViewColumn In frmMain.lvw1.Columns
            grid.Columns.Add(column.Name, column.HeaderText)
        Next
        For Each row As DataGridViewRow In frmMain.lvw1.Rows
            If Not row.IsNewRow Then grid.Rows.Add(row.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
        Next
    End Sub

    Private Sub FS_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Show()
    End Sub
End Class
