Imports DevComponents.DotNetBar
Imports Xunit

''' <summary>
''' Collection("ui") makes xUnit run these tests one after another with the other form tests, since
''' they share the program folder and its settings.
''' </summary>
<Collection("ui")>
Public Class TabsTests
    Public Sub New()
        Harness.Clean()
    End Sub

    ''' <summary>The channels grid, with its tab selected as the user does before working in it.</summary>
    Private Shared Function Grid(ByVal form As autoEPG.frmMain) As DataGridView
        ' Called before each grid access, so the tab is selected again after any step that changed
        ' tabs.
        form.Get(Of RibbonTabItem)("RibbonTabItem7").Select()
        Return form.Get(Of DataGridView)("chGridd")
    End Function

    ''' <summary>
    ''' Update fills the grid's rows in turn from two XMLTV files without repeating a channel; an edit
    ''' with HD, logo and category is saved, comes back after a restart, where a click shows its
    ''' category, and stands in EPG\MCE.xml. With the Ox64 file in the program folder, save writes
    ''' EPG\MCE.xml alone.
    ''' </summary>
    <Fact>
    Public Sub ChannelsAreUpdatedEditedSavedAndReloaded()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", "A.xml"), "A")
        Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", "B.xml"), "B")
        ' Renaming B1 to A1 makes both files carry A1, so the update must add it once: the rows
        ' read A1, A2, B2.
        File.WriteAllText(Path.Combine(Harness.Dir, "XMLTV", "B.xml"), File.ReadAllText(Path.Combine(Harness.Dir, "XMLTV", "B.xml")).Replace("id=""B1""", "id=""A1"""))
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("XMLfiles").Items.AddRange({"A", "B"})
                       Grid(form)
                       form.Call("ButtonItem16_Click", form, EventArgs.Empty)
                       ' The second update must not add the channels again; the fourth row is the
                       ' grid's empty new row, which reads as an empty string.
                       form.Call("ButtonItem16_Click", form, EventArgs.Empty)
                       Assert.Equal({"A1", "A2", "B2", ""}, Enumerable.Range(0, 4).Select(Function(r) Grid(form).Rows(r).Cells(2).Value.ToString).ToArray())
                       Assert.Equal("http://localhost/A1.png", Grid(form).Rows(0).Cells(4).Value)
                       Grid(form).CurrentCell = Grid(form).Rows(1).Cells(1)
                       ' CurrentCell and the event arguments both point at row 1, column 1, as a
                       ' real click leaves them.
                       form.Call("chGridd_CellClick", Grid(form), New DataGridViewCellEventArgs(1, 1))
                       Assert.Equal("A Two", form.Get(Of LabelItem)("LabelItem11").Text)
                       form.Get(Of CheckBoxItem)("CheckBoxItem6").Checked = True
                       form.Get(Of LabelItem)("LabelItem13").Text = "/logos/a2.png"
                       ' Index 2 is expected to save as "Family/Kids" and, after the restart, to
                       ' come back as index 2.
                       form.Get(Of ComboBoxItem)("ComboBoxItem3").SelectedIndex = 2
                       form.Call("ButtonItem20_Click", form, EventArgs.Empty)
                       ' ButtonItem20 and then ButtonItem24 are pressed; the checks after closing
                       ' need the edit both in MCE.xml and in the reloaded grid.
                       form.Call("ButtonItem24_Click", form, EventArgs.Empty)
                       form.Close()
                   End Sub)
        Dim mce = XDocument.Load(Path.Combine(Harness.Dir, "EPG", "MCE.xml"))
        Dim a2 = mce.Root.Elements("Channel").Single(Function(c) c.@cid = "A2")
        Assert.Equal({"True", "/logos/a2.png", "Family/Kids", "A Two"}, {a2.@HD, a2.@logo, a2.@CAT, a2.@name})
        form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       ' Row 1 is A2 again, so the saved rows come back in their former order.
                       Dim row = Grid(form).Rows(1)
                       Assert.Equal({"A Two", "A2", "True", "/logos/a2.png", "Family/Kids"}, {row.Cells(1).Value.ToString, row.Cells(2).Value.ToString, row.Cells(3).Value.ToString, row.Cells(4).Value.ToString, row.Cells(5).Value.ToString})
                       Grid(form).CurrentCell = row.Cells(1)
                       form.Call("chGridd_CellClick", Grid(form), New DataGridViewCellEventArgs(1, 1))
                       Assert.Equal(2, form.Get(Of ComboBoxItem)("ComboBoxItem3").SelectedIndex)
                   End Sub)
        ' The database file's text is kept to show that a save with Ox64 present leaves
        ' Channels.accdb as it was.
        Dim database As String = File.ReadAllText(Path.Combine(Harness.Dir, "Channels.accdb")), ox64 As String = Path.Combine(Harness.Dir, "Ox64")
        File.WriteAllText(ox64, "")
        Try
            Harness.Ui(Sub()
                           ' Index 3 differs from the saved Family/Kids, so a changed CAT in
                           ' MCE.xml proves the XML was still written.
                           form.Get(Of ComboBoxItem)("ComboBoxItem3").SelectedIndex = 3
                           form.Call("ButtonItem20_Click", form, EventArgs.Empty)
                           form.Call("ButtonItem24_Click", form, EventArgs.Empty)
                       End Sub)
        Finally
            ' Deleted in Finally because the Ox64 file also changes how the program starts, as the
            ' start tests show.
            File.Delete(ox64)
        End Try
        Assert.Equal(database, File.ReadAllText(Path.Combine(Harness.Dir, "Channels.accdb")))
        Assert.NotEqual("Family/Kids", XDocument.Load(Path.Combine(Harness.Dir, "EPG", "MCE.xml")).Root.Elements("Channel").Single(Function(c) c.@cid = "A2").@CAT)
    End Sub

    ''' <summary>The categories tab lists a file's channels; a category button gives the chosen one its category, a double click takes it off.</summary>
    <Fact>
    Public Sub CategoryButtonsSetTheChannelsCategory()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        Harness.WriteGuide(Path.Combine(Harness.Dir, "XMLTV", "A.xml"), "A")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       form.Get(Of CheckedListBox)("XMLfiles").Items.Add("A")
                       Grid(form)
                       form.Call("ButtonItem16_Click", form, EventArgs.Empty)
                       Dim list1 = form.Get(Of ListBox)("ListBox1"), list2 = form.Get(Of ListBox)("ListBox2")
                       list1.Items.Add("A")
                       ' With ListBox1 holding A, clicking the categories tab lists A's channels
                       ' by name in ListBox2.
                       form.Call("RibbonTabItem6_Click", form, EventArgs.Empty)
                       Assert.Equal({"A One", "A Two"}, list2.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
                       list2.SelectedIndex = 1
                       ' The sender is the category's button, here ButtonItem13 for Sport; it
                       ' lands in grid row 1, column 5, and the list entry gains "  > Sport" with
                       ' two spaces.
                       form.Call("CategoryButton_Click", form.Get(Of ButtonItem)("ButtonItem13"), EventArgs.Empty)
                       Assert.Equal("Sport", Grid(form).Rows(1).Cells(5).Value)
                       Assert.Equal("A Two  > Sport", list2.Items(1).ToString)
                       ' The double click clears the category to an empty string rather than
                       ' Nothing, as the assertion compares with "".
                       form.Call("ListBox2_DoubleClick", list2, EventArgs.Empty)
                       Assert.Equal("", Grid(form).Rows(1).Cells(5).Value)
                   End Sub)
    End Sub

    ''' <summary>Previous and next file, a channel and a day list that day's programmes with their times; Show Listings opens them in FS.</summary>
    <Fact>
    Public Sub ListingsShowTheChosenChannelsDayAndTheListingsWindow()
        Harness.WriteGuide(Path.Combine(Harness.Dir, "RAW", "A.xml"), "A")
        Dim form = Harness.StartBehindRegistration()
        Harness.Ui(Sub()
                       Dim files = form.Get(Of ComboBoxItem)("ComboBoxItem4")
                       files.Items.Add("A")
                       form.Get(Of ButtonItem)("ButtonItem25").PerformClick()
                       ' With A the only entry, both steps must leave A chosen before ButtonItem23
                       ' loads its listings.
                       form.Get(Of ButtonItem)("ButtonItem22").PerformClick()
                       form.Call("ButtonItem23_Click", form, EventArgs.Empty)
                       Dim lvw = form.Get(Of DataGridView)("lvw1")
                       Assert.Equal(2, form.Get(Of ComboBox)("cboDay").Items.Count)
                       ' Each row joins start, stop and title; the grid's new-row placeholder is
                       ' skipped because it holds no programme.
                       Assert.Equal({"08:00 09:00 Morning news", "20:00 21:30 Evening sport"}, lvw.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value).ToArray())
                       ' Changing cboChannel reloads the grid without another button; index 1 is
                       ' the channel with Family movie.
                       form.Get(Of ComboBox)("cboChannel").SelectedIndex = 1
                       Assert.Equal("Family movie", lvw.Rows(0).Cells(2).Value)
                       form.Get(Of ComboBox)("cboDay").SelectedIndex = 1
                       ' Only the placeholder is left: that channel has nothing on the second day.
                       Assert.Equal(0, lvw.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                       form.Get(Of ComboBox)("cboChannel").SelectedIndex = 0
                       form.Call("ToolStripMenuItem35_Click", form, EventArgs.Empty)
                       ' Single fails unless exactly one form of that type is open.
                       Dim listings As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) TypeOf f Is autoEPG.FS)
                       Assert.False(form.Visible)
                       Assert.Equal("Morning news", listings.Controls.OfType(Of DataGridView).Single().Rows(0).Cells(2).Value)
                       listings.Close()
                       ' The main window stays hidden while the listings window is open and
                       ' returns when it closes.
                       Assert.True(form.Visible)
                   End Sub)
    End Sub
End Class
