''' <summary>
''' Hidden holder of the paths that the other forms share: the program folder (TextBox1), the game
''' folder (TextGamedirectory), gta.dat (TextBox2), images.txt (TextBox3), the TBoGT and TLaD
''' content.dat files (TextBox4, TextBox5), and the lines that Save writes as the new gta.dat
''' (ListBox1). The program never shows it.
''' </summary>
Public Class rootform

End Class
