' Loads a game's gta.dat lines into Form1's checked list and images.txt lines into Form1's
' ListBox3. It then strips known heading, comment and blank lines from the checked list and hands
' control back to Form1. All the work happens in the Button2 handler, in this order: two guarded
' file reads, a check-state flip, a fixed series of removals, then showing Form1 and closing this
' form. Paths come from rootform, so its boxes must be filled before Button2 is clicked.
Imports System.IO

Public Class fullclean

    ''' <summary>
    ''' Class-level reader that is only opened and closed inside Button2_Click, once per click.
    ''' </summary>
    Dim gtadat As StreamReader

    ''' <summary>
    ''' Form1 is closed while this form is open, and Button2_Click shows it again after its lists
    ''' are filled.
    ''' </summary>
    Private Sub fullclean_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If System.IO.File.Exists(rootform.TextGamedirectory.Text & _
                        "\common\data\gta.dat") Then
            ' Existence is tested under the game directory, but lines are read from the path in
            ' rootform.TextBox2, so that box must name the same gta.dat for the check to cover
            ' this read.
            gtadat = New StreamReader(rootform.TextBox2.Text)
            ' Peek returns -1 at end of stream, so every line, blank ones included, becomes an
            ' item, and an empty file adds nothing.
            Do While gtadat.Peek > -1
                Form1.CheckedListBox1.Items.Add(gtadat.ReadLine)
            Loop
            gtadat.Close()
            ' Flips every item, including any left from an earlier click. New items start
            ' unchecked, so three lines added to an empty list all end checked, and those that
            ' survive the removals below stay checked.
            For i = 0 To Form1.CheckedListBox1.Items.Count - 1
                Form1.CheckedListBox1.SetItemChecked(i, Not Form1.CheckedListBox1.GetItemChecked(i))
            Next
        Else
            ' With gta.dat missing, nothing is added, but the images.txt read and the removals
            ' below still run.
            Dim msg As String
            Dim title As String
            ' Define message.
            msg = "Не найден gta.dat"
            title = "Map cleaner RAGE"
            ' Display message.
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        If System.IO.File.Exists(rootform.TextGamedirectory.Text & _
                        "\common\data\images.txt") Then
            Dim imgtxt As StreamReader
            ' Uses the same pattern as gta.dat, reading from rootform.TextBox3. These lines go
            ' into ListBox3 and are not filtered below.
            imgtxt = New StreamReader(rootform.TextBox3.Text)
            Do While imgtxt.Peek > -1
                Form1.ListBox3.Items.Add(imgtxt.ReadLine)
            Loop
            imgtxt.Close()
        Else
            Dim msg As String
            Dim title As String
            ' Define message.
            msg = "Не найден images.txt"
            title = "Map cleaner RAGE"
            ' Display message.
            MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


        ' Each Remove drops only the first item equal to the string, with case and spaces matched
        ' exactly, and does nothing when no item matches.
        Form1.CheckedListBox1.Items.Remove("meshpool fix")
        Form1.CheckedListBox1.Items.Remove("OPENING EUROPA CAMERA")
        Form1.CheckedListBox1.Items.Remove("LOW RES")
        Form1.CheckedListBox1.Items.Remove("Reduce skydome and dupes")
        Form1.CheckedListBox1.Items.Remove("lod fix")
        Form1.CheckedListBox1.Items.Remove("override")
        Form1.CheckedListBox1.Items.Remove("# OBJECTS TYPS")
        Form1.CheckedListBox1.Items.Remove("HIGH RES")
        Form1.CheckedListBox1.Items.Remove("UNSTREAMED")
        Form1.CheckedListBox1.Items.Remove("STREAMED")
        Form1.CheckedListBox1.Items.Remove("SLOW LODS")
        Form1.CheckedListBox1.Items.Remove("FIXED LODS")
        Form1.CheckedListBox1.Items.Remove("# HD timed objects")
        Form1.CheckedListBox1.Items.Remove("# LOW RES TIMED")
        Form1.CheckedListBox1.Items.Remove("# CITY DWELLERS")
        Form1.CheckedListBox1.Items.Remove("# street menders")
        Form1.CheckedListBox1.Items.Remove("#  Grinders")
        Form1.CheckedListBox1.Items.Remove("# Hypers")
        Form1.CheckedListBox1.Items.Remove("#    Map fixes    ")
        Form1.CheckedListBox1.Items.Remove("####    Room and collision ###")
        Form1.CheckedListBox1.Items.Remove("Intro Cutscene")
        Form1.CheckedListBox1.Items.Remove("# dynamic Objects")
        Form1.CheckedListBox1.Items.Remove("SCRIPTLESS")
        Form1.CheckedListBox1.Items.Remove("####")
        Form1.CheckedListBox1.Items.Remove("###      SCRIPT       entity_sets    ###")
        Form1.CheckedListBox1.Items.Remove("####")
        Form1.CheckedListBox1.Items.Remove("#script objects")
        Form1.CheckedListBox1.Items.Remove("#### Disabling LOD HD and LOW")
        Form1.CheckedListBox1.Items.Remove("#lod's")
        Form1.CheckedListBox1.Items.Remove("#new better LOD's")
        Form1.CheckedListBox1.Items.Remove("#DLC Mods")
        Form1.CheckedListBox1.Items.Remove("#ClubFront")
        Form1.CheckedListBox1.Items.Remove("ClubInterior")
        Form1.CheckedListBox1.Items.Remove("#PoolParty")
        Form1.CheckedListBox1.Items.Remove("#TravTrev")
        Form1.CheckedListBox1.Items.Remove("#various Movies")
        Form1.CheckedListBox1.Items.Remove("#IPL-CITYPACK-01")
        Form1.CheckedListBox1.Items.Remove("NHtuning")
        Form1.CheckedListBox1.Items.Remove("#skin-packs")
        Form1.CheckedListBox1.Items.Remove("#Custom")
        ' Blank lines go one per call. There are twenty such calls here, so any blank lines past
        ' twenty stay in the list, and the same limit applies to the six "#" and two "####" calls.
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
        Form1.CheckedListBox1.Items.Remove("#")
        Form1.CheckedListBox1.Items.Remove("# Load IDEs first, then the models and after that the IPLs")
        Form1.CheckedListBox1.Items.Remove("#")
        Form1.CheckedListBox1.Items.Remove("")
        Form1.CheckedListBox1.Items.Remove("#IMG ASSETS.IMG")
        Form1.CheckedListBox1.Items.Remove("#")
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

        ' Shows Form1 with the filled lists and closes this form.
        Form1.Show()
        Me.Close()

    End Sub
End Class
