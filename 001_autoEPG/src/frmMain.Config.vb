' Runs a grabber console process's output into the log, switches the configuration panels for the
' selected grabber, and saves the settings as string values under
' HKEY_CURRENT_USER\Software\autoEPG. The two reader methods pull lines from the child process's
' standard output and standard error and pass each line to AddText. AddText moves onto the UI
' thread, where AddTextToTextBox writes the line to the mini window and to the timestamped log.
' Picking an entry in lista empties the channel lists, fills them through the loader chosen by
' that grabber's registry value, and shows the panel for special grabbers. SaveMe writes the
' selected grabber's channel file first, then the options, text fields and CPU choices that
' Afinity later reads back to limit the process to chosen processors.
Imports System.Text
Imports System.Globalization


Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Writes one line to the running process's standard input and flushes at once, so the child
    ''' gets the command without waiting for the buffer to fill. m_Process must have been started
    ''' with its input redirected, or StandardInput throws.
    ''' </summary>
    Private Sub StreamInput(ByVal Text As String)

        m_Process.StandardInput.WriteLine(Text)
        m_Process.StandardInput.Flush()
    End Sub

    ''' <summary>
    ''' Reads the text again through the OEM code page of the installed UI culture. The string is
    ''' first turned back into bytes with the default ANSI code page, and those bytes are then
    ''' decoded as OEM. Output written in the OEM code page but decoded as ANSI comes out with its
    ''' intended characters.
    ''' </summary>
    Private Function ConvertFromOem(ByVal Text As String) As String
        Dim Encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(System.Globalization.CultureInfo.InstalledUICulture.TextInfo.OEMCodePage)
        Return Encoding.GetString(System.Text.Encoding.Default.GetBytes(Text))
    End Function

    ''' <summary>
    ''' Reads standard output line by line until the stream ends. ReadLine returns Nothing at end of
    ''' stream, so the next sLine.Length throws. The Catch is what ends the loop, and it then posts
    ''' the finish time followed by "%". Blank lines are skipped but do not stop reading.
    ''' </summary>
    Private Sub StreamOutput()
        Dim sLine As String = m_Process.StandardOutput.ReadLine()

        Try
            Do While sLine.Length >= 0
                If sLine.Length > 0 Then
                    AddText(ConvertFromOem(sLine))
                End If
                sLine = m_Process.StandardOutput.ReadLine()
            Loop
        Catch
            ' An exception from anywhere in the loop, including AddText, also lands here and is
            ' reported as the end of the process. The "%" line that follows makes AddTextToTextBox
            ' step the progress bar once.
            AddText("process finished at: " & TimeOfDay)
            AddText("%")
        End Try
    End Sub

    ''' <summary>
    ''' The same reading loop as StreamOutput, but for standard error. Lines are passed on without
    ''' OEM conversion, and nothing is posted when the stream ends. The empty Catch takes the
    ''' end-of-stream exception along with any other.
    ''' </summary>
    Private Sub StreamError()
        Dim sLine As String = m_Process.StandardError.ReadLine()

        Try
            Do While sLine.Length >= 0
                If sLine.Length > 0 Then
                    AddText(sLine)
                End If
                sLine = m_Process.StandardError.ReadLine()
            Loop
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Invoke blocks the calling reader until the UI thread has shown the line. Each stream's lines
    ''' therefore reach the log in the order that stream produced them.
    ''' </summary>
    Private Sub AddText(ByVal Text As String)
        ' m_TextToAdd is set on the UI thread, right before AddTextToTextBox reads it, so the two
        ' reader threads can't overwrite each other's line.
        Me.Invoke(New Windows.Forms.MethodInvoker(Sub()
                                                      m_TextToAdd = Text
                                                      AddTextToTextBox()
                                                  End Sub))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through AddText. It shows the latest line in the mini window's
    ''' TextBox5, appends it to cmdFlow after the current date and time, and puts the caret after
    ''' the last character.
    ''' </summary>
    Private Sub AddTextToTextBox()
        miniGUI.TextBox5.Text = m_TextToAdd
        cmdFlow.AppendText(Date.Now & " " & m_TextToAdd & vbNewLine)
        cmdFlow.SelectionStart = cmdFlow.Text.Length
        ' A line that is exactly "%" counts one finished stream on postoprog. A bare "%" line
        ' printed by the child counts as well.
        If m_TextToAdd = "%" Then
            postoprog.Value = postoprog.Value + 1
        End If

    End Sub
    '==============================================================
    Private Sub EnableFileItems()
        ' Save is enabled only while an MDI child window is active, so this has to run again
        ' whenever the active child changes.
        If Me.ActiveMdiChild Is Nothing Then
            buttonSave.Enabled = False
        Else
            buttonSave.Enabled = True
        End If
    End Sub

    ''==========================================================

    Private Sub Afinity()

        ' The affinity is changed only when some processors are checked, but not all of them.
        Dim cpu As Integer
        Dim selected As Integer = 0
        Dim mask As Integer

        ' Reads CPU_0 through CPU_<ProcessorCount - 1>, the keys SaveMe writes. mask holds the
        ' selected processors; for example, CPU_0 and CPU_2 set gives mask = 5 and selected = 2.
        For cpu = 0 To Environment.ProcessorCount - 1
            ' A missing value counts as selected, as frmMain_Load shows it. A stored "1" string
            ' compares equal after numeric conversion.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG", "CPU_" & cpu, "1") = 1 Then
                mask = mask + (1 << cpu)
                selected = selected + 1
            End If
        Next

        ' If all processors or none are selected, the affinity stays as it is. For example, with 4
        ' processors and CPU_0 to CPU_3 all "1", selected = 4 and the method returns.
        If selected = Environment.ProcessorCount Or selected = 0 Then
            Exit Sub
        End If
        ' The program runs on the selected processors, and the grabbers it starts inherit them.
        Process.GetCurrentProcess().ProcessorAffinity = New IntPtr(mask)
    End Sub

    Private Sub noGUI()
        ' Hides the main form without closing it, so the form and its state stay alive.
        Me.Hide()
    End Sub


    Private Sub ribbonControl1_BeforeRibbonPanelPopupClose(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.RibbonPopupCloseEventArgs)

    End Sub
    ''' <summary>
    ''' Rebuilds the color table from m_BaseColorScheme, tinted with the color being previewed.
    ''' </summary>
    Private Sub buttonStyleCustom_ColorPreview(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ColorPreviewEventArgs)
        ' Change the Office 2007 color table and pass custom color table color...
        DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, m_BaseColorScheme, e.Color)
    End Sub
    Private Sub ribbonControl1_TitleTextMarkupLinkClick(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.MarkupLinkClickEventArgs)
    End Sub
    ''' <summary>
    ''' A string parameter must name an eOffice2007ColorScheme member and becomes the ribbon's color
    ''' table; a name that is not a member makes Enum.Parse throw. A Color parameter builds a custom
    ''' table on m_BaseColorScheme for this form. Any other parameter type changes nothing, but the
    ''' form still repaints.
    ''' </summary>
    Private Sub AppCommandTheme_Executed(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As DevComponents.DotNetBar.ICommandSource = DirectCast(sender, DevComponents.DotNetBar.ICommandSource)
        If TypeOf item.CommandParameter Is String Then
            Dim colorScheme As DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme = CType([Enum].Parse(GetType(DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme), item.CommandParameter.ToString()), DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme)

            ribbonControl1.Office2007ColorTable = colorScheme
        ElseIf TypeOf item.CommandParameter Is Color Then
            'Create custom color scheme just for this form
            DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, m_BaseColorScheme, CType(item.CommandParameter, Color))
        End If
        ' Repaints the whole form so that the new colors show on it.
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Closes the main form, which raises the form's normal closing events.
    ''' </summary>
    Private Sub AppCommandClose_Executed(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds the channel lists for the grabber just picked. Both lists are emptied first so that
    ''' items from the previous grabber never mix in. The "option" value under that grabber's own
    ''' subkey chooses the loader: "1", "2" or "3". A missing key or value matches none of the
    ''' three. Grabbers named TVxB, epgstream.net, KaZeR and XmltvGUI then switch to their own
    ''' panel.
    ''' </summary>
    Private Sub lista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista.SelectedIndexChanged

        config.Items.Clear()
        preConfig.Items.Clear()

        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.SelectedItem, "option", Nothing) = "1" Then
            XMLTVoption1_1()
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.SelectedItem, "option", Nothing) = "2" Then
            XMLTVoption2_1()
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.SelectedItem, "option", Nothing) = "3" Then
            XMLTVoption3_1()
        End If

        If lista.SelectedItem = "TVxB" Then
            tvxb_open()
        End If
        If lista.SelectedItem = "epgstream.net" Then
            epgstream_open()
        End If
        If lista.SelectedItem = "KaZeR" Then
            KaZeR_go()
        End If

        If lista.SelectedItem = "XmltvGUI" Then
            XMLtvGUI_open()
        End If

        ' When no loader filled config, three placeholder lines show that no channels were loaded.
        If config.Items.Count = 0 Then
            config.Items.Add("GRABBER OFFLINE")
            config.Items.Add("or no configuration")
            config.Items.Add("tray reseting")
        End If
    End Sub

    ''' <summary>
    ''' Shows PictureBox5 and Button3 and hides all the other panel controls. Each of the four panel
    ''' methods sets the same ten controls, so any one of them fully replaces the view left by
    ''' another.
    ''' </summary>
    Private Sub XMLtvGUI_open()
        PictureBox5.Visible = True
        Button3.Visible = True
        preConfig.Visible = False
        editBox.Visible = False
        preConfig.Visible = False
        config.Visible = False
        Button4.Visible = False
        PictureBox1.Visible = False
        kazer_box.Visible = False
        kazer_label.Visible = False
        kazer_help.Visible = False

    End Sub

    ''' <summary>
    ''' Shows only Button4 and PictureBox1 and hides every other panel control.
    ''' </summary>
    Private Sub epgstream_open()
        PictureBox5.Visible = False
        Button3.Visible = False
        preConfig.Visible = False
        editBox.Visible = False
        preConfig.Visible = False
        config.Visible = False
        Button4.Visible = True
        PictureBox1.Visible = True
        kazer_box.Visible = False
        kazer_label.Visible = False
        kazer_help.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the KaZeR ID box with its label and help. SaveMe stores kazer_box.Text as the KaZeR
    ''' ID.
    ''' </summary>
    Private Sub KaZeR_go()
        PictureBox5.Visible = False
        Button3.Visible = False
        kazer_box.Visible = True
        kazer_label.Visible = True
        kazer_help.Visible = True
        editBox.Visible = False
        preConfig.Visible = False
        config.Visible = False
        Button4.Visible = False
        PictureBox1.Visible = False
    End Sub


    ''' <summary>
    ''' Shows the edit box with the text of the TVxB ini at a fixed path. The box is cleared first
    ''' so that text from an earlier opening never stays. tvxb_save writes the box back to the same
    ''' file.
    ''' </summary>
    Private Sub tvxb_open()
        PictureBox5.Visible = False
        Button3.Visible = False
        editBox.Text = ""
        editBox.Visible = True
        preConfig.Visible = False
        config.Visible = False
        kazer_box.Visible = False
        kazer_label.Visible = False
        kazer_help.Visible = False
        Button4.Visible = False
        PictureBox1.Visible = False
        ' A missing ini leaves the edit box empty.
        If My.Computer.FileSystem.FileExists("C:\ProgramData\TVxb\ini\TVxb.ini") Then editBox.Text = My.Computer.FileSystem.ReadAllText("C:\ProgramData\TVxb\ini\TVxb.ini")
    End Sub

    Private Sub tvxb_save()
        ' Between the delete and the write the file does not exist, so a failed write leaves it
        ' missing.
        If My.Computer.FileSystem.FileExists("C:\ProgramData\TVxb\ini\TVxb.ini") Then My.Computer.FileSystem.DeleteFile("C:\ProgramData\TVxb\ini\TVxb.ini")
        ' Writes the whole box text as the new content of the file. SaveMe calls this when TVxB is
        ' the selected grabber.
        My.Computer.FileSystem.WriteAllText("C:\ProgramData\TVxb\ini\TVxb.ini", editBox.Text, False)
    End Sub


    ''' <summary>
    ''' The ribbon's save button runs the full save.
    ''' </summary>
    Private Sub ButtonItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem2.Click
        SaveMe()
    End Sub
    ''' <summary>
    ''' Saves everything in one pass. First the channel file of the selected grabber is written by
    ''' the writer for its country list. "Netherlands" is in the second list and also has its own
    ''' check, so both the option 2 and option 3 writers run for it. Then each setting is stored as
    ''' a string value, mostly "1" or "0", so readers compare against strings or convert them.
    ''' </summary>
    Private Sub SaveMe()

        If lista.SelectedItem = "UK" Or lista.SelectedItem = "Croatia" Or lista.SelectedItem = "Sweden" Or lista.SelectedItem = "Estonia" Or lista.SelectedItem = "Norway" Then
            XMLTVoption1_2()
        End If
        If lista.SelectedItem = "Spain" Or lista.SelectedItem = "France" Or lista.SelectedItem = "Hungary" Or lista.SelectedItem = "Romania" Or lista.SelectedItem = "Italy" Or lista.SelectedItem = "Arabic" Or lista.SelectedItem = "Argentina" Or lista.SelectedItem = "Caribien" Or lista.SelectedItem = "Switzerland" Or lista.SelectedItem = "Colombia" Or lista.SelectedItem = "Czech" Or lista.SelectedItem = "Ecuador" Or lista.SelectedItem = "Spain 2" Or lista.SelectedItem = "Finland" Or lista.SelectedItem = "Peru" Or lista.SelectedItem = "Portugal" Or lista.SelectedItem = "Puerto Rico" Or lista.SelectedItem = "Slovakia" Or lista.SelectedItem = "Uruguay" Or lista.SelectedItem = "Netherlands" Or lista.SelectedItem = "Venezuela" Then
            XMLTVoption2_2()
        End If
        If lista.SelectedItem = "Netherlands" Then
            XMLTVoption3_2()
        End If

        Dim i As Integer = 0
        Dim cpu As Integer
        Dim cpuBoxes() As DevComponents.DotNetBar.CheckBoxItem

        ''==========SAVE GRABERS==============================
        For i = 0 To lista.Items.Count - 1
            ' Each grabber in lista has its own subkey, named after its item text. That subkey
            ' holds "grabb" as "1" when the grabber is checked; an unchecked grabber gets "0"
            ' rather than having the value removed.
            If lista.GetItemChecked(i) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.Items(i).ToString & "\", "grabb", "1")
            Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.Items(i).ToString & "\", "grabb", "0")
            End If
        Next

        '' save checkd translations idx
        For i = 0 To XMLfiles.Items.Count - 1
            ' Translation files are keyed by their item text under the translate subkey, with "1"
            ' for checked and "0" for unchecked.
            If XMLfiles.GetItemChecked(i) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\translate\", XMLfiles.Items(i).ToString, "1")
            Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\translate\", XMLfiles.Items(i).ToString, "0")
            End If
        Next

        If onLinetr.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "onLine", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "onLine", "0")
        End If

        If locTrans.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "offLine", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "offLine", "0")
        End If

        If remDesc.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "removeDESC", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "removeDESC", "0")
        End If

        If transDesc.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "DESC", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "DESC", "0")
        End If

        If fixERR.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "fixErrors", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "fixErrors", "0")
        End If

        If CheckBoxItem7.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoGrabb", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoGrabb", "0")
        End If

        If CheckBoxItem8.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoTranslate", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoTranslate", "0")
        End If

        If autoInject.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoInject", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "autoInject", "0")
        End If

        If CheckBoxItem10.Checked Then 'GUI  USES
            ' Each of the three GUI mode checkboxes writes the miniGUI/noGUI pair. If more than
            ' one is checked, the last block (no GUI) wins. If none is checked, the stored pair is
            ' left unchanged.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "0")
        End If
        If CheckBoxItem11.Checked Then 'miniGUI  imps
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "0")
        End If
        ''===============================

        If CheckBoxItem19.Checked Then '' NO GUI
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "miniGUI", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "noGUI", "1")
        End If


        If CheckBoxItem18.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "cleanBase", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "cleanBase", "0")
        End If

        ''===============================================
        '' USB mode
        If CheckBoxItem9.Checked Then
            ' Pmode is written only while USB mode is on, so turning USB mode off keeps the last
            ' Pmode.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Pmode", ComboBoxItem5.SelectedItem)
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode", "0")
        End If

        ''++++==============++++++++++++===========+++++++++++++++++++
        ''FTP
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpURL", ftpURL.TextBox.Text)
        ' The FTP fields, starting with the URL saved above and ending with the directory, are
        ' stored as typed. Nothing checks their format.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpUSER", ftpUSER.TextBox.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPASS", ftpPASS.TextBox.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpPORT", ftpPORT.TextBox.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "ftpDIR", ftpDIR.TextBox.Text)

        If CheckBoxItem14.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "LEDS", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "LEDS", "0")
        End If

        If CheckBoxItem12.Checked Then 'USB GRABBER !
            ' USBmode_grabber and USBmode_injector are always written as opposite values, so
            ' exactly one of them is "1".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "0")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_grabber", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "USBmode_injector", "1")
        End If

        '' power mangment
        If CheckBoxItem15.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Power", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Power", "0")
        End If

        If CheckBoxItem16.Checked Then
            ' PowerOff and Hibernate are also written as opposites, so leaving the box unchecked
            ' selects hibernation.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "PowerOff", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Hibernate", "0")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Hibernate", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "PowerOff", "0")
        End If

        'Beta test:: BUILD SIMPLEST EPG (onclick inject) 
        If CheckBoxItem20.Checked Then  ' dont usebsEPG, OwnINJECT ON
            ' bsEPG and OwnINJECT are written as opposites in the same way.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "bsEPG", "0")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "OwnINJECT", "1")
        Else    ' use bsEPG
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "bsEPG", "1")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "OwnINJECT", "0")
        End If


        '' save use colors ()
        If USEcat.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "collorCat", "1")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "collorCat", "0")
        End If

        ' baseDays is saved as the raw text from its box, and no number check happens here.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "baseDays", TextBoxItem6.TextBox.Text)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "translateTO", lannG.SelectedItem)

        ' The edit box holds TVxB text only while TVxB is selected, so the box is written back
        ' only in that case.
        If lista.SelectedItem = "TVxB" Then
            tvxb_save()
        End If

        'grabb days
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "days", dennovi.SelectedItem)


        'SaveKaZeR
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\KaZeR", "ID", kazer_box.Text)

        ''save CPUs
        cpuBoxes = New DevComponents.DotNetBar.CheckBoxItem() {CPU_1, CPU_2, CPU_3, CPU_4, CPU_5, CPU_6, CPU_7, CPU_8}
        ' Only eight checkboxes exist, so keys run from CPU_0 to at most CPU_7: 4 processors give
        ' CPU_0 to CPU_3, and 12 give CPU_0 to CPU_7.
        For cpu = 0 To Math.Min(Environment.ProcessorCount - 1, cpuBoxes.Length - 1)
            If cpuBoxes(cpu).Checked Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG", "CPU_" & cpu, "1")
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG", "CPU_" & cpu, "0")
            End If
        Next

        ' Performance stores the label text exactly as shown, and PerformanceSlider stores the
        ' slider position as a number string.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "Performance", LabelItem29.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\", "PerformanceSlider", prioSlider.Value.ToString)
    End Sub


    '' laziest way
    Private Sub XMLTVoption1_2()

        ' Writes the XMLTV channel file for grabbers in the first country group. The grabber's
        ' confFile registry value names the file: with confFile "x", the path is the startup
        ' folder plus \conf\XMLTVx.conf.
        Dim confile As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\autoEPG\" & lista.SelectedItem, "confFile", Nothing)
        Dim filename As String = Application.StartupPath & "\conf\XMLTV" & confile & ".conf"
        Dim index As Integer
        ' The StreamWriter replaces any existing file, so the file holds only what this save
        ' writes.
        Dim writer As New System.IO.StreamWriter(filename)

        ' The preConfig lines come first, copied as they are, and the channel lines follow them.
        For index = 0 To preConfig.Items.Count - 1
            writer.WriteLine(preConfig.Items(index))
        Next

        For index = 0 To config.Items.Count - 1
            ' From here to the end of the method, a failing statement is skipped and the next one
            ' runs. This covers the read-back and the registry write below as well.
            On Error Resume Next
            ' A checked channel is written as "channel=" plus its text and an unchecked one as
            ' "channel!" plus its text. For example, items "A" (checked) and "B" give the lines
            ' channel=A and channel!B.
            If config.GetItemChecked(index) = True Then
                writer.WriteLine("channel=" & config.Items(index))
            Else : writer.WriteLine("channel!" & config.Items(index))
            End If
        Next

        writer.Close()
        ' Reads the finished file back and prints it to the console output.
        Dim reader As New System.IO.StreamReader(filename) : Console.WriteLine(reader.ReadToEnd) : reader.Close()

        'timezona
        If ComboBoxItem2.SelectedIndex = 3 Then
            ' The time shift is stored under timeShift with the name XMLTV plus confFile. Index 3
            ' stores an empty string, and any other index is stored as its number: index 1 gives
            ' "1", and no selection gives "-1".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", "XMLTV" & confile, "")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\autoEPG\timeShift", "XMLTV" & confile, ComboBoxItem2.SelectedIndex.ToString)
        End If
    End Sub

End Class
