Imports System.Globalization

Public Class MeasurementTests
    Inherits Program

    ''' <summary>
    ''' The header line is skipped and every tab-separated field of each row is parsed.
    ''' </summary>
    Private Shared Function Rows(ByVal file As String) As List(Of Double())
        Return IO.File.ReadAllLines(file).Skip(1).Select(Function(l) l.Split(vbTab).Select(Function(v) Double.Parse(v.Replace(",", "."), CultureInfo.InvariantCulture)).ToArray()).ToList()
    End Function

    ' The values of each row, without its time.
    Private Shared Function Values(ByVal file As String) As List(Of String)
        ' Distinct keeps each reading once, in the order first seen, however many ticks recorded
        ' it.
        Return Rows(file).Select(Function(r) String.Join(" ", r.Skip(1).Select(Function(v) v.ToString("0.000", CultureInfo.InvariantCulture)))).Distinct().ToList()
    End Function

    ''' <summary>
    ''' Only every fifth column is sampled. rajzol clears to Transparent, so any pixel with nonzero
    ''' alpha was drawn, and an empty string means nothing was drawn.
    ''' </summary>
    Private Shared Function Graph(ByVal w As wiifiz.accel) As String
        Dim b As Bitmap = CType(w.PictureBox1.Image, Bitmap)
        Dim drawn As New Text.StringBuilder
        For x As Integer = 0 To b.Width - 1 Step 5
            For y As Integer = 0 To b.Height - 1
                If b.GetPixel(x, y).A <> 0 Then drawn.Append(x & "," & y & ";")
            Next
        Next
        Return drawn.ToString
    End Function

    ' New opens "wii 1"; Start and Stop record the accelerometer in m/s2 to "wii 1.wii".
    Private Function Record() As wiifiz.accel
        Start()
        Feed("acc=0,0,1")
        Main.NewMenuItem.PerformClick()
        Dim w As wiifiz.accel = Window("wii 1")
        Assert.Equal("Indítás", w.Button1.Text)
        ' The two readings appear in the file as "0.000 0.000 9.810" and "4.905 0.000 9.810",
        ' since each axis is multiplied by 9.81.
        Measure(w, "acc=0,0,1", "acc=0.5,0,1")
        Return w
    End Function

    <Fact>
    Sub StartAndStopRecordTheAccelerometerAndDrawIt()
        Dim w As wiifiz.accel = Record()
        Assert.Equal("t(s)" & vbTab & "ax(m/s2)" & vbTab & "ay(m/s2)" & vbTab & "az(m/s2)", File.ReadLines("wii 1.wii").First())
        Assert.Equal({"0.000 0.000 9.810", "4.905 0.000 9.810"}, Values("wii 1.wii"))
        Dim times As List(Of Double) = Rows("wii 1.wii").Select(Function(r) r(0)).ToList()
        ' Time must never go backwards, because rajzol takes the last row's time as the largest.
        Assert.Equal(times.OrderBy(Function(t) t), times)
        Assert.NotEmpty(Graph(w))
        Assert.Equal("Indítás", w.Button1.Text)
    End Sub

    <Fact>
    Sub OpenDrawsTheSavedGraphAndDoesNotMeasure()
        Dim w As wiifiz.accel = Record()
        ' The copy gets a new name because an opened window is named by its full path. Its graph
        ' must match pixel for pixel, since the same readings are scaled the same way.
        File.Copy("wii 1.wii", "copy.wii")
        Paths.Enqueue(Path.Combine(Dir, "copy.wii"))
        Main.OpenToolButton.PerformClick()
        Dim opened As wiifiz.accel = Window(Path.Combine(Dir, "copy.wii"))
        Assert.Equal(Graph(w), Graph(opened))
        ' A window opened from a file cannot start a measurement.
        Assert.False(opened.Button1.Enabled)
    End Sub

    <Fact>
    Sub AfterAnOpenSaveAsAndExportTakeTheActiveWindowsOwnData()
        File.WriteAllText("old.wii", "t(s)" & vbTab & "ax(m/s2)" & vbLf & "0.000" & vbTab & "7" & vbLf)
        Start()
        Paths.Enqueue(Path.Combine(Dir, "old.wii"))
        Main.OpenMenuItem.PerformClick()
        Paths.Enqueue(Path.Combine(Dir, "old.xls"))
        ' Right after an Open, Export copies the opened file line for line.
        Main.ExportMenuItem.PerformClick()
        Assert.Equal(File.ReadAllLines("old.wii"), File.ReadAllLines("old.xls"))
        Main.NewMenuItem.PerformClick()
        ' The new window is "wii 2", so the opened window was counted as the first.
        Dim w As wiifiz.accel = Window("wii 2")
        Measure(w, "acc=1,0,0")
        ' Activating the window makes Save As and Export copy its own "wii 2.wii" and not the file
        ' opened earlier.
        w.Activate()
        Paths.Enqueue(Path.Combine(Dir, "copy.wii"))
        Main.SaveAsMenuItem.PerformClick()
        Paths.Enqueue(Path.Combine(Dir, "copy.xls"))
        Main.ExportMenuItem.PerformClick()
        Assert.Equal(File.ReadAllLines("wii 2.wii"), File.ReadAllLines("copy.wii"))
        Assert.Equal(File.ReadAllLines("wii 2.wii"), File.ReadAllLines("copy.xls"))
    End Sub

    <Fact>
    Sub ExportWithNoWindowOnlyShowsTheSaveFailure()
        Start()
        ' With no child window, Export shows only the save failure and writes no .xls file.
        Main.ExportMenuItem.PerformClick()
        Assert.Equal({"Nem lehet menteni!"}, Messages)
        Assert.Empty(Directory.GetFiles(Dir, "*.xls"))
    End Sub
End Class
