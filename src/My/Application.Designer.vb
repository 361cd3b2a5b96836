Option Strict On
Option Explicit On

Namespace My

    'ПРИМЕЧАНИЕ. Этот файл создается автоматически; не изменяйте его непосредственно. Чтобы внести изменения,
    ' или в случае ошибок построения в этом файле, перейдите в конструктор проектов
    ' (перейдите в свойства проекта или дважды щелкните узел "Мой проект" в обозревателе решений) и внесите изменения на вкладке "Приложение".
    '
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' Startingform closes itself once Form1 is shown, so the program runs until the last
            ' form closes.
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Map_cleaner_for_GTA_EFLC.Startingform
        End Sub
    End Class
End Namespace
