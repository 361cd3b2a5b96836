' Runs the program's start-up: it applies the glass effect, finds the game folder, reads the
' game's text lists into Form1 and then hands control to Form1. The folder comes from
' EFLCDirectory.txt under the current directory, or else from a folder dialog. It is kept in
' rootform.TextGamedirectory, and from it rootform's TextBox2 to TextBox5 get the paths of
' gta.dat, images.txt and the two episode content.dat files. Those text boxes are shared state:
' the later reading steps open files through them, so they must be filled before any file is read.
' Each stage writes a marker line to Form2.ListBox1 as it begins. A missing EFLC.exe or a missing
' episode content.dat closes both this form and Form1 instead of showing Form1.
Imports System.IO
Public Class Startingform
    Private WithEvents Glass As New rtaGlassEffect
    '/////////////////////////////////////////////////////////////////////////////////////////////////////
    'Считывание файлов,строк строки
    Dim gtadat As System.IO.StreamReader
    '/////////////////////////////////////////////////////////////////////////////////////////////////////
    'Считывание файлов ,списка строк
    Dim Dirs() As String
    Dim files() As String
    Dim cdir As String
    ''' <summary>
    ''' Only reports the change; the effect that was already drawn is not undone here.
    ''' </summary>
    Private Sub Glass_GlassEffectDisabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Glass.GlassEffectDisabled
        MsgBox("The glass effect has been disabled on this system", MsgBoxStyle.Critical)
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////////////

    Private Sub Glass_GlassEffectEnabled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Glass.GlassEffectEnabled
        ' Repeats the three glass steps done at load, so an effect switched on while the form is
        ' open looks the same as one found at start-up.
        Glass.TopBarSize = 90
        Glass.ShowEffect(Me, Label1)
        Glass.SetGlassEffect(-1, -1, -1, -1)
        MsgBox("The glass effect has been enabled on this system", MsgBoxStyle.Information)
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////////////
    '       //////////////////////Start program                      //////////////////////////////        '
    '/////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Startingform_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sets the size of the default Form1 instance before it is filled and shown at the end of
        ' loading.
        Form1.Size = New System.Drawing.Size(700, 597)
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        '                                           Начало запуска программы
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        '//////////////////////AeroGlass //////////////////////////////
        Form2.ListBox1.Items.Add("//////Starting program:AeroGlass//////")
        ' GlassEnabled is read on the class itself, not on the Glass field, and the effect is
        ' applied only when it is true; otherwise the form stays plain and no message is shown.
        If rtaGlassEffect.GlassEnabled Then
            Glass.TopBarSize = 90
            Glass.ShowEffect(Me, Label1)
            Glass.SetGlassEffect(-1, -1, -1, -1)
        End If
        '//////////////////////Directory program & Game//////////////////////////////
        Form2.ListBox1.Items.Add("//////Starting program:Directory program & Games//////")
        ' The form is shown from inside Load, so it is on screen, with Label1's status text, while
        ' the folder dialog and the episode dialog that follow block.
        Me.Show()
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        '                                           Нахождение игры
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        rootform.TextBox1.Text = My.Computer.FileSystem.CurrentDirectory
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        If System.IO.File.Exists(rootform.TextBox1.Text & "\EFLCCleanerfiles\EFLCDirectory.txt") = True Then
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            '                                   Взятие папки с игрой из: 
            '                           rootform.TextBox1.Text & "\EFLCCleanerfiles\EFLCDirectory.txt"
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            Dim gamedirectory As New StreamReader(rootform.TextBox1.Text & "\EFLCCleanerfiles\EFLCDirectory.txt")
            ' The whole file is taken as the game directory, with nothing trimmed, so the file
            ' must hold just the folder path.
            rootform.TextGamedirectory.Text = gamedirectory.ReadToEnd()
            gamedirectory.Close()
            ' Each path is the game folder plus a fixed tail; for a folder D:\EFLC this gives
            ' D:\EFLC\common\data\gta.dat, and TextBox4 gives D:\EFLC\TBoGT\content.dat.
            rootform.TextBox2.Text = rootform.TextGamedirectory.Text & "\common\data\gta.dat"
            rootform.TextBox3.Text = rootform.TextGamedirectory.Text & "\common\data\images.txt"
            rootform.TextBox4.Text = rootform.TextGamedirectory.Text & "\TBoGT\content.dat"
            rootform.TextBox5.Text = rootform.TextGamedirectory.Text & "\TLaD\content.dat"
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
        Else
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            '                                   Взятие папки с игрой из: 
            '                               FolderBrowserDialog1.ShowDialog
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            FolderBrowserDialog1.ShowDialog()
            ' The choice is saved only when it holds EFLC.exe, so a wrong or cancelled one is asked
            ' for again at the next start. The EFLC.exe check below is what stops loading.
            rootform.TextGamedirectory.Text = FolderBrowserDialog1.SelectedPath
            ' The same four paths as in the saved-folder branch, built from whatever folder the
            ' dialog returned.
            rootform.TextBox2.Text = rootform.TextGamedirectory.Text & "\common\data\gta.dat"
            rootform.TextBox3.Text = rootform.TextGamedirectory.Text & "\common\data\images.txt"
            rootform.TextBox4.Text = rootform.TextGamedirectory.Text & "\TBoGT\content.dat"
            rootform.TextBox5.Text = rootform.TextGamedirectory.Text & "\TLaD\content.dat"
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            Try
                '/////////////////////////////////////////////////////////////////////////////////////////////////////
                '                                   Загрузка папки с игрой:
                '        rootform.TextBox1.Text & "\EFLCCleanerfiles\EFLCDirectory.txt"="rootform.TextGamedirectory.Text"
                '/////////////////////////////////////////////////////////////////////////////////////////////////////
                If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\EFLC.exe") Then My.Computer.FileSystem.WriteAllText(rootform.TextBox1.Text & "\EFLCCleanerfiles\EFLCDirectory.txt", rootform.TextGamedirectory.Text, False)
            Catch ex As Exception
            End Try
        End If
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        '                                           Загрузка  gta.da, images.txt
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        Form2.ListBox1.Items.Add("//////Starting program:Load gta.dat, images.txt//////")
        ' Gate for all loading: the chosen folder must hold EFLC.exe, whether it came from the
        ' saved file or from the dialog; otherwise only the error branch at the end runs.
        If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\EFLC.exe") = True Then
            '//////////////////////load gta.dat//////////////////////////////  
            If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\common\data\gta.dat") = True Then
                Label1.Text = "Reading gta.dat"
                ' Existence is checked on a path built from TextGamedirectory, but the file is
                ' opened through TextBox2, which holds the same path built earlier.
                gtadat = New System.IO.StreamReader(rootform.TextBox2.Text)
                ' Peek returns -1 only at the end of the stream, so every line becomes one item,
                ' blank lines and # comment lines included; many of these are taken out again
                ' before Form1 is shown.
                Do While gtadat.Peek() > -1
                    Form1.CheckedListBox1.Items.Add(gtadat.ReadLine)
                Loop
                gtadat.Close()
                '//////////////////////unchecked//////////////////////////////  
                For i = 0 To Form1.CheckedListBox1.Items.Count - 1
                    ' Flips the check state of each item. Lines just added start unchecked, so
                    ' after this loop they are all checked; any item that was already in the list
                    ' would be flipped too.
                    Form1.CheckedListBox1.SetItemChecked(i, Not Form1.CheckedListBox1.GetItemChecked(i))
                Next
                '//////////////////////////////////////////////////////////////
                'Порядок
            Else
                ' A missing gta.dat is reported, but loading goes on, so Form1 can open with an
                ' empty CheckedListBox1.
                MessageBox.Show("Не найден gta.dat", "Map cleaner RAGE", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
            '//////////////////////load images.txt//////////////////////////////  
            If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\common\data\images.txt") = True Then
                Dim images As New StreamReader(rootform.TextBox3.Text)
                Do While images.Peek() > -1
                    ' Each line of the main images.txt goes unchanged into Form1.ListBox3; blank
                    ' and comment lines are kept here.
                    Form1.ListBox3.Items.Add(images.ReadLine)
                Loop
                images.Close()
                '//////////////////////////////////////////////////////////////
                'Порядок
            Else
                ' As with gta.dat, a missing images.txt is only reported and loading continues.
                MessageBox.Show("Не найден images.txt", "Map cleaner RAGE", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////Start program:Selectepisode//////////////////////////////  
            Form2.ListBox1.Items.Add("//////Starting program:episodes//////")
            Label1.Text = "Select episodes"
            ' ShowDialog blocks until Selectepisode closes; the episode is then read from its
            ' ComboBox1 text.
            Selectepisode.ShowDialog()
            '//////////////////////Start program:TBoGT//////////////////////////////  
            Form2.ListBox1.Items.Add("//////Starting program:TBoGT//////")
            ' Exact, case-sensitive compare: only "TBoGT" or "TLaD" loads an episode, and any
            ' other text loads none and goes on to show Form1 with the main lists only.
            If Selectepisode.ComboBox1.Text = "TBoGT" Then
                Label1.Text = "Get the file list"
                If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TBoGT\content.dat") = True Then
                    Dim TBoGTcontent As New StreamReader(rootform.TextBox4.Text)
                    Do While TBoGTcontent.Peek() > -1
                        ' Both episodes append to the same ListBox4 and ListBoxepisodes2, but the
                        ' combo text can match only one of the two names, so at most one episode
                        ' is read.
                        Form1.ListBox4.Items.Add(TBoGTcontent.ReadLine)
                    Loop
                    TBoGTcontent.Close()
                    ' The episode's own images.txt is read only when it exists.
                    If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TBoGT\common\data\images.txt") Then
                        Dim TBoGTimages As New StreamReader(rootform.TextGamedirectory.Text & "\TBoGT\common\data\images.txt")
                        Do While TBoGTimages.Peek() > -1
                            Form1.ListBoxepisodes2.Items.Add(TBoGTimages.ReadLine)
                        Loop
                        TBoGTimages.Close()
                    End If
                    ' The episode name is copied into Form1's tool strip combo box so Form1 shows
                    ' which episode was loaded.
                    Form1.ToolStripComboBox1.Text = "TBoGT"
                Else
                    MessageBox.Show("не найден \TBoGT\content.dat", "Map cleaner RAGE", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    ' Closes both forms when the episode's content.dat is missing; Exit Sub below
                    ' keeps the rest of Load from running.
                    Me.Close()
                    Form1.Close()
                    ' Loading stops here; going on would show a fresh, empty Form1.
                    Exit Sub
                End If
            End If
            '//////////////////////Start program:TLAD//////////////////////////////  
            Form2.ListBox1.Items.Add("//////Starting program:TLAD//////")
            ' Same steps as the TBoGT branch, with the TLaD paths and TextBox5.
            If Selectepisode.ComboBox1.Text = "TLaD" Then
                ' The folder is spelled "\TLaD" everywhere, as in TextBox5, since other systems'
                ' paths do not ignore case.
                If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TLaD\content.dat") = True Then
                    Label1.Text = "Get the file list"
                    Dim TLaDcontent As New StreamReader(rootform.TextBox5.Text)
                    Do While TLaDcontent.Peek() > -1
                        Form1.ListBox4.Items.Add(TLaDcontent.ReadLine)
                    Loop
                    TLaDcontent.Close()
                    If System.IO.File.Exists(rootform.TextGamedirectory.Text & "\TLaD\common\data\images.txt") Then
                        Dim TLaDimages As New StreamReader(rootform.TextGamedirectory.Text & "\TLaD\common\data\images.txt")
                        Do While TLaDimages.Peek() > -1
                            Form1.ListBoxepisodes2.Items.Add(TLaDimages.ReadLine)
                        Loop
                        TLaDimages.Close()
                    End If
                    ' Marks TLaD as the loaded episode in Form1's tool strip combo box.
                    Form1.ToolStripComboBox1.Text = "TLaD"
                Else
                    MessageBox.Show("не найден \TLaD\content.dat", "Map cleaner RAGE", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Me.Close()
                    Form1.Close()
                    ' Leaves Load after closing both forms, so Form1 is never shown.
                    Exit Sub
                End If
            End If
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////////////////////////////////////////
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            ' Comment and header lines are removed by exact text, six of them "#"; a line that
            ' differs by a space or by letter case stays in the list.
            Form1.CheckedListBox1.Items.Remove("#")
            Form1.CheckedListBox1.Items.Remove("# Load IDEs first, then the models and after that the IPLs")
            Form1.CheckedListBox1.Items.Remove("#")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("#IMG ASSETS.IMG")
            Form1.CheckedListBox1.Items.Remove("#")
            ' Besides comments, the IMGLIST, WATER and gtxd IDE entries are also taken out of the
            ' list, so Form1 never offers them as items.
            Form1.CheckedListBox1.Items.Remove("IMGLIST common:/data/images.txt")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("#  Water")
            Form1.CheckedListBox1.Items.Remove("#")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("WATER common:/DATA/WATER.DAT common:/DATA/WATERLOW.DAT")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("#")
            Form1.CheckedListBox1.Items.Remove("# Object types")
            Form1.CheckedListBox1.Items.Remove("#")
            Form1.CheckedListBox1.Items.Remove("IDE common:/DATA/gtxd.IDE")
            Form1.CheckedListBox1.Items.Remove("")
            Form1.CheckedListBox1.Items.Remove("#props files")
            Form2.ListBox1.Items.Add("//////Starting program:Starting...//////")
            '//////////////////////////////////////////////////////////////////////////////
            Form1.Show()
            ' Closes the starting form only after Form1 has been filled and shown.
            Me.Close()
            '//////////////////////////////////////////////////////////////////////////////
            'Порядок
        Else
            ' Without EFLC.exe nothing is read; both forms are closed. When the folder came from
            ' the dialog, it was also never saved, so the folder is asked for again at the next
            ' start.
            MessageBox.Show("Не найден EFLC.exe", "Map cleaner RAGE", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.Close()
            Form1.Close()
        End If
    End Sub

End Class
