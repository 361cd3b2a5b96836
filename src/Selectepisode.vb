''' <summary>
''' Episode dialog. Startingform shows it with ShowDialog and then reads ComboBox1.Text; the OK
''' button closes it. Closed with nothing chosen, no episode is loaded.
''' </summary>
Public Class Selectepisode

End Class
