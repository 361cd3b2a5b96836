' Edits the line lists that make up a game's map configuration and writes them back into the game
' folder. Clicking a line in any list copies its text and index into a text-box pair, and the
' insert, edit and remove buttons then work from that pair; each button is enabled only while its
' text box is non-empty. Picking an episode in the combo box loads ListBox4 and ListBoxepisodes2
' from that episode's files on disk. The Save handler writes every list to a staging file under
' rootform.TextBox1\EFLCCleanerfiles, then swaps each into the folder given by
' rootform.TextGamedirectory, keeping a renamed backup until a final delete step. Menu items set
' Checked flags, and Save reads them to decide whether to replace water, paths.img, train and
' plane path files with copies from the staging folder.
Imports System.IO ' Начинаем импорт пространства имён
Partial Public Class Form1
    Dim Dirs() As String
    Dim files() As String
    Dim cdir As String

    Dim deletefiles As StreamWriter
    Dim deletefileo As StreamReader
    ''' <summary>
    ''' Each writer below is created, filled and closed in one stretch of the Save handler, so none
    ''' is carried from one click to the next.
    ''' </summary>
    Dim imagestxt As StreamWriter
    Dim gtadatper As StreamWriter
    Dim Contentdat As StreamWriter


    Dim ContTLaD As StreamWriter
    Dim imagesTLaD As IO.StreamWriter
    Dim imagesTBoGt As StreamWriter
    Dim ContTBoGT As StreamWriter
    ''' <summary>
    ''' WithEvents binds Glass to the two Handles Glass.… handlers below. Assigning a new instance
    ''' to the field moves those handlers to the new object.
    ''' </summary>
    Private WithEvents Glass As New rtaGlassEffect '// Создаем объект класса эффекта Glass (стекла) 

    ' Отлавливаем приход события отключения эффекта
    Private Sub Glass_GlassEffectDisabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Glass.GlassEffectDisabled
        ' Falls back to the same title and window icon that Load uses when glass is off.
        Me.Text = ("Map cleaner for GTA EFLC v1.9")
        Me.ShowIcon = True

        MsgBox("The glass effect has been disabled on this system", _
               MsgBoxStyle.Critical)
    End Sub


    ' Отлавливаем приход события, говорящего о включении эффекта
    Private Sub Glass_GlassEffectEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Glass.GlassEffectEnabled
        ' Зададим размер нижней части стекла
        Glass.BottomBarSize = 25

        Glass.UseHandCursorOnTitle = False ' Скроем Руку на меню

        ' Sets the same bar size and cursor option that Load sets in its glass branch. Unlike
        ' Load, this handler does not call ShowEffect.
        MsgBox("The glass effect has been enabled on this system", _
               MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' rootform is the same default instance whose ListBox1 and path boxes the Save handler reads
    ''' and fills.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs)
        rootform.Show()

    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

        Form2.ListBox1.Items.Add("//////Clean: Start//////") '/////////////////////////////////////////////////////////////////log///
        ' rootform.ListBox1 is cleared and rebuilt on every run and serves as the staging buffer
        ' for gtaper.dat. Whatever it held before is dropped.
        rootform.ListBox1.Items.Clear()

        ' These 20 fixed header lines always open the output. With 3 of 10 lines ticked in
        ' CheckedListBox1, gtaper.dat ends up with 23 lines.
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("# Load IDEs first, then the models and after that the IPLs")
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("")
        rootform.ListBox1.Items.Add("#IMG ASSETS.IMG")
        rootform.ListBox1.Items.Add("IMGLIST common:/data/images.txt")
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("")
        rootform.ListBox1.Items.Add("#  Water")
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("")
        rootform.ListBox1.Items.Add("WATER common:/DATA/WATER.DAT common:/DATA/WATERLOW.DAT")
        rootform.ListBox1.Items.Add("")
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("# Object types")
        rootform.ListBox1.Items.Add("#")
        rootform.ListBox1.Items.Add("IDE common:/DATA/gtxd.IDE")
        rootform.ListBox1.Items.Add("")
        rootform.ListBox1.Items.Add("#props files")
        rootform.ListBox1.Items.Add("")


        Form2.ListBox1.Items.Add("//////Clean: Save gta.dat images.txt//////") '/////////////////////////////////////////////////////////////////log
        ' Every value set on ProgressBarMC lies in 0–100, the default range of a ProgressBar.
        ' Setting Value outside Minimum..Maximum throws.
        ProgressBarMC.Value = 5

        ' CheckedItems comes back in list order, so ticked lines keep their relative order.
        ' Unticked lines are left out of the output but stay in the list.
        For i As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
            rootform.ListBox1.Items.Add(CheckedListBox1.CheckedItems(i))
        Next


        ProgressBarMC.Value = 10
        ProgressBarMC.Value = 20


        ' StreamWriter(path) creates the file or overwrites an existing one. The EFLCCleanerfiles
        ' folder under TextBox1 has to exist already, or the constructor throws.
        imagestxt = New StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesedit.txt") 'Записываем imagus.txt
        For item = 0 To ListBox3.Items.Count - 1
            imagestxt.WriteLine(ListBox3.Items(item))
        Next
        imagestxt.Close()
        ProgressBarMC.Value = 30


        ' gtaper.dat is only staged here. It replaces the game's file later, at the
        ' rename-and-move step near the end.
        gtadatper = New StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\gtaper.dat") 'Записываем gtaper.dat
        For item = 0 To rootform.ListBox1.Items.Count - 1
            gtadatper.WriteLine(rootform.ListBox1.Items(item))
        Next
        gtadatper.Close()
        ProgressBarMC.Value = 40

        ' The combo box is a DropDownList holding only TBoGT and TLaD. With nothing selected no
        ' episode files are written.
        If ToolStripComboBox1.Text = "TBoGT" Then 'проверка если TBoGT то
            Form2.ListBox1.Items.Add("//////Clean: TBoGT//////") '/////////////////////////////////////////////////////////////////log
            ' The episode content file and images list are staged first, then swapped in with the
            ' same rename-then-move pattern as the main files.
            Contentdat = New StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\content.dat") 'Записываем content.dat
            For item = 0 To ListBox4.Items.Count - 1
                Contentdat.WriteLine(ListBox4.Items(item))
            Next
            Contentdat.Close() ' закрываем запись content.dat
            ProgressBarMC.Value = 45


            ' Both episode branches stage under the same name, imagesep.txt. It is moved away
            ' before the method ends.
            imagesTBoGt = New StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesep.txt") 'Записываем imagus.txt
            For item = 0 To ListBoxepisodes2.Items.Count - 1
                imagesTBoGt.WriteLine(ListBoxepisodes2.Items(item))
            Next
            imagesTBoGt.Close()



            'compite 
            My.Computer.FileSystem.RenameFile(rootform.TextGamedirectory.Text + "\TBoGT\common\data\images.txt", _
                                                  "imagesold.txt")
            ' RenameFile takes only a new name and keeps the folder, so the backup sits beside the
            ' original. Because the original name is now free, MoveFile can run without an
            ' overwrite flag; that flag would otherwise be needed, since MoveFile throws when the
            ' destination exists. RenameFile also throws if imagesold.txt is already in that
            ' folder, for example when an earlier run stopped before its delete step.
            My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesep.txt", rootform.TextGamedirectory.Text + "\TBoGT\common\data\images.txt")

            ' TextBox4 holds the full path of the episode content file. Its backup content1.dat is
            ' deleted later from TextGamedirectory\TBoGT\content1.dat, which finds it only when
            ' TextBox4 sits directly in that folder.
            My.Computer.FileSystem.RenameFile(rootform.TextBox4.Text, "content1.dat")
            My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\content.dat", rootform.TextBox4.Text)
        ElseIf ToolStripComboBox1.Text = "TLaD" Then
            Form2.ListBox1.Items.Add("//////Clean: TLAD//////") '/////////////////////////////////////////////////////////////////log
            ContTLaD = New System.IO.StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\content2.dat") 'Записываем файлик content2.dat
            For item = 0 To ListBox4.Items.Count - 1
                ContTLaD.WriteLine(ListBox4.Items(item))
            Next
            ContTLaD.Close()
            ProgressBarMC.Value = 45


            imagesTLaD = New StreamWriter(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesep.txt") 'Записываем imagus.txt
            For item = 0 To ListBoxepisodes2.Items.Count - 1
                imagesTLaD.WriteLine(ListBoxepisodes2.Items(item))
            Next
            imagesTLaD.Close() ' закрываем запись content.dat


            'compite
            My.Computer.FileSystem.RenameFile(rootform.TextGamedirectory.Text + "\TLaD\common\data\images.txt", _
                                                  "imagesold.txt")
            My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesep.txt", rootform.TextGamedirectory.Text + "\TLaD\common\data\images.txt")

            ' The backup here and the staged file are both named content2.dat, but they live in
            ' different folders, so they do not clash. The later delete looks for the backup in
            ' TextGamedirectory\TLaD, so TextBox5 has to point into that folder.
            My.Computer.FileSystem.RenameFile(rootform.TextBox5.Text, "content2.dat")

            My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\content2.dat", rootform.TextBox5.Text)
        End If
        ProgressBarMC.Value = 50

        If CleanWaterdatToolStripMenuItem.Checked = True Then
            ' The delete has to come before CopyFile, which throws when the destination exists.
            ' Cancelling the recycle bin dialog throws here. The method then stops with only the
            ' episode files replaced.
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\water.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
                                                              Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            ' The replacement water.dat has to exist in the staging folder. Otherwise CopyFile
            ' throws after the game's copy has already gone to the recycle bin.
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\water.dat", _
                                    rootform.TextGamedirectory.Text + "\common\data\water.dat")
        End If

        ProgressBarMC.Value = 55
        If CleanPathsimgToolStripMenuItem.Checked = True Then
            ' Same delete-then-copy pattern as water.dat. The replaced paths.img stays recoverable
            ' from the recycle bin.
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\pc\data\cdimages\paths.img", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
                                                              Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\paths.img", _
                                    rootform.TextGamedirectory.Text + "\pc\data\cdimages\paths.img")
        End If
        ProgressBarMC.Value = 60

        'train
        If CleanTrainPathsToolStripMenuItem.Checked = True Then
            Form2.ListBox1.Items.Add("//////Clean: Delete file//////") '/////////////////////////////////////////////////////////////////log
            ' датники 
            ' The train and plane DeleteFile calls name UICancelOption too: Mono's overload
            ' without it deletes a folder of that name instead of the file.
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\CableCar_northern.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\CableCar_southern.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\tracks3.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\TracksBronx.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\TracksBronx2.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\TracksBronxMission.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\TracksQueens.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                          "\common\data\paths\TracksQueens2.dat", _
                                                              Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                              Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            ' All eight deletes come before the eight copies. A delete that throws leaves the
            ' earlier files of this group removed and none copied back.
            ProgressBarMC.Value = 65
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\CableCar_northern.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\CableCar_northern.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\CableCar_southern.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\CableCar_southern.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\tracks3.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\tracks3.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\TracksBronx.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksBronx.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\TracksBronx2.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksBronx2.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\TracksBronxMission.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksBronxMission.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\TracksQueens.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksQueens.dat")
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\Trainpaths\TracksQueens2.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksQueens2.dat")

        End If
        ProgressBarMC.Value = 70
        If ОчисткаПутейСамолётовToolStripMenuItem.Checked = True Then
            ' Unlike the train step, each of the two plane files is deleted and then replaced
            ' right away, before the next one is touched.
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                                        "\common\data\paths\TracksPlaneOnGround1.dat", _
                                                                            Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                                            Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\самолётpaths\TracksPlaneOnGround1.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksPlaneOnGround1.dat")
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text + _
                                                                        "\common\data\paths\TracksPlaneOnGround2.dat", _
                                                                            Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                                            Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.CopyFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\самолётpaths\TracksPlaneOnGround2.dat", _
                                            rootform.TextGamedirectory.Text + "\common\data\paths\TracksPlaneOnGround2.dat")
        End If
        ProgressBarMC.Value = 72
        Form2.ListBox1.Items.Add("//////Clean: Move compilete file//////") '/////////////////////////////////////////////////////////////////log
        ' gta.dat and images.txt are renamed to their backups only here, each just before its new
        ' file moves in, so a step above that throws leaves both in place.
        ' The backup is deleted later from TextGamedirectory\common\data\imagesold.txt. That only
        ' works if TextBox3 points into that folder, and the same holds for TextBox2 and
        ' gtaold.dat.
        My.Computer.FileSystem.RenameFile(rootform.TextBox2.Text, "gtaold.dat")
        ' The staged gtaper.dat takes the path in rootform.TextBox2, so the new file carries the
        ' original's name.
        My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\gtaper.dat", rootform.TextBox2.Text)
        My.Computer.FileSystem.RenameFile(rootform.TextBox3.Text, "imagesold.txt")
        My.Computer.FileSystem.MoveFile(rootform.TextBox1.Text + "\EFLCCleanerfiles\imagesedit.txt", rootform.TextBox3.Text)
        Form2.ListBox1.Items.Add("//////Clean: Delete file 2//////") '/////////////////////////////////////////////////////////////////log
        ' The only button is OK, so this prompt pauses before the deletes but cannot stop them.
        MessageBox.Show("Delete old files", "Map cleaner RAGE", MessageBoxButtons.OK, _
        MessageBoxIcon.Exclamation)
        ProgressBarMC.Value = 75
        ' The combo box is read again here and picks the same episode branch as the staging step,
        ' so the backups deleted are the ones made above. Each delete shows its dialogs, and
        ' cancelling any of them throws.
        If ToolStripComboBox1.Text = "TBoGT" Then 'проверка если TBoGT то
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\TBoGT\common\data\imagesold.txt", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\TBoGT\content1.dat", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        ElseIf ToolStripComboBox1.Text = "TLaD" Then
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\TLaD\common\data\imagesold.txt", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\TLaD\content2.dat", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        End If

        ' DeleteFile throws when its file is missing, so this step assumes the renames above
        ' produced their backups in TextGamedirectory\common\data.
        My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\common\data\gtaold.dat", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        My.Computer.FileSystem.DeleteFile(rootform.TextGamedirectory.Text & "\common\data\imagesold.txt", _
                Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, _
               Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)


        ProgressBarMC.Value = 85


        On Error Resume Next


        ProgressBarMC.Value = 90

        ProgressBarMC.Value = 92

        ProgressBarMC.Value = 95

        ProgressBarMC.Value = 100


        MessageBox.Show("Complete!", "Map cleaner RAGE", MessageBoxButtons.OK, _
        MessageBoxIcon.Asterisk)
        ' The bar and ToolStripLabel1 are reset only after the user closes the Complete box, so
        ' the next run starts from 0.
        ProgressBarMC.Value = 0
        ToolStripLabel1.Text = ""

    End Sub

    Private Sub CheckedListBox1_Click(sender As System.Object, e As System.EventArgs) Handles CheckedListBox1.Click
        ' SelectedIndex is -1 when the click lands on no item. New string and Edit string then
        ' change nothing, as they do with an empty position.
        Me.PozitionTextbox.Text = CheckedListBox1.SelectedIndex
        Me.TextBoxgtadat.Text = CheckedListBox1.SelectedItem

    End Sub


    ''' <summary>
    ''' Items.Remove removes the first item equal to the selected string, not necessarily the
    ''' selected row. With "a", "b", "a" and the third row selected, the first "a" is removed.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If TextBoximagestxt.Text = "" Then
            MessageBox.Show("не выбрана строка для удаления!", "Map cleaner RAGE", MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation)
        Else
            Me.ListBox3.Items.Remove(ListBox3.SelectedItem)
        End If

    End Sub

    Private Sub ListBox3_Click(sender As System.Object, e As System.EventArgs) Handles ListBox3.Click
        ' The index becomes the insert position for Button3 and the text becomes the line to
        ' insert. SelectedIndex is converted to text implicitly.
        Me.PozitionTB2.Text = ListBox3.SelectedIndex
        Me.TextBoximagestxt.Text = ListBox3.SelectedItem
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' A bad position, such as empty text when no line was chosen, is ignored.
        On Error Resume Next
            Me.ListBox3.Items.Insert(PozitionTB2.Text, TextBoximagestxt.Text)


    End Sub


    ''' <summary>
    ''' The position text is converted to an Integer implicitly. Inserting at the clicked index puts
    ''' the new line above the clicked one: click index 3 and insert, and the old line moves to 4.
    ''' The new line starts unticked, so Save leaves it out until it is ticked.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.CheckedListBox1.Items.Insert(PozitionTextbox.Text, TextBoxgtadat.Text) '//////////////////////////////////////////////////////////////////////////////////////////////////////////////

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The edited line keeps its tick, since Save writes only ticked lines.
        On Error Resume Next
        Dim ticked As Boolean = Me.CheckedListBox1.GetItemChecked(PozitionTextbox.Text)
        Me.CheckedListBox1.Items(PozitionTextbox.Text) = TextBoxgtadat.Text
        Me.CheckedListBox1.SetItemChecked(PozitionTextbox.Text, ticked)
    End Sub

    ''' <summary>
    ''' An empty TextBoxgtadat disables both the insert and edit buttons, so an empty line cannot be
    ''' added or written over an existing one from here.
    ''' </summary>
    Private Sub TextBoxgtadat_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxgtadat.TextChanged
        If TextBoxgtadat.Text = "" Then '/////////проверка заполнения строки///
            Button1.Enabled = False
        Else Button1.Enabled = True
        End If
        If TextBoxgtadat.Text = "" Then '/////////проверка заполнения строки///
            Button2.Enabled = False
        Else Button2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The same gate for the images list: Button3 inserts and Button4 removes, and both need text
    ''' in TextBoximagestxt.
    ''' </summary>
    Private Sub TextBoximagestxt_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoximagestxt.TextChanged
        If TextBoximagestxt.Text = "" Then '/////////проверка заполнения строки///
            Button3.Enabled = False
        Else Button3.Enabled = True
        End If
        If TextBoximagestxt.Text = "" Then '/////////проверка заполнения строки///
            Button4.Enabled = False
        Else Button4.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Button5 removes the selected ListBox4 line, yet it is gated on TextBox3 text, which
    ''' ListBox4_Click fills from that selection.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text = "" Then '/////////проверка заполнения строки///
            Button6.Enabled = False
        Else Button6.Enabled = True
        End If
        If TextBox3.Text = "" Then '/////////проверка заполнения строки///
            Button5.Enabled = False
        Else Button5.Enabled = True
        End If

    End Sub

    Private Sub ListBox4_Click(sender As System.Object, e As System.EventArgs) Handles ListBox4.Click
        ' Setting TextBox3 raises its TextChanged handler, which enables Button5 and Button6 when
        ' a line was picked.
        Me.TextBox3.Text = ListBox4.SelectedItem
        Me.PTB3.Text = ListBox4.SelectedIndex

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        ' A position beyond Count, a negative position or non-numeric text throws, and On Error
        ' Resume Next swallows it, so the list stays unchanged.
        Me.ListBox4.Items.Insert(PTB3.Text, TextBox3.Text) '//////////////////////////////////////////////////////////////////////////////////////////////////////////////

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Removes by value, so with duplicate lines the first equal one goes, as in Button4.
        Me.ListBox4.Items.Remove(ListBox4.SelectedItem)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://gtamaps.net/forum/index.php?showtopic=14212")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://forums.gtamodding.ru/index.php?showtopic=2885")
    End Sub

    ''' <summary>
    ''' Save writes ListBox4 and ListBoxepisodes2 back out for the same episode, so after a
    ''' selection these lists hold the files' contents plus any edits made since.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        '//////////episodes
        If ToolStripComboBox1.Text = "TBoGT" Then
            ListBox4.Items.Clear()
            ' The content file is opened without an existence check. A missing path throws here,
            ' after ListBox4 has been cleared but while ListBoxepisodes2 still holds the previous
            ' episode's lines.
            Dim readepisodes2 As New StreamReader(rootform.TextBox4.Text)
            ' Peek returns -1 at end of stream, so the loop reads every line, including a last
            ' line without a line break.
            Do While readepisodes2.Peek > -1
                ListBox4.Items.Add(readepisodes2.ReadLine)
            Loop
            readepisodes2.Close()
            ListBoxepisodes2.Items.Clear()
            ' When images.txt is absent, the list stays empty. Save then stops at its rename of
            ' that file, which throws on a missing source.
            If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TBoGT\common\data\images.txt") Then
                Dim readepisodes As New StreamReader(rootform.TextGamedirectory.Text & "\TBoGT\common\data\images.txt")
                Do While readepisodes.Peek > -1
                    ListBoxepisodes2.Items.Add(readepisodes.ReadLine)
                Loop
                readepisodes.Close()
            End If

        Else
            ' Every text other than "TBoGT" takes this branch and reads the content file named in
            ' rootform.TextBox5.
            ListBox4.Items.Clear()
            Dim readepisodes2 As New StreamReader(rootform.TextBox5.Text)
            Do While readepisodes2.Peek > -1
                ListBox4.Items.Add(readepisodes2.ReadLine)
            Loop
            readepisodes2.Close()
            ListBoxepisodes2.Items.Clear()
            ' Spelled TLaD, as in the save step, for systems whose paths do not ignore case.
            If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TLaD\common\data\images.txt") Then
                Dim readepisodes As New StreamReader(rootform.TextGamedirectory.Text & "\TLaD\common\data\images.txt")
                Do While readepisodes.Peek > -1
                    ListBoxepisodes2.Items.Add(readepisodes.ReadLine)
                Loop
                readepisodes.Close()
            End If
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("http://www.gtaforums.com/index.php?showtopic=500655&st=0&#entry1061069031")
    End Sub

    Private Sub ListBoxepisodes2_Click(sender As System.Object, e As System.EventArgs) Handles ListBoxepisodes2.Click
        ' These are Form1's own TextBox2 and TextBox5, not the rootform.TextBox2 and
        ' rootform.TextBox5 that hold file paths for Save. Here TextBox5 receives the index used
        ' as Button12's insert position.
        TextBox2.Text = ListBoxepisodes2.SelectedItem
        TextBox5.Text = ListBoxepisodes2.SelectedIndex
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text = "" Then '/////////проверка заполнения строки///
            Button12.Enabled = False
        Else Button12.Enabled = True
        End If
        If TextBox2.Text = "" Then '/////////проверка заполнения строки///
            Button13.Enabled = False
        Else Button13.Enabled = True
        End If

    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' GlassEnabled is read on the rtaGlassEffect type itself, so the check is made before this
        ' form's Glass instance has shown anything.
        If rtaGlassEffect.GlassEnabled Then  '// Если на системе Glass включен
            '//     тогда, зададим размер нижней части Glass 
            Glass.BottomBarSize = 25

            Glass.UseHandCursorOnTitle = False '// Скроем Руку на меню

            Glass.ShowEffect(Me, Label5)
        Else  '// иначе
            Me.ShowIcon = True
            Me.Text = ("Map cleaner for GTA EFLC v1.9")
        End If

        ' TextChanged is not raised for TextBox2 while the form loads, so Button12 and Button13
        ' are disabled here until text arrives.
        Button12.Enabled = False
        Button13.Enabled = False
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' Position equal to Count appends at the end. Anything larger, negative or non-numeric
        ' is ignored.
        On Error Resume Next
        Me.ListBoxepisodes2.Items.Insert(TextBox5.Text, TextBox2.Text)
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        ' Removes by value, so the first line equal to the selected one is removed, as in Button4.
        Me.ListBoxepisodes2.Items.Remove(ListBoxepisodes2.SelectedItem)
    End Sub

    ''' <summary>
    ''' Swaps the selected ListBox4 line for a copy prefixed "DISABLE_FILE ". With TextBox3 "x.img"
    ''' at index 2, index 2 becomes "DISABLE_FILE x.img". There is no error handler here, so a bad
    ''' PTB3 value throws after the Remove has already run.
    ''' </summary>
    Private Sub ButtonDisable_Click(sender As System.Object, e As System.EventArgs)
        Me.ListBox4.Items.Remove(ListBox4.SelectedItem)
        Me.ListBox4.Items.Insert(PTB3.Text, "DISABLE_FILE " & TextBox3.Text)

    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' Strings is a default form instance. The log line is added after Show returns.
        Strings.Show()
        Form2.ListBox1.Items.Add("//////program:Open Strings//////") '/////////////////////////////////////////////////////////////////log

    End Sub

    ''' <summary>
    ''' Each click flips the tick. Save reads Checked at run time to decide whether to replace
    ''' paths.img from the staging folder.
    ''' </summary>
    Private Sub CleanPathsimgToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanPathsimgToolStripMenuItem.Click
        If CleanPathsimgToolStripMenuItem.Checked = False Then
            CleanPathsimgToolStripMenuItem.Checked = True
        Else CleanPathsimgToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The same toggle, read by Save for the water.dat replacement.
    ''' </summary>
    Private Sub CleanWaterdatToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanWaterdatToolStripMenuItem.Click
        If CleanWaterdatToolStripMenuItem.Checked = False Then
            CleanWaterdatToolStripMenuItem.Checked = True
        Else CleanWaterdatToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The same toggle, read by Save for the eight train path files.
    ''' </summary>
    Private Sub CleanTrainPathsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CleanTrainPathsToolStripMenuItem.Click
        If CleanTrainPathsToolStripMenuItem.Checked = False Then
            CleanTrainPathsToolStripMenuItem.Checked = True
        Else CleanTrainPathsToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The same toggle, read by Save for the two plane path files.
    ''' </summary>
    Private Sub ОчисткаПутейСамолётовToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ОчисткаПутейСамолётовToolStripMenuItem.Click
        If ОчисткаПутейСамолётовToolStripMenuItem.Checked = False Then
            ОчисткаПутейСамолётовToolStripMenuItem.Checked = True
        Else ОчисткаПутейСамолётовToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub FullCleanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FullCleanToolStripMenuItem.Click
        ' fullclean closes this form as it loads, and its "Go to editor" opens a fresh one.
        fullclean.Show()
    End Sub

    Private Sub TabPage6_Click(sender As System.Object, e As System.EventArgs)


    End Sub

End Class
