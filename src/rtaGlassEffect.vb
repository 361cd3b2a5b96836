Imports System.Runtime.InteropServices
''' <summary>
''' Glass (desktop composition) helper. It extends the window frame into the client area through
''' dwmapi.dll, makes a drag on a glass band move the window, keeps a label readable on the glass
''' and raises an event when the system turns composition on or off.
''' </summary>
Public Class rtaGlassEffect
    Private Const WM_NCHITTEST As Integer = &H84
    Private Const WM_SETCURSOR As Integer = &H20
    Private Const WM_DWMCOMPOSITIONCHANGED As Integer = &H31E
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure MARGINS
        Public Left, Right, Top, Bottom As Integer
    End Structure

    <DllImport("dwmapi.dll")> _
    Private Shared Function DwmIsCompositionEnabled(ByRef enabled As Boolean) As Integer
    End Function

    <DllImport("dwmapi.dll")> _
    Private Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef margins As MARGINS) As Integer
    End Function

    Public Event GlassEffectEnabled(ByVal sender As Object, ByVal e As EventArgs)
    Public Event GlassEffectDisabled(ByVal sender As Object, ByVal e As EventArgs)

    Public Property TopBarSize As Integer
    Public Property BottomBarSize As Integer
    Public Property UseHandCursorOnTitle As Boolean = True

    Private WithEvents Target As Form
    Private Frame As MARGINS
    Private Watcher As FormWatcher

    ' DwmIsCompositionEnabled is only called on Windows NT 6.0 or later, where dwmapi.dll exists.
    Public Shared ReadOnly Property GlassEnabled As Boolean
        Get
            If Environment.OSVersion.Platform <> PlatformID.Win32NT OrElse Environment.OSVersion.Version.Major < 6 Then Return False
            Dim enabled As Boolean
            Return DwmIsCompositionEnabled(enabled) = 0 AndAlso enabled
        End Get
    End Property

    Public Sub ShowEffect(ByVal form As Form, ByVal label As Control)
        If Watcher IsNot Nothing Then Watcher.ReleaseHandle()
        Target = form
        Watcher = New FormWatcher(Me)
        Watcher.AssignHandle(form.Handle)
        ' GDI+ text keeps its alpha on glass, where plain GDI text would show through.
        label.BackColor = Color.Transparent
        If TypeOf label Is Label Then DirectCast(label, Label).UseCompatibleTextRendering = True
        SetGlassEffect(0, 0, TopBarSize, BottomBarSize)
    End Sub

    Public Sub SetGlassEffect(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
        Frame = New MARGINS With {.Left = left, .Right = right, .Top = top, .Bottom = bottom}
        DwmExtendFrameIntoClientArea(Target.Handle, Frame)
        Target.Invalidate()
    End Sub

    ' Black is drawn as glass by the desktop window manager; -1 margins make the whole area glass.
    Private Sub Target_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Target.Paint
        Dim c As Rectangle = Target.ClientRectangle
        If Frame.Left < 0 Then
            e.Graphics.FillRectangle(Brushes.Black, c)
        Else
            e.Graphics.FillRectangle(Brushes.Black, 0, 0, c.Width, Frame.Top)
            e.Graphics.FillRectangle(Brushes.Black, 0, c.Height - Frame.Bottom, c.Width, Frame.Bottom)
            e.Graphics.FillRectangle(Brushes.Black, 0, 0, Frame.Left, c.Height)
            e.Graphics.FillRectangle(Brushes.Black, c.Width - Frame.Right, 0, Frame.Right, c.Height)
        End If
    End Sub

    Private Function OnBand(ByVal screenPoint As Point) As Boolean
        Dim p As Point = Target.PointToClient(screenPoint)
        Return Target.ClientRectangle.Contains(p) AndAlso (p.Y < TopBarSize OrElse p.Y >= Target.ClientSize.Height - BottomBarSize)
    End Function

    Private Sub CompositionChanged()
        If GlassEnabled Then
            RaiseEvent GlassEffectEnabled(Me, EventArgs.Empty)
        Else
            RaiseEvent GlassEffectDisabled(Me, EventArgs.Empty)
        End If
    End Sub

    ' Subclasses the form's window: a band answers the hit test as the title bar, so a drag on it
    ' moves the window, and composition changes are passed on as events.
    Private Class FormWatcher
        Inherits NativeWindow
        Private ReadOnly Owner As rtaGlassEffect

        Public Sub New(ByVal owner As rtaGlassEffect)
            Me.Owner = owner
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = WM_SETCURSOR AndAlso (m.LParam.ToInt32() And &HFFFF) = HTCAPTION AndAlso Owner.UseHandCursorOnTitle AndAlso Owner.OnBand(Cursor.Position) Then
                Cursor.Current = Cursors.Hand
                m.Result = New IntPtr(1)
                Return
            End If
            MyBase.WndProc(m)
            If m.Msg = WM_NCHITTEST AndAlso m.Result.ToInt32() = HTCLIENT AndAlso Owner.OnBand(Cursor.Position) Then
                m.Result = New IntPtr(HTCAPTION)
            ElseIf m.Msg = WM_DWMCOMPOSITIONCHANGED Then
                Owner.CompositionChanged()
            End If
        End Sub
    End Class
End Class
