Imports System.Reflection
Imports System.Threading

' Starts wiifiz as its application framework does, in a fresh working directory of its own that
' holds the language files, with the remote stand-in fed from a file there. It answers the modal
' dialogs that the program opens: under Mono a file dialog or a message box is a form of its own.
Public MustInherit Class Program
    Implements IDisposable

    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "wiifiz-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Remote As String = Path.Combine(Dir, "remote.txt")
    Protected Main As wiifiz.MainForm
    ' The texts of the message boxes shown, and the paths that the next file dialogs are given.
    Protected ReadOnly Messages As New List(Of String)
    Protected ReadOnly Paths As New Queue(Of String)
    Private WithEvents Answerer As New Windows.Forms.Timer With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(Dir)
        For Each f In {"lang.temp", "magyar.lng", "english.lng"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(Dir, f))
        Next
        Directory.SetCurrentDirectory(Dir)
        File.WriteAllText(Remote, "")
        Environment.SetEnvironmentVariable("WIIMOTE", Remote)
        wiifiz.AppState.open = False
        wiifiz.AppState.sensor = "a" : wiifiz.AppState.megys = "m/s2"
        wiifiz.AppState.calib = False
        wiifiz.AppState.MeasureScaleX = 1 : wiifiz.AppState.BiasX = 0
        wiifiz.AppState.MeasureScaleY = 1 : wiifiz.AppState.BiasY = 0
    End Sub

    ' The main form is the default instance, as in My.Application: kalib and accel read it.
    Protected Sub Start()
        Main = wiifiz.My.MyProject.Forms.MainForm
        Answerer.Start()
        Main.Show()
        Pump(50)
    End Sub

    Protected Sub Feed(ByVal line As String)
        File.AppendAllText(Remote, line & vbLf)
    End Sub

    Protected Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < until
    End Sub

    Protected Function Window(ByVal name As String) As wiifiz.accel
        Return Main.MdiChildren.OfType(Of wiifiz.accel)().Single(Function(w) w.Name = name)
    End Function

    ' Starts the window's measurement, feeds the remote each line in turn, then stops it.
    Protected Sub Measure(ByVal w As wiifiz.accel, ByVal ParamArray lines() As String)
        w.Button1.PerformClick()
        For Each line In lines
            Feed(line)
            Pump(150)
        Next
        w.Button1.PerformClick()
    End Sub

    Private Sub Answer() Handles Answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Paths.Dequeue()
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Close()
        Next
        Answerer.Stop()
        Pump(20)
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Dir, True)
    End Sub
End Class
