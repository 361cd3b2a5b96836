Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports App = Map_cleaner_for_GTA_EFLC.My.MyProject

''' <summary>
''' Each test copies the game folder afresh, opens the editor for one episode and then drives
''' Form1's buttons and lists directly. It reads each list back as plain strings through Lines.
''' </summary>
Public Class EditorTests
    <Fact>
    Public Sub GtaDatTabInsertsAndEditsKeepingTheTick()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       f.CheckedListBox1.SetItemChecked(1, False)
                       f.CheckedListBox1.SelectedIndex = 1
                       ' Setting SelectedIndex raises no Click event, but ClickOn does. The
                       ' asserts below expect that click to copy the line's index into
                       ' PozitionTextbox and its text into TextBoxgtadat.
                       ClickOn(f.CheckedListBox1)
                       Assert.Equal("1", f.PozitionTextbox.Text)
                       Assert.Equal("IDE pc:/DATA/MAPS/stand_in/beta.ide", f.TextBoxgtadat.Text)
                       f.TextBoxgtadat.Text = "IDE pc:/DATA/MAPS/stand_in/edited.ide"
                       ' Button2 replaces the line at the position in the box, so beta.ide at
                       ' index 1 becomes edited.ide and stays unticked.
                       f.Button2.PerformClick()
                       f.PozitionTextbox.Text = "0"
                       f.TextBoxgtadat.Text = "IDE pc:/DATA/MAPS/stand_in/new.ide"
                       ' Button1 inserts at position 0 and moves every existing line down by one.
                       f.Button1.PerformClick()
                       Assert.Equal({"IDE pc:/DATA/MAPS/stand_in/new.ide", "IDE pc:/DATA/MAPS/stand_in/alpha.ide", "IDE pc:/DATA/MAPS/stand_in/edited.ide",
                                     "IPL pc:/DATA/MAPS/stand_in/alpha.ipl", "IPL pc:/DATA/MAPS/stand_in/beta.ipl"}, Lines(f.CheckedListBox1.Items))
                       ' The list starts as alpha.ide, beta.ide, alpha.ipl and beta.ipl, all
                       ' ticked. After the edit and the insert, the ticked lines are alpha.ide at
                       ' 1 and the two IPLs at 3 and 4. So the edited line keeps its untick and
                       ' the inserted line comes in unticked.
                       Assert.Equal({1, 3, 4}, f.CheckedListBox1.CheckedIndices.Cast(Of Integer)())
                       ' Editing a ticked line leaves it ticked.
                       f.PozitionTextbox.Text = "1"
                       ' Position 1 now holds the ticked alpha.ide, and Button2 overwrites it with
                       ' the text still in the box.
                       f.Button2.PerformClick()
                       Assert.True(f.CheckedListBox1.GetItemChecked(1))
                       f.TextBoxgtadat.Text = ""
                       ' Or is used rather than OrElse, so both Enabled values are read. An empty
                       ' text box must leave neither button usable.
                       Assert.False(f.Button1.Enabled Or f.Button2.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ImagesTabInsertsDeletesAndWarnsWithNoLineChosen()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       f.TabControl1.SelectedTab = f.TabPage2
                       Dim before = Lines(f.ListBox3.Items)
                       ' With no line clicked, Button4 opens one message box, which Answering
                       ' closes and returns, and the list stays as it was.
                       Assert.Equal({"не выбрана строка для удаления!"}, Answering(Sub() f.Button4.PerformClick()))
                       Assert.Equal(before, Lines(f.ListBox3.Items))
                       f.ListBox3.SelectedIndex = 1
                       ClickOn(f.ListBox3)
                       Assert.Equal("1", f.PozitionTB2.Text)
                       Assert.Equal(before(1), f.TextBoximagestxt.Text)
                       f.TextBoximagestxt.Text = "pc/data/maps/stand_in/new"
                       ' The images list holds exactly two lines, so inserting at position 1 puts
                       ' the new line between them.
                       f.Button3.PerformClick()
                       Assert.Equal({before(0), "pc/data/maps/stand_in/new", before(1)}, Lines(f.ListBox3.Items))
                       f.ListBox3.SelectedIndex = 0
                       ClickOn(f.ListBox3)
                       f.Button4.PerformClick()
                       Assert.Equal({"pc/data/maps/stand_in/new", before(1)}, Lines(f.ListBox3.Items))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ContentTabInsertsIgnoresABadPositionDeletesAndOpensStrings()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       f.TabControl1.SelectedTab = f.TabPage3
                       Dim before = Lines(f.ListBox4.Items)
                       f.ListBox4.SelectedIndex = 1
                       ClickOn(f.ListBox4)
                       Assert.Equal("1", f.PTB3.Text)
                       Assert.Equal(before(1), f.TextBox3.Text)
                       f.TextBox3.Text = "DATA_FILE TBoGT:/common/data/new.dat"
                       ' Button6 inserts at the position in PTB3, which the click set to 1.
                       f.Button6.PerformClick()
                       For Each bad In {"", "99"}
                           f.PTB3.Text = bad
                           f.Button6.PerformClick()
                       Next
                       Assert.Equal({before(0), "DATA_FILE TBoGT:/common/data/new.dat", before(1)}, Lines(f.ListBox4.Items))
                       f.ListBox4.SelectedIndex = 0
                       f.Button5.PerformClick()
                       Assert.Equal({"DATA_FILE TBoGT:/common/data/new.dat", before(1)}, Lines(f.ListBox4.Items))
                       f.Button7.PerformClick()
                       Assert.True(App.Forms.Strings.Visible)
                       ' Opening Strings also writes a marker line to Form2's run log.
                       Assert.Contains("//////program:Open Strings//////", Lines(App.Forms.Form2.ListBox1.Items))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeImagesTabInsertsAndDeletes()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       f.TabControl1.SelectedTab = f.TabPage7
                       Dim before = Lines(f.ListBoxepisodes2.Items)
                       f.ListBoxepisodes2.SelectedIndex = 0
                       ClickOn(f.ListBoxepisodes2)
                       Assert.Equal("0", f.TextBox5.Text)
                       Assert.Equal(before(0), f.TextBox2.Text)
                       f.TextBox2.Text = "TBoGT:/pc/data/maps/stand_in/new"
                       ' The episode images list starts with a single line, and inserting at 0
                       ' puts the new line before it.
                       f.Button12.PerformClick()
                       Assert.Equal({"TBoGT:/pc/data/maps/stand_in/new", before(0)}, Lines(f.ListBoxepisodes2.Items))
                       f.ListBoxepisodes2.SelectedIndex = 1
                       ' As on the content tab, Button13 deletes the selected index without a
                       ' click first.
                       f.Button13.PerformClick()
                       Assert.Equal({"TBoGT:/pc/data/maps/stand_in/new"}, Lines(f.ListBoxepisodes2.Items))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeSwitchReloadsBothListsFromDisk()
        OnUiThread(Sub()
                       Dim game = NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       ' This unsaved line must be gone after the switch, because both lists are
                       ' read back from the new episode's files.
                       f.ListBox4.Items.Add("unsaved")
                       f.ToolStripComboBox1.SelectedItem = "TLaD"
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, "TLaD", "content.dat")), Lines(f.ListBox4.Items))
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, "TLaD", "common", "data", "images.txt")), Lines(f.ListBoxepisodes2.Items))
                       ' Switching back reloads TBoGT from disk too, not from the lists shown
                       ' before.
                       f.ToolStripComboBox1.SelectedItem = "TBoGT"
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, "TBoGT", "content.dat")), Lines(f.ListBox4.Items))
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, "TBoGT", "common", "data", "images.txt")), Lines(f.ListBoxepisodes2.Items))
                   End Sub)
    End Sub

    <Fact>
    Public Sub FullCleanClosesTheEditorAndGoToEditorReloadsIt()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim first = App.Forms.Form1
                       ' The full clean item disposes the editor and shows the fullclean window.
                       first.FullCleanToolStripMenuItem.PerformClick()
                       Assert.True(first.IsDisposed)
                       Dim window = App.Forms.fullclean
                       Assert.True(window.Visible)
                       window.Button2.PerformClick()
                       ' My.Forms returns a new Form1 once the old one is disposed, so NotSame
                       ' shows that Button2 built a fresh editor. The counts that follow show it
                       ' reloaded gta.dat and images.txt.
                       Dim f = App.Forms.Form1
                       Assert.NotSame(first, f)
                       Assert.True(f.Visible)
                       Assert.Equal(4, f.CheckedListBox1.CheckedItems.Count)
                       Assert.Equal(2, f.ListBox3.Items.Count)
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub GlassIsOffSoTheEditorShowsItsTitleAndIcon()
        OnUiThread(Sub()
                       ' GlassEnabled returns False on anything older than Windows NT 6.0 and
                       ' whenever composition is off. The test needs it to be False, and in that
                       ' case the editor keeps its full title and icon.
                       Assert.False(Map_cleaner_for_GTA_EFLC.rtaGlassEffect.GlassEnabled)
                       NewGame()
                       Start("TBoGT")
                       Assert.Equal("Map cleaner for GTA EFLC v1.9", App.Forms.Form1.Text)
                       Assert.True(App.Forms.Form1.ShowIcon)
                   End Sub)
    End Sub

    ' New string (and Edit string) with no line chosen has an empty position: the list stays as it is.
    <Fact>
    Public Sub NewStringWithNoLineChosenIsIgnored()
        OnUiThread(Sub()
                       NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       ' CheckedListBox derives from ListBox, so the casts give all four tuples
                       ' the same type. The gta.dat box appears twice, once for New string and
                       ' once for Edit string.
                       For Each row In {Tuple.Create(f.TextBoxgtadat, f.Button1, DirectCast(f.CheckedListBox1, ListBox)),
                                        Tuple.Create(f.TextBoxgtadat, f.Button2, DirectCast(f.CheckedListBox1, ListBox)),
                                        Tuple.Create(f.TextBoximagestxt, f.Button3, f.ListBox3),
                                        Tuple.Create(f.TextBox2, f.Button12, f.ListBoxepisodes2)}
                           Dim before = Lines(row.Item3.Items)
                           row.Item1.Text = "new line"
                           ' No line was clicked, so the position box is empty and the button must
                           ' leave the list unchanged.
                           row.Item2.PerformClick()
                           Assert.Equal(before, Lines(row.Item3.Items))
                       Next
                   End Sub)
    End Sub
End Class
