''' <summary>
''' Drives the main window through its menus and tool buttons and checks its texts, the files it
''' writes, the settings it loads and its child windows. Each test starts from Program's fresh
''' directory and remote file and calls Start itself. Before a click that opens a file dialog, a
''' path is queued in Paths for the answering timer to type in. Message box texts are read back from
''' Messages. Child windows are found by name through Window.
''' </summary>
Public Class MainWindowTests
    Inherits Program

    <Fact>
    Sub StartShowsTheHungarianTextsAndSetsUpTheRemote()
        ' Standard error is captured only during Start, where the remote setup is reported.
        ' Afterwards it is restored with AutoFlush so later output is not held in a buffer.
        Dim err As New StringWriter
        Console.SetError(err)
        Start()
        Console.SetError(New StreamWriter(Console.OpenStandardError()) With {.AutoFlush = True})
        Assert.Equal("Wiifiz 2009", Main.Text)
        Assert.Equal("&Fájl", Main.FileMenu.Text)
        Assert.Equal("Nem lehet menteni!", wiifiz.AppState.msg(2))
        Assert.Contains("report type IRAccel", err.ToString)
        Assert.Contains("LEDs 0110", err.ToString)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub WithoutARemoteTheMessageShowsAndSavedFilesStillOpen()
        ' With WIIMOTE unset there is no remote: a message is shown, New opens no window, and Open
        ' still shows a saved file.
        Environment.SetEnvironmentVariable("WIIMOTE", Nothing)
        File.WriteAllText("saved.wii", "t(s)" & vbTab & "ax(m/s2)" & vbLf & "0.1" & vbTab & "1" & vbLf)
        Start()
        Assert.Equal({"Nem lehet kapcsolódni a Wii távirányítóhoz!"}, Messages)
        Main.NewMenuItem.PerformClick()
        Assert.Empty(Main.MdiChildren)
        Paths.Enqueue(Path.Combine(Dir, "saved.wii"))
        Main.OpenMenuItem.PerformClick()
        ' A window opened from a file is titled with the file's full path.
        Assert.Equal(Path.Combine(Dir, "saved.wii"), Main.MdiChildren.Single().Text)
    End Sub

    <Fact>
    Sub AMissingKalibDatIsWrittenWithIdentityValues()
        Start()
        ' When kalib.dat is missing, Start writes scale 1 and bias 0 for both axes in the order
        ' scale X, bias X, scale Y, bias Y, and calib stays False.
        Assert.Equal({"1", "0", "1", "0"}, File.ReadAllLines("kalib.dat"))
        Assert.False(wiifiz.AppState.calib)
    End Sub

    <Fact>
    Sub APresentKalibDatIsLoaded()
        ' Comma and dot decimals are mixed on purpose; both must load.
        File.WriteAllLines("kalib.dat", {"0,5", "2", "0.25", "-3"})
        Start()
        Assert.True(wiifiz.AppState.calib)
        Assert.Equal({0.5F, 2.0F, 0.25F, -3.0F}, {wiifiz.AppState.MeasureScaleX, wiifiz.AppState.BiasX, wiifiz.AppState.MeasureScaleY, wiifiz.AppState.BiasY})
    End Sub

    <Fact>
    Sub LanguageSwitchesEveryMenuAndTheNextStart()
        ' The chosen file lies outside the working directory.
        Directory.CreateDirectory("other")
        File.Move("english.lng", Path.Combine("other", "english.lng"))
        Start()
        Paths.Enqueue(Path.Combine(Dir, "other", "english.lng"))
        Main.LanguageMenuItem.PerformClick()
        Assert.Equal({"&File", "&View", "&Tools", "&Windows", "&Help"}, {Main.FileMenu.Text, Main.ViewMenu.Text, Main.ToolsMenu.Text, Main.WindowsMenu.Text, Main.HelpMenu.Text})
        Assert.Equal("&About ...", Main.AboutMenuItem.Text)
        Assert.Equal("&Export to Excel", Main.ExportToolButton.Text)
        ' After Exit, the second Start gets a new default instance of MainForm, so its English
        ' texts must come from a choice that outlasted the first run.
        Main.ExitMenuItem.PerformClick()
        Start()
        Assert.Equal("&File", Main.FileMenu.Text)
    End Sub

    <Fact>
    Sub AboutOpensTheAboutBoxAndOkClosesIt()
        Start()
        Main.AboutMenuItem.PerformClick()
        Dim about As wiifiz.AboutBox1 = Application.OpenForms.OfType(Of wiifiz.AboutBox1)().Single()
        ' The title comes from the assembly information, which AboutBox1 reads at load.
        Assert.Contains("wiifiz", about.LabelTitle.Text)
        about.OKButton.PerformClick()
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Sub ViewHidesAndShowsTheToolbarAndTheStatusBar()
        Start()
        ' Each item toggles visibility, so a second click shows the bar again.
        Main.ToolbarMenuItem.PerformClick()
        Main.StatusBarMenuItem.PerformClick()
        Assert.False(Main.ToolStrip.Visible)
        Assert.False(Main.StatusStrip.Visible)
        Main.ToolbarMenuItem.PerformClick()
        Main.StatusBarMenuItem.PerformClick()
        Assert.True(Main.ToolStrip.Visible)
        Assert.True(Main.StatusStrip.Visible)
    End Sub

    <Fact>
    Sub WindowsCascadesTilesAndClosesTheChildWindows()
        Start()
        ' The menu item and the tool button each open a new window, named "wii 1" and then "wii
        ' 2".
        Main.NewWindowMenuItem.PerformClick()
        Main.NewToolButton.PerformClick()
        Dim w1 As Form = Window("wii 1")
        Dim w2 As Form = Window("wii 2")
        Main.TileVerticalMenuItem.PerformClick()
        ' Tiling vertically shares the top edge, tiling horizontally shares the left edge, and
        ' cascading offsets both.
        Assert.Equal(w1.Top, w2.Top)
        Assert.NotEqual(w1.Left, w2.Left)
        Main.TileHorizontalMenuItem.PerformClick()
        Assert.Equal(w1.Left, w2.Left)
        Assert.NotEqual(w1.Top, w2.Top)
        Main.CascadeMenuItem.PerformClick()
        Assert.NotEqual(w1.Left, w2.Left)
        Assert.NotEqual(w1.Top, w2.Top)
        Main.CloseAllMenuItem.PerformClick()
        Assert.Empty(Main.MdiChildren)
    End Sub

    <Fact>
    Sub ExitClosesTheProgramAndReleasesTheRemote()
        Start()
        ' After Exit, button A no longer reads as pressed, which is how the test checks that the
        ' remote was released.
        Feed("A")
        Assert.True(Main.WiiRemote.WiimoteState.ButtonState.A)
        Main.ExitMenuItem.PerformClick()
        Assert.True(Main.IsDisposed)
        Assert.False(Main.WiiRemote.WiimoteState.ButtonState.A)
    End Sub
End Class
