Imports DevComponents.DotNetBar
Imports Xunit

<Collection("ui")>
Public Class WindowTests
    Public Sub New()
        Harness.Clean()
    End Sub

    ''' <summary>The tray's UI modes show the mini window or nothing and store their choice; Show/Hide and the portable mode follow the menu.</summary>
    <Fact>
    Public Sub TrayMenuSwitchesWindowModes()
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       ' The My.Forms default instance, so this is the window the menu shows and
                       ' hides.
                       Dim mini = autoEPG.My.MyProject.Forms.miniGUI
                       ' ToolStripMenuItem4 chooses the mini mode: mini window shown, main hidden,
                       ' miniGUI stored as 1 and CheckBoxItem11 ticked to match.
                       form.Get(Of ToolStripMenuItem)("ToolStripMenuItem4").PerformClick()
                       Assert.True(mini.Visible)
                       Assert.False(form.Visible)
                       Assert.Equal("1", Harness.GetValue("miniGUI"))
                       Assert.True(form.Get(Of CheckBoxItem)("CheckBoxItem11").Checked)
                       ' OnClick is protected, so reflection raises imgB's Click as a user's click
                       ' would; that icon leads back to the main window.
                       mini.Get(Of PictureBox)("imgB").GetType.GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(mini.imgB, {EventArgs.Empty})
                       Assert.True(form.Visible)
                       ' Choosing no window hides both and clears the mini choice: miniGUI 0,
                       ' noGUI 1.
                       form.Get(Of ToolStripMenuItem)("ToolStripMenuItem5").PerformClick()
                       Assert.False(form.Visible)
                       Assert.False(mini.Visible)
                       Assert.Equal({"0", "1"}, {Harness.GetValue("miniGUI"), Harness.GetValue("noGUI")})
                       ' ToolStripMenuItem21 shows the main window again even in the no-window
                       ' mode.
                       form.Get(Of ToolStripMenuItem)("ToolStripMenuItem21").PerformClick()
                       Assert.True(form.Visible)
                       form.Get(Of ToolStripMenuItem)("ToolStripMenuItem7").PerformClick()
                       Assert.Equal("1", Harness.GetValue("USBmode"))
                       ' Index 1 of ToolStripComboBox4 is stored as the text "USB mode", while
                       ' index 1 of ToolStripComboBox3 is stored as USBmode_grabber 1.
                       form.Get(Of ToolStripComboBox)("ToolStripComboBox4").SelectedIndex = 1
                       Assert.Equal("USB mode", Harness.GetValue("Pmode"))
                       form.Get(Of ToolStripComboBox)("ToolStripComboBox3").SelectedIndex = 1
                       Assert.Equal("1", Harness.GetValue("USBmode_grabber"))
                   End Sub)
    End Sub

    ''' <summary>Each stage shows its icon in the Progress bar and hides the others.</summary>
    <Fact>
    Public Sub StagesShowTheirIcons()
        Harness.RegisterStub()
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of RibbonTabItem)("RibbonTabItem2").Select()
                       ' ButtonItem7 shows imgB; ButtonItem27, the sync button of the portable
                       ' tests, must then show imgCopy and hide imgB.
                       form.Call("ButtonItem7_Click", form, EventArgs.Empty)
                       Assert.True(form.Get(Of PictureBox)("imgB").Visible)
                       form.Call("ButtonItem27_Click", form, EventArgs.Empty)
                       Assert.True(form.Get(Of PictureBox)("imgCopy").Visible)
                       Assert.False(form.Get(Of PictureBox)("imgB").Visible)
                   End Sub)
    End Sub

    ''' <summary>The quick access toolbar stands in the ribbon's strip, and Ctrl+N reaches New Document, which resets the files.</summary>
    <Fact>
    Public Sub QuickAccessToolbarIsShownAndCtrlNResets()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       For Each name In {"buttonChangeStyle", "buttonSave", "buttonNew"}
                           Dim shown As Control = form.Get(Of ButtonItem)(name).HostControl
                           ' Each button's HostControl must sit inside ribbonControl1 and be
                           ' visible; the button name is the failure message.
                           Assert.True(form.Get(Of RibbonControl)("ribbonControl1").Contains(shown) AndAlso shown.Visible, name)
                       Next
                       ' ProcessCmdKey is called directly with an empty Message; Ctrl+N must reach
                       ' New Document, which empties RAW, as the check after the UI call shows.
                       form.Call("ProcessCmdKey", New Message(), Keys.Control Or Keys.N)
                   End Sub)
        Assert.Empty(Directory.GetFiles(Path.Combine(Harness.Dir, "RAW")))
    End Sub

    ''' <summary>A restored mini GUI choice opens the mini window at the start; a stage shows its icon there, the way back to the main window.</summary>
    <Fact>
    Public Sub StartShowsTheRestoredMode()
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckBoxItem)("CheckBoxItem11").Checked = True
                       ' Ticking CheckBoxItem11 and running frmMain_Shown again acts as a start
                       ' with the mini choice restored.
                       form.Call("frmMain_Shown", form, EventArgs.Empty)
                       Dim mini = autoEPG.My.MyProject.Forms.miniGUI
                       Assert.True(mini.Visible)
                       Assert.False(form.Visible)
                       form.Call("Process_all")
                       ' After Process_all with no files listed, the mini window's only visible
                       ' picture is imgED, so the other stage icons are hidden there.
                       Assert.Equal({"imgED"}, mini.Controls.OfType(Of PictureBox).Where(Function(p) p.Visible).Select(Function(p) p.Name).ToArray())
                   End Sub)
    End Sub

    ''' <summary>The style buttons change the window's colours.</summary>
    <Fact>
    Public Sub StyleButtonsRecolourTheWindow()
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of ButtonItem)("ButtonItem55").PerformClick()
                       ' The colour after ButtonItem55 is kept as windows7; ButtonItem54 must give
                       ' another BackColor.
                       Dim windows7 = form.BackColor
                       form.Get(Of ButtonItem)("ButtonItem54").PerformClick()
                       Assert.NotEqual(windows7, form.BackColor)
                   End Sub)
    End Sub

    ''' <summary>The priority slider names its level, and Save keeps level, cores and the other settings for the next start.</summary>
    <Fact>
    Public Sub SaveKeepsPerformanceAndSettings()
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       ' Language and "2" days are chosen through the harness; the saved values
                       ' below expect German and 2.
                       Harness.ChooseLanguageAndDays(form, "2")
                       ' Slider value 5 maps to Highest in both the label and Prio, and both 5 and
                       ' Highest are saved.
                       form.Get(Of SliderItem)("prioSlider").Value = 5
                       Assert.Equal("Highest", form.Get(Of LabelItem)("LabelItem29").Text)
                       Assert.Equal(Threading.ThreadPriority.Highest, form.Get(Of Threading.ThreadPriority)("Prio"))
                       ' Unticking CPU_1 is expected to store "0" under the key CPU_0.
                       form.Get(Of CheckBoxItem)("CPU_1").Checked = False
                       form.Get(Of CheckBoxItem)("onLinetr").Checked = True
                       ' ButtonItem2 saves; the values are read back after the UI call returns.
                       form.Get(Of ButtonItem)("ButtonItem2").PerformClick()
                   End Sub)
        Assert.Equal({"5", "Highest", "0", "1", "German", "2"}, {Harness.GetValue("PerformanceSlider"), Harness.GetValue("Performance"), Harness.GetValue("CPU_0"), Harness.GetValue("onLine"), Harness.GetValue("translateTO"), Harness.GetValue("days")})
    End Sub
End Class
