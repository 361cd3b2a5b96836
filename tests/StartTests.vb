Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports App = Map_cleaner_for_GTA_EFLC.My.MyProject

''' <summary>
''' Each test checks what Startingform does with a saved folder, with no saved folder, or with one
''' file removed from the game folder.
''' </summary>
Public Class StartTests
    <Theory>
    <InlineData("TBoGT")>
    <InlineData("TLaD")>
    Public Sub SavedFolderFillsTheEditor(ByVal episode As String)
        OnUiThread(Sub()
                       Dim game = NewGame()
                       ' A normal start opens no message boxes.
                       Assert.Empty(Start(episode))
                       Dim f = App.Forms.Form1
                       Assert.True(f.Visible)
                       Assert.Equal({"IDE pc:/DATA/MAPS/stand_in/alpha.ide", "IDE pc:/DATA/MAPS/stand_in/beta.ide",
                                     "IPL pc:/DATA/MAPS/stand_in/alpha.ipl", "IPL pc:/DATA/MAPS/stand_in/beta.ipl"}, Lines(f.CheckedListBox1.Items))
                       ' Every gta.dat line loads ticked.
                       Assert.Equal(4, f.CheckedListBox1.CheckedItems.Count)
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, "common", "data", "images.txt")), Lines(f.ListBox3.Items))
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, episode, "content.dat")), Lines(f.ListBox4.Items))
                       Assert.Equal(File.ReadAllLines(Path.Combine(game, episode, "common", "data", "images.txt")), Lines(f.ListBoxepisodes2.Items))
                       ' The toolbar combo box shows the episode picked in the dialog.
                       Assert.Equal(episode, f.ToolStripComboBox1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartSavesTheChosenFolder()
        OnUiThread(Sub()
                       ' With saved:=False no EFLCDirectory.txt exists, so Startingform has to ask
                       ' for the folder. FolderBrowserDialog1 is set to the game folder
                       ' beforehand.
                       Dim game = NewGame(saved:=False)
                       App.Forms.Startingform.FolderBrowserDialog1.SelectedPath = game
                       Dim messages = Answering(Sub() App.Forms.Startingform.Show(),
                                                Sub(dialog)
                                                    ' The episode dialog is closed with nothing chosen,
                                                    ' and any other modal form has its OK button
                                                    ' pressed.
                                                    If TypeOf dialog Is Map_cleaner_for_GTA_EFLC.Selectepisode Then
                                                        dialog.Close()
                                                    Else
                                                        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                    End If
                                                End Sub)
                       Assert.Empty(messages)
                       ' The chosen folder is written to EFLCDirectory.txt, a path relative to the
                       ' work folder.
                       Assert.Equal(game, File.ReadAllText(Path.Combine("EFLCCleanerfiles", "EFLCDirectory.txt")))
                       Assert.True(App.Forms.Form1.Visible)
                       ' The editor still opens with gta.dat's four lines even though no episode
                       ' was chosen.
                       Assert.Equal(4, App.Forms.Form1.CheckedListBox1.Items.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartCancelledSavesNothingChosenAndStops()
        OnUiThread(Sub()
                       NewGame(saved:=False)
                       Dim messages = Answering(Sub() App.Forms.Startingform.Show(),
                                                Sub(dialog) dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
                       ' Cancel must produce only the EFLC.exe message and write no folder file.
                       ' If no Form1 exists, reading App.Forms.Form1 creates a new one that is
                       ' never shown, so Visible is False in that case too.
                       Assert.Equal({"Не найден EFLC.exe"}, messages)
                       Assert.False(File.Exists(Path.Combine("EFLCCleanerfiles", "EFLCDirectory.txt")))
                       Assert.False(App.Forms.Form1.Visible)
                   End Sub)
    End Sub

    ' Each row removes one file from the game folder (or picks no episode) and says which message
    ' comes and whether the editor still opens.
    <Theory>
    <InlineData("EFLC.exe", "TBoGT", "Не найден EFLC.exe", False)>
    <InlineData("common/data/gta.dat", "TBoGT", "Не найден gta.dat", True)>
    <InlineData("common/data/images.txt", "TBoGT", "Не найден images.txt", True)>
    <InlineData("TBoGT/content.dat", "TBoGT", "не найден \TBoGT\content.dat", False)>
    <InlineData("TLaD/content.dat", "TLaD", "не найден \TLaD\content.dat", False)>
    <InlineData(Nothing, Nothing, Nothing, True)>
    Public Sub StartChecks(ByVal missing As String, ByVal episode As String, ByVal message As String, ByVal opens As Boolean)
        OnUiThread(Sub()
                       Dim game = NewGame()
                       ' Path.Combine keeps each row's forward slashes, and Windows file calls
                       ' accept them.
                       If missing IsNot Nothing Then File.Delete(Path.Combine(game, missing))
                       Dim messages = Start(episode)
                       ' Rows that give no message expect an empty list.
                       Assert.Equal(If(message Is Nothing, {}, {message}), messages)
                       Dim f = App.Forms.Form1
                       Assert.Equal(opens, f.Visible)
                       ' Startingform must end up hidden in every row.
                       Assert.False(App.Forms.Startingform.Visible)
                       If opens Then
                           ' Comparing Nothing with a string treats Nothing as an empty string, so
                           ' the last row gives True and expects both lists to fill.
                           Assert.Equal(missing <> "common/data/gta.dat", f.CheckedListBox1.Items.Count > 0)
                           Assert.Equal(missing <> "common/data/images.txt", f.ListBox3.Items.Count > 0)
                           ' With no episode chosen, both episode lists stay empty.
                           Assert.Equal(episode IsNot Nothing, f.ListBox4.Items.Count > 0)
                           Assert.Equal(episode IsNot Nothing, f.ListBoxepisodes2.Items.Count > 0)
                       End If
                   End Sub)
    End Sub
End Class
