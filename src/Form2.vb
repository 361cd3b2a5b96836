''' <summary>
''' Run log. Each step of the program adds a marker line to ListBox1.
''' </summary>
Public Class Form2

End Class
