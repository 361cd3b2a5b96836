''' <summary>
''' The window that the "Strings" button on Form1's content.dat tab opens.
''' </summary>
Public Class Strings

End Class
