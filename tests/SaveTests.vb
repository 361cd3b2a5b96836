Imports System.IO
Imports Xunit
Imports App = Map_cleaner_for_GTA_EFLC.My.MyProject

''' <summary>
''' Each test edits the lists or the clean options, presses ToolStripButton1 to save, and then
''' checks the files written in the game folder.
''' </summary>
Public Class SaveTests
    <Fact>
    Public Sub SaveWritesTheHeaderAndTickedLinesAndTheEditedLists()
        OnUiThread(Sub()
                       Dim game = NewGame()
                       Start("TLaD")
                       Dim f = App.Forms.Form1
                       ' Unticking beta.ide must drop it from the written gta.dat, while every
                       ' other list edit is written out as it stands.
                       f.CheckedListBox1.SetItemChecked(1, False)
                       f.ListBox3.Items.Add("pc/data/maps/stand_in/new")
                       f.ListBox4.Items.RemoveAt(1)
                       f.ListBoxepisodes2.Items.Add("TLAD:/pc/data/maps/stand_in/new")
                       ' Save opens two message boxes in this order, and Answering closes each one
                       ' and returns its text.
                       Assert.Equal({"Delete old files", "Complete!"}, Answering(Sub() f.ToolStripButton1.PerformClick()))
                       Dim data = Path.Combine(game, "common", "data")
                       ' The written file is a fixed header followed only by the ticked lines, so
                       ' beta.ide, unticked above, is missing.
                       Assert.Equal({"#", "# Load IDEs first, then the models and after that the IPLs", "#", "", "#IMG ASSETS.IMG",
                                     "IMGLIST common:/data/images.txt", "#", "", "#  Water", "#", "",
                                     "WATER common:/DATA/WATER.DAT common:/DATA/WATERLOW.DAT", "", "#", "# Object types", "#",
                                     "IDE common:/DATA/gtxd.IDE", "", "#props files", "",
                                     "IDE pc:/DATA/MAPS/stand_in/alpha.ide", "IPL pc:/DATA/MAPS/stand_in/alpha.ipl",
                                     "IPL pc:/DATA/MAPS/stand_in/beta.ipl"}, File.ReadAllLines(Path.Combine(data, "gta.dat")))
                       Assert.Equal(Lines(f.ListBox3.Items), File.ReadAllLines(Path.Combine(data, "images.txt")))
                       Assert.Equal(Lines(f.ListBox4.Items), File.ReadAllLines(Path.Combine(game, "TLaD", "content.dat")))
                       Assert.Equal(Lines(f.ListBoxepisodes2.Items), File.ReadAllLines(Path.Combine(game, "TLaD", "common", "data", "images.txt")))
                       ' None of the backup copies made during Save may remain once it ends.
                       For Each backup In {Path.Combine(data, "gtaold.dat"), Path.Combine(data, "imagesold.txt"),
                                           Path.Combine(game, "TLaD", "content2.dat"), Path.Combine(game, "TLaD", "common", "data", "imagesold.txt")}
                           Assert.False(File.Exists(backup), backup)
                       Next
                       ' Water cleaning was not ticked, so water.dat keeps its original text.
                       Assert.Equal("stand-in water.dat", File.ReadAllText(Path.Combine(data, "water.dat")).Trim())
                       ' The progress bar must be back at 0 when the run finishes.
                       Assert.Equal(0, f.ProgressBarMC.Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CleanOptionsTickThemselvesAndSaveReplacesTheirFiles()
        OnUiThread(Sub()
                       Dim game = NewGame()
                       Start("TBoGT")
                       Dim f = App.Forms.Form1
                       Dim options = {f.CleanPathsimgToolStripMenuItem, f.CleanWaterdatToolStripMenuItem,
                                      f.CleanTrainPathsToolStripMenuItem, f.ОчисткаПутейСамолётовToolStripMenuItem}
                       For Each item In options
                           ' Each clean option ticks itself on its first click.
                           item.PerformClick()
                           Assert.True(item.Checked)
                       Next
                       ' A second click unticks, and paths.img is then left as it is.
                       f.CleanPathsimgToolStripMenuItem.PerformClick()
                       Assert.False(f.CleanPathsimgToolStripMenuItem.Checked)
                       Assert.Equal({"Delete old files", "Complete!"}, Answering(Sub() f.ToolStripButton1.PerformClick()))
                       ' The three options left ticked must empty water.dat and all ten listed
                       ' .dat files under common/data/paths.
                       Dim replaced = {"common/data/water.dat"}.Concat(
                           {"CableCar_northern", "CableCar_southern", "tracks3", "TracksBronx", "TracksBronx2", "TracksBronxMission",
                            "TracksQueens", "TracksQueens2", "TracksPlaneOnGround1", "TracksPlaneOnGround2"}.Select(Function(n) "common/data/paths/" & n & ".dat"))
                       ' The loop variable file hides System.IO.File inside the loop, so the lines
                       ' below use the full name.
                       For Each file In replaced
                           Assert.Equal("", System.IO.File.ReadAllText(Path.Combine(game, file)))
                       Next
                       ' paths.img was unticked again, so it must keep its contents.
                       Assert.NotEqual("", System.IO.File.ReadAllText(Path.Combine(game, "pc", "data", "cdimages", "paths.img")))
                       Assert.False(System.IO.File.Exists(Path.Combine(game, "TBoGT", "content1.dat")))
                       Assert.False(System.IO.File.Exists(Path.Combine(game, "TBoGT", "common", "data", "imagesold.txt")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithNoEpisodeLeavesTheEpisodesAlone()
        OnUiThread(Sub()
                       Dim game = NewGame()
                       Dim before = File.ReadAllText(Path.Combine(game, "TLaD", "content.dat"))
                       Start(Nothing)
                       ' With no episode picked in the dialog, Save still runs and reports the
                       ' same two messages.
                       Assert.Equal({"Delete old files", "Complete!"}, Answering(Sub() App.Forms.Form1.ToolStripButton1.PerformClick()))
                       ' The TLaD content.dat must stay byte for byte the same, and its images.txt
                       ' must not be emptied.
                       Assert.Equal(before, File.ReadAllText(Path.Combine(game, "TLaD", "content.dat")))
                       Assert.NotEmpty(File.ReadAllLines(Path.Combine(game, "TLaD", "common", "data", "images.txt")))
                   End Sub)
    End Sub

    ' A step that fails part way, here a missing EFLCCleanerfiles folder, leaves the game's
    ' gta.dat and images.txt in place.
    <Fact>
    Public Sub FailedSaveKeepsGtaDatAndImages()
        OnUiThread(Sub()
                       Dim game = NewGame()
                       Start("TBoGT")
                       ' NewGame made the work folder current, so this relative path deletes the
                       ' program's own EFLCCleanerfiles copy.
                       Directory.Delete("EFLCCleanerfiles", True)
                       ' ThrowsAny accepts IOException or any type derived from it, and
                       ' PerformClick raises the exception on this thread.
                       Assert.ThrowsAny(Of IOException)(Sub() App.Forms.Form1.ToolStripButton1.PerformClick())
                       ' Both game files must still exist after the failed save.
                       Assert.True(File.Exists(Path.Combine(game, "common", "data", "gta.dat")))
                       Assert.True(File.Exists(Path.Combine(game, "common", "data", "images.txt")))
                   End Sub)
    End Sub
End Class
