Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Windows.Forms
Imports App = Map_cleaner_for_GTA_EFLC.My.MyProject

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Set-up shared by the tests: a working folder with a copy of the stand-in game, and a runner
''' that answers the modal dialogs that open while the program's code runs.
''' </summary>
Friend Module Helpers
    ' My.Forms keeps one set of default forms for each thread, so a test on a thread of its own
    ' starts with fresh forms, as the program does.
    Sub OnUiThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Makes a new current directory holding the program's EFLCCleanerfiles and a copy of the
    ' stand-in game folder, saves that folder as the chosen one unless told not to, and returns it.
    Function NewGame(Optional ByVal saved As Boolean = True) As String
        Dim work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim game As String = Path.Combine(work, "game")
        Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EFLCCleanerfiles"), Path.Combine(work, "EFLCCleanerfiles"))
        Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs"), game)
        If saved Then File.WriteAllText(Path.Combine(work, "EFLCCleanerfiles", "EFLCDirectory.txt"), game)
        Directory.SetCurrentDirectory(work)
        Return game
    End Function

    Private Sub Copy(ByVal source As String, ByVal target As String)
        For Each d In Directory.GetDirectories(source, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(target & d.Substring(source.Length))
        Next
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            File.Copy(f, target & f.Substring(source.Length))
        Next
    End Sub

    ' Runs the action. Each message box that opens meanwhile is closed and its text returned;
    ' any other modal form is handed to answer.
    Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       If Not seen.Add(f) Then Continue For
                                       Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If text IsNot Nothing Then
                                           messages.Add(CStr(text.GetValue(f)))
                                           f.Close()
                                       ElseIf answer IsNot Nothing Then
                                           answer(f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    ' Starts the program as My.Application does, by showing Startingform, and picks the episode
    ' in its dialog; Nothing closes the dialog with none chosen.
    Function Start(ByVal episode As String) As List(Of String)
        Return Answering(Sub() App.Forms.Startingform.Show(),
                         Sub(f)
                             Dim dialog = DirectCast(f, Map_cleaner_for_GTA_EFLC.Selectepisode)
                             If episode Is Nothing Then
                                 dialog.Close()
                             Else
                                 dialog.ComboBox1.Text = episode
                                 dialog.Button1.PerformClick()
                             End If
                         End Sub)
    End Function

    ' Raises a control's Click event, as a mouse click on it does.
    Sub ClickOn(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Function Lines(ByVal items As IEnumerable) As String()
        Return items.Cast(Of Object)().Select(Function(x) CStr(x)).ToArray()
    End Function
End Module
