' Keeps the channel grid chGridd in step with XMLTV guide files and moves EPG files to and from an
' FTP server and a USB drive, reading its settings from HKCU\Software\autoEPG. get_from_DB adds
' channels from each file listed in XMLfiles to the grid, and do_ChannelsXML writes the grid rows
' out to EPG\MCE.xml. The cell-click handler copies the current row into the side panel, and
' ButtonItem20 writes the panel back; LabelItem10 holds the row index between those two calls.
' XMLShift rewrites a guide file's time zone offsets by a shift stored in the registry. The drive
' watcher handler finds the new disk's drive letters and hands them to PTSafe through the shared
' field details.
Imports System.IO
Imports System.Resources
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports System.Globalization.CultureInfo
Imports System.Management
Imports System.Management.ManagementEventWatcher

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    ''' <summary>
    ''' Rewrites one kind of offset text in FName by the shift stored under the value named Xfil.
    ''' The forms "-0300\"" through "0300\"" are tried in that order, and only the first form found
    ''' in the file is replaced.
    ''' </summary>
    Private Sub XMLShift(ByVal FName As String, ByVal Xfil As String)

        Dim timeOFF As String
        Dim replacement As String
        Dim pattern As String
        Dim options As System.Text.RegularExpressions.RegexOptions = RegexOptions.None

        ' A missing or empty shift value ends the method before the file is read.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", Xfil, Nothing) = "" Then
            Exit Sub
        End If
        timeOFF = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", Xfil, Nothing)

        pattern = ""
        For i As Integer = -3 To 3
            If i = -3 Then pattern = "-0300"""
            If i = -2 Then pattern = "-0200"""
            If i = -1 Then pattern = "-0100"""
            If i = 0 Then pattern = "0000"""
            If i = 1 Then pattern = "0100"""
            If i = 2 Then pattern = "0200"""
            If i = 3 Then pattern = "0300"""

            replacement = ""
            options = RegexOptions.IgnoreCase
            ' An empty or missing file name skips every pass, so the method ends without writing
            ' anything.
            If FName = "" Then
                Continue For
            End If
            If Not (File.Exists(FName)) Then
                Continue For
            End If
            Dim r As IO.StreamReader
            Dim s As String
            Dim found As Integer = 0
            ' The file is read again on each pass, because nothing is written until a pass finds
            ' its pattern.
            r = IO.File.OpenText(FName)
            s = r.ReadToEnd()
            r.Close()
            r.Dispose()
            If Regex.IsMatch(s, pattern, options) Then
                found = 1
                ' The new offset is i plus the stored shift minus 3. For example, with a shift of
                ' "2" and a file holding "0100\"" (i = 1), the result is 0 and the replacement is
                ' "0000\"". With a shift of "1" and "-0100\"" (i = -1), the result is -3 and the
                ' replacement is "-0300\"".
                timeOFF = (i + timeOFF) - 3

                ' Both branches format the result the same way: a negative value is written as
                ' "-0" followed by its absolute value, and any other value as "0" followed by the
                ' value.
                If i < 0 Then
                    If timeOFF < 0 Then
                        timeOFF = -timeOFF
                        replacement = "-0" & timeOFF & "00"""
                    Else : replacement = "0" & timeOFF & "00"""
                    End If
                End If


                If i > -1 Then
                    If timeOFF < 0 Then
                        timeOFF = -timeOFF
                        replacement = "-0" & timeOFF & "00"""
                    Else : replacement = "0" & timeOFF & "00"""
                    End If
                End If
                s = Regex.Replace(s, pattern, replacement, options)

            End If
            If found = 1 Then
                ' Setting the attributes to Archive alone clears attributes such as ReadOnly, so
                ' that the StreamWriter below can overwrite the file.
                File.SetAttributes(FName, FileAttributes.Archive)
                Dim streamwriter As New StreamWriter(FName)
                streamwriter.Write(s)
                streamwriter.Close()
                ' Returning here keeps later patterns from matching the text just written.
                ' Otherwise a new "0000\"" could be shifted again on the next pass.
                Exit Sub
            End If
        Next
    End Sub


    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem16.Click
        get_from_DB()

    End Sub
    ''' <summary>
    ''' Walks the top-level elements of XMLTV\XMLTVen.xml from the first child onward and shows the
    ''' src attribute of each element's icon child in a message box.
    ''' </summary>
    Private Sub logo_from_DB()

        Dim xml As New Chilkat.Xml

        xml.LoadXmlFile(Application.StartupPath & "\XMLTV\XMLTVen.xml")
        xml.FirstChild2()
        While (IsNothing(xml) = False)

            MsgBox(xml.FindChild("icon").GetAttrValue("src"))

            xml = xml.NextSibling
        End While
    End Sub
    ''' <summary>
    ''' Appends channels from every XMLTV file listed in XMLfiles to the grid, starting at the first
    ''' row whose name cell is empty. A channel is skipped when its id already appears in cell 2 of
    ''' an earlier row.
    ''' </summary>
    Private Sub get_from_DB()

        Dim logo As String
        Dim chid As String
        Dim prev As String
        Dim i As Integer
        Dim j As Integer
        Dim row As Integer = 0
        ' Moves row forward to the first row with an empty name cell, which becomes the next row
        ' to fill.
        Do While Len(chGridd.Rows(row).Cells(1).Value.ToString) > 0
            row = row + 1
        Loop
        postoprog.Visible = True
        posto.Text = ""
        posto.Visible = True
        ' The progress bar advances one step for each file.
        postoprog.Maximum = XMLfiles.Items.Count


        Dim xml As New Chilkat.Xml
        Dim epgX As New Chilkat.Xml
        Dim chNode As Chilkat.Xml

        For x = 0 To XMLfiles.Items.Count - 1
            For j = 2 To row + 1
                Try

                    prev = chGridd.Rows(row - 1).Cells(2).Value
                Catch ex As Exception
                    prev = ""
                    row = row - 1
                End Try
            Next
            postoprog.Value = postoprog.Value + 1
            postoprog.Refresh()
            chGridd.Refresh()
            xml.LoadXmlFile(Application.StartupPath & "\XMLTV\" & XMLfiles.Items(x) & ".xml")
            ' epgX is moved with FirstChild2 and NextSibling in step with chNode, and it is used
            ' only to look up each channel's icon.
            epgX = xml
            chNode = xml.FirstChild
            epgX.FirstChild2()
            Do While IsNothing(chNode) = False
                ' In XMLTV, channel elements come before programme elements, so the first element
                ' without a display-name ends the scan of this file.
                If chNode.GetChildContent("display-name") = "" Then
                    Exit Do

                Else
                    ' A channel whose id already appears in a row up to the current one is skipped,
                    ' which keeps ids unique in the grid.
                    For i = 0 To row
                        chid = chGridd.Rows(i).Cells(2).Value.ToString
                        If chid = chNode.GetAttrValue("id") Then
                            GoTo nex
                        End If
                    Next

                    ' When a channel has no icon child, FindChild yields nothing and the lookup
                    ' throws, so the channel is stored with an empty logo.
                    Try
                        logo = epgX.FindChild("icon").GetAttrValue("src")
                    Catch ex As Exception
                        logo = ""
                    End Try

                    ' Grid columns used here: 1 holds the display name, 2 the channel id and 4 the
                    ' logo. do_ChannelsXML also reads column 3 (HD) and column 5 (category).
                    chGridd.Rows(row).Cells(4).Value = logo
                    chGridd.Rows(row).Cells(1).Value = chNode.GetChildContent("display-name")
                    chGridd.Rows(row).Cells(2).Value = chNode.GetAttrValue("id")
                    row = row + 1
                End If
nex:
                epgX = epgX.NextSibling
                chNode = chNode.NextSibling

                ' The grid is capped at 1000 rows, the same range do_ChannelsXML writes out.
                ' Leaving here skips the "100%" label.
                If row > 999 Then Exit Sub


            Loop

        Next

        posto.Text = "100%"
    End Sub

    ''' <summary>
    ''' Builds a Channels root with one Channel element for each grid row from 0 to 999 and saves it
    ''' as EPG\MCE.xml. The id attribute comes from the counter i rather than from the row number.
    ''' </summary>
    Private Sub do_ChannelsXML()
        postoprog.Visible = True
        posto.Text = ""
        postoprog.Value = 0
        posto.Visible = True
        postoprog.Maximum = 1000
        Dim row As Integer
        Dim cHname As String
        Dim xml As New Chilkat.Xml
        xml.Tag = "Channels"
        Dim i As Integer = 0
        For row = 0 To 999
            Try
                ' Reading a row beyond the end of the grid throws. That row then adds no element,
                ' and the i - 1 here together with the i + 1 below leaves the counter unchanged.
                ' For example, a grid of 5 rows gives ids 0 to 4, and rows 5 to 999 add nothing.
                cHname = chGridd.Rows(row).Cells(1).Value

                ' xml moves onto the new child, so the attributes below go on that Channel.
                ' GetParent2 moves it back to the root for the next row.
                xml = xml.NewChild("Channel", "")

            Catch ex As Exception
                cHname = ""
                i = i - 1
                GoTo dalje
            End Try

            xml.AddAttribute("id", i)
            xml.AddAttribute("cid", chGridd.Rows(row).Cells(2).Value)
            xml.AddAttribute("name", chGridd.Rows(row).Cells(1).Value)
            xml.AddAttribute("logo", chGridd.Rows(row).Cells(4).Value)
            xml.AddAttribute("HD", chGridd.Rows(row).Cells(3).Value)
            xml.AddAttribute("CAT", chGridd.Rows(row).Cells(5).Value.ToString)
dalje:
            xml.GetParent2()

            i = i + 1
            postoprog.Value = postoprog.Value + 1
            postoprog.Refresh()
        Next
        ' The document is saved from the root element, so the whole Channels tree is written out.
        xml.GetRoot2()
        xml.Encoding = "utf-8"
        xml.SaveXml(Application.StartupPath & "\EPG\MCE.xml")
        postoprog.Value = postoprog.Maximum
    End Sub
    ''' <summary>
    ''' The grid is saved to the database through CHTableAdapter only when no file named Ox64 exists
    ''' in the program folder. The XML file is written in either case.
    ''' </summary>
    Private Sub ButtonItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem24.Click
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Ox64") Then
        Else
            CHTableAdapter.Update(ChannelsDataSet2.CH)
        End If

        do_ChannelsXML()
    End Sub
    ''' <summary>
    ''' Downloads an image over HTTP on the calling thread and shows it in logoBox. A failed request
    ''' throws from GetResponse before the Try block, so logoBox keeps its image.
    ''' </summary>
    Public Sub LoadImageFromUrl(ByRef url As String)

        Dim Img As Image
        Dim req As System.Net.HttpWebRequest = System.Net.WebRequest.Create(url)
        Dim res As System.Net.HttpWebResponse = req.GetResponse
        Try
            Img = Image.FromStream(res.GetResponseStream)
        Finally
            res.Close()
        End Try
        logoBox.Image = Img
    End Sub
    ''' <summary>
    ''' Copies the clicked row's name, id, HD flag, logo and category into the side panel.
    ''' LabelItem10 stores the row index for ButtonItem20.
    ''' </summary>
    Private Sub chGridd_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles chGridd.CellClick
        logoBox.Image = logoBox.InitialImage
        logoBox.Visible = True
        LabelItem13.Text = ""
        LabelItem11.Text = chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(1).Value.ToString
        LabelItem12.Text = chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(2).Value.ToString

        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(3).Value = True Then
            CheckBoxItem6.CheckState = CheckState.Checked
        Else
            CheckBoxItem6.CheckState = CheckState.Unchecked
        End If

        LabelItem10.Text = chGridd.CurrentCell.RowIndex
        LabelItem13.Text = chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(4).Value.ToString
        If Len(LabelItem13.Text) > 0 Then

            ' A logo that starts with "http" is downloaded directly. Any other logo is handed to
            ' logoBox.ImageLocation, which loads it from a path.
            If Mid(LabelItem13.Text, 1, 4) = "http" Then

                LoadImageFromUrl(LabelItem13.Text)
            Else
                logoBox.ImageLocation = LabelItem13.Text
            End If

        End If
        ' Categories map to combo indexes: empty is 0, Movies 1, Family/Kids 2, Sport 3, News 4
        ' and Special 5. Any other text leaves the previous selection in place.
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "" Then ComboBoxItem3.SelectedIndex = 0
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "Movies" Then ComboBoxItem3.SelectedIndex = 1
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "Family/Kids" Then ComboBoxItem3.SelectedIndex = 2
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "Sport" Then ComboBoxItem3.SelectedIndex = 3
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "News" Then ComboBoxItem3.SelectedIndex = 4
        If chGridd.Rows(chGridd.CurrentCell.RowIndex).Cells(5).Value.ToString = "Special" Then ComboBoxItem3.SelectedIndex = 5

    End Sub

    ''' <summary>
    ''' Any key press hides tempBOX and clears its text.
    ''' </summary>
    Private Sub tempBOX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tempBOX.KeyDown
        tempBOX.Visible = False
        tempBOX.Text = ""
    End Sub

    ''' <summary>
    ''' A mouse click hides tempBOX and clears its text.
    ''' </summary>
    Private Sub tempBOX_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tempBOX.MouseClick
        tempBOX.Visible = False
        tempBOX.Text = ""
    End Sub

    ''' <summary>
    ''' Clicking the category combo also hides and clears tempBOX.
    ''' </summary>
    Private Sub ComboBoxItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem3.Click
        tempBOX.Visible = False
        tempBOX.Text = ""


    End Sub

    ''' <summary>
    ''' Pressing the mouse on the category combo hides and clears tempBOX as well.
    ''' </summary>
    Private Sub ComboBoxItem3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxItem3.MouseDown
        tempBOX.Visible = False
        tempBOX.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the side panel back to the row whose index LabelItem10 holds. An empty index means no
    ''' row has been picked yet.
    ''' </summary>
    Private Sub ButtonItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem20.Click
        If LabelItem10.Text = "" Then
            Exit Sub
        End If
        If CheckBoxItem6.CheckState = CheckState.Checked Then
            chGridd.Rows(LabelItem10.Text).Cells(3).Value = True
        Else
            chGridd.Rows(LabelItem10.Text).Cells(3).Value = False
        End If
        ' An empty logo label leaves the row's logo cell as it was.
        If Len(LabelItem13.Text) > 0 Then
            chGridd.Rows(LabelItem10.Text).Cells(4).Value = LabelItem13.Text
        End If

        chGridd.Rows(LabelItem10.Text).Cells(5).Value = ComboBoxItem3.SelectedItem.ToString
    End Sub

    ''' <summary>
    ''' Moves listFile forward through the XMLfiles indexes and wraps to 0 after the last one. For
    ''' example, with 3 files, index 2 becomes 3, which is over 2, so it resets to 0.
    ''' </summary>
    Private Sub ButtonItem22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
        listFile = listFile + 1
        If listFile > XMLfiles.Items.Count - 1 Then listFile = 0
        ComboBoxItem4.SelectedIndex = listFile
    End Sub

    ''' <summary>
    ''' Moves listFile back and wraps from 0 to the last index.
    ''' </summary>
    Private Sub ButtonItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem25.Click
        listFile = listFile - 1
        If listFile < 0 Then listFile = XMLfiles.Items.Count - 1
        ComboBoxItem4.SelectedIndex = listFile
    End Sub

    ''' <summary>
    ''' Keeps listFile equal to the index the user picked, so the arrow buttons continue from that
    ''' index.
    ''' </summary>
    Private Sub ComboBoxItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem4.Click
        listFile = ComboBoxItem4.SelectedIndex
    End Sub
    ''' <summary>
    ''' Starts the program named by the LEDSdriver Run entry with the argument "USEREVENT" + LED +
    ''' "=" + action. For example, LED "2" and action "ON" give "USEREVENT2=ON". This happens only
    ''' when the LEDS setting is "1" and CheckBoxItem14 is enabled.
    ''' </summary>
    Private Sub LEDs(ByVal LED As String, ByVal LEDaction As String)
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "LEDS", "nothing") = "1" Then
            If CheckBoxItem14.Enabled Then
                ' c_Proc is replaced on each call and holds only the most recently started
                ' process.
                c_Proc = New Diagnostics.Process
                With c_Proc.StartInfo
                    .FileName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", "LEDSdriver", "nothing")
                    .Arguments = "USEREVENT" & LED & "=" & LEDaction
                End With
                c_Proc.Start()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Every change to cmdFlow's text sets the state value to "1".
    ''' </summary>
    Private Sub cmdFlow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFlow.TextChanged
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "state", "1")
    End Sub

    ''' <summary>
    ''' Copies each file directly inside startna into destinacija and overwrites files that already
    ''' exist. Subfolders are not copied, and a missing source folder copies nothing.
    ''' </summary>
    Private Sub PortableMode(ByVal startna As String, ByVal destinacija As String)

        Dim source As String
        Dim flName As String
        Dim dest As String
        If IO.Directory.Exists(startna) Then
            For Each source In IO.Directory.GetFiles(startna)
                If IO.File.Exists(source) Then
                    flName = IO.Path.GetFileName(source)
                    ' The destination is built by joining the strings, so destinacija must end
                    ' with a path separator. For example, "E:\EPG\" and "a.xml" give
                    ' "E:\EPG\a.xml".
                    dest = destinacija & flName
                    IO.File.Copy(source, dest, True)
                End If
            Next source
        End If
    End Sub


    ''' <summary>
    ''' Uploads ftpLocal as ftpREMOTE using the server, user and password stored in the registry. At
    ''' each failed step the Chilkat error text is shown and the method returns.
    ''' </summary>
    Private Sub ftpPUT(ByVal ftpLocal As String, ByVal ftpREMOTE As String)
        Dim ftp As New Chilkat.Ftp2

        Dim success As Boolean

        success = ftp.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        ' Specify your FTP server hostname, username, and password.
        ftp.Hostname = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpURL", "nothing")
        ftp.Username = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpUSER", "nothing")
        ftp.Password = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPASS", "nothing")

        ftp.Disconnect()
        'Connect and login to the FTP server.
        success = ftp.Connect

        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        ' When ftpDIR is empty, the upload goes to the directory the server opens after login.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", "nothing") = "" Then
        Else
            success = ftp.ChangeRemoteDir((My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", "nothing")))
            If (success <> True) Then
                MsgBox(ftp.LastErrorText)
                ftp.Disconnect()
                Exit Sub
            End If
        End If

        success = ftp.PutFile(ftpLocal, ftpREMOTE)
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            ftp.Disconnect()
            Exit Sub
        End If

        ' Disconnect
        ftp.Disconnect()
    End Sub
    ''' <summary>
    ''' Downloads ftpREMOTE to ftpLOCAL through the same connect, directory and error-handling steps
    ''' as ftpPUT.
    ''' </summary>
    Private Sub ftpGET(ByVal ftpREMOTE As String, ByVal ftpLOCAL As String)
        Dim ftp As New Chilkat.Ftp2
        ftp.Disconnect()

        Dim success As Boolean

        success = ftp.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        ' Specify your FTP server hostname, username, and password.
        ftp.Hostname = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpURL", "nothing")
        ftp.Username = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpUSER", "nothing")
        ftp.Password = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPASS", "nothing")
        ftp.Disconnect()
        ' Connect and login to the FTP server.
        success = ftp.Connect

        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        ' When ftpDIR is empty, the download comes from the directory the server opens after
        ' login.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", "nothing") = "" Then
        Else
            success = ftp.ChangeRemoteDir((My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", "nothing")))
            If (success <> True) Then
                MsgBox(ftp.LastErrorText)
                ftp.Disconnect()
                Exit Sub
            End If
        End If

        ' Download the file.
        success = ftp.GetFile(ftpREMOTE, ftpLOCAL)
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            ftp.Disconnect()
            Exit Sub
        End If

        ' Disconnect
        ftp.Disconnect()
    End Sub

    ''' <summary>
    ''' Connects with the registry settings, changes into htdocs and then XMLTV, and reports whether
    ''' XMLTVcs.xml exists there and how large it is.
    ''' </summary>
    Private Sub check_ftp()

        Dim ftp As New Chilkat.Ftp2

        Dim success As Boolean

        success = ftp.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        ' Specify your FTP server hostname, username, and password.
        ftp.Hostname = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpURL", "nothing")
        ftp.Username = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpUSER", "nothing")
        ftp.Password = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPASS", "nothing")

        ' Connect and login to the FTP server.
        success = ftp.Connect

        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            Exit Sub
        End If

        success = ftp.ChangeRemoteDir("htdocs")
        success = ftp.ChangeRemoteDir("XMLTV")
        If (success <> True) Then
            MsgBox(ftp.LastErrorText)
            ftp.Disconnect()
            Exit Sub
        End If

        Dim fname As String

        fname = "XMLTVcs.xml"
        Dim fsize As Long
        ' A negative size means the server gave no size for the name, and that is reported as a
        ' missing file.
        fsize = ftp.GetSizeByName(fname)
        If (fsize < 0) Then
            MsgBox("file does not exist")
        Else
            MsgBox("file exists and is " & fsize & " bytes in size")
        End If

        ' Disconnect
        ftp.Disconnect()


    End Sub


    ''' <summary>
    ''' Only the first dropped path is stored.
    ''' </summary>
    Private Sub dropXML_DragDrop1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dropXML.DragDrop
        ' The dropped folder becomes the portable folder that ResetA takes the files from.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", e.Data.GetData(DataFormats.FileDrop).GetValue(0).ToString)
        ResetA()
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect. Any other data leaves the effect at None, so DragDrop
    ''' does not fire for it.
    ''' </summary>
    Private Sub dropXML_DragEnter1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dropXML.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Handles events from m_MediaConnectWatcher. When a USB disk instance is created, its drive
    ''' letters are stored in details, and PTSafe is started on a new thread, which reads that
    ''' field.
    ''' </summary>
    Private Sub Arrived(ByVal sender As Object, ByVal e As System.Management.EventArrivedEventArgs) Handles m_MediaConnectWatcher.EventArrived

        Dim newEvent As ManagementBaseObject = e.NewEvent
        Dim disk As ManagementBaseObject = CType(newEvent.Item("TargetInstance"), ManagementBaseObject)
        Dim eventClass As String = newEvent.ClassPath.ClassName

        If eventClass = "__InstanceCreationEvent" Then
            If disk("InterfaceType") = "USB" Then
                details = GetDriveLetterFromDisk(disk("Name"))
                usbEPG = New System.Threading.Thread(AddressOf PTSafe)
                usbEPG.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the logical drive names on the given disk, joined with commas, such as "E:,F:". It
    ''' returns an empty string when the disk has no mounted partition.
    ''' </summary>
    Private Function GetDriveLetterFromDisk(ByVal Name As String) As String
        ' Backslashes are doubled so that the device id can sit inside the quoted string in the
        ' WQL query. For example, "\\.\PHYSICALDRIVE1" becomes "\\\\.\\PHYSICALDRIVE1".
        Name = Replace(Name, "\", "\\")
        Dim MyDrive As String = ""
        Dim q As ObjectQuery = New ObjectQuery("ASSOCIATORS OF {Win32_DiskDrive.DeviceID=""" & Name & """} WHERE AssocClass = Win32_DiskDriveToDiskPartition")
        Dim s As New ManagementObjectSearcher(q)
        Dim mo As ManagementObject, moo As ManagementObject
        ' Follows the disk to each of its partitions, and then each partition to its logical
        ' disks.
        For Each mo In s.Get
            Dim qq As ObjectQuery _
                            = New ObjectQuery("ASSOCIATORS OF {Win32_DiskPartition.DeviceID=""" & mo("DeviceID") & """} WHERE AssocClass = Win32_LogicalDiskToPartition")
            Dim ss As New ManagementObjectSearcher(qq)

            For Each moo In ss.Get
                MyDrive &= moo("Name") & ","
            Next
        Next
        Return (MyDrive.Trim(","c))
    End Function

    ''' <summary>
    ''' When called from the watcher thread, it passes the value 1 to USBcheck on the UI thread
    ''' through Invoke. The check below runs only when the method is already on the UI thread.
    ''' </summary>
    Private Sub PTSafe()

        If ListBox1.InvokeRequired Then
            Dim d As New SetProgress(AddressOf USBcheck)
            Me.Invoke(d, New Object() {1})
        Else

            ' A Last Load value equal to today's day of the year means the guide was already
            ' loaded today, so nothing more is done.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Last Load", Nothing) = Now.DayOfYear Then
                Exit Sub
            End If

            ' Only the drive letter part of USBpath is compared, with each drive of the disk. For
            ' example, "E:\EPG" becomes "E:", so only a disk with that drive triggers GrabbEm.
            If details.Split(","c).Contains(Mid(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBpath", Nothing), 1, 2)) Then
                GrabbEm()
            End If
        End If
    End Sub


End Class
