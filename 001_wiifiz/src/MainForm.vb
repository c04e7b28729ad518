' Serves as the MDI parent form: it connects to a Wiimote through WiimoteLib, loads every caption
' from a language file, and opens, saves and exports accel child windows. On load it reads the
' language file path from lang.temp and applies it with chg_lang. It then connects, reads the
' calibration values into AppState, and sets the report type and LEDs. Save and export both copy
' the active child's data file line by line to a path the user picks. The sensor menu items set
' AppState.sensor and AppState.megys.
Imports System.IO
Imports WiimoteLib
Public Class MainForm

    ''' <summary>
    ''' Counts windows created by new_w and f_open and supplies the number in "wii n" titles. f_open
    ''' also increments it, so after one new window and one opened file the next new window is "wii
    ''' 3".
    ''' </summary>
    Dim n As Integer = 0
    ''' <summary>
    ''' Starts True and is set by Connect. new_w creates windows only while it is True, so after a
    ''' failed connection New does nothing, while f_open still opens saved files.
    ''' </summary>
    Dim conx As Boolean = True

    ''' <summary>
    ''' The single device instance is connected in Connect and disconnected in MainForm_FormClosing.
    ''' </summary>
    Public WiiRemote As New Wiimote

    ''' <summary>
    ''' Stores line k of the file at AppState.nyelv in AppState.lng_tomb(k) and then assigns
    ''' captions by fixed index. Index 0 is the title, 1 to 24 are menus and buttons, 25 to 28 are
    ''' messages, 34 is the help file and 35 is the help topic Connect uses. A language file must
    ''' keep this line order for the captions to match.
    ''' </summary>
    Private Sub chg_lang()
        Dim sr As StreamReader
        Dim i As Integer

        sr = New StreamReader(AppState.nyelv)
        i = 0
        Do Until sr.EndOfStream
            AppState.lng_tomb(i) = sr.ReadLine
            i += 1
        Loop
        sr.Close()

        'vonalak feloltése

        Me.Text = AppState.lng_tomb(0)

        FileMenu.Text = AppState.lng_tomb(1)
        ViewMenu.Text = AppState.lng_tomb(2)
        ToolsMenu.Text = AppState.lng_tomb(3)
        WindowsMenu.Text = AppState.lng_tomb(4)

        ' The tool buttons reuse the same indices as their menu items, so one line of the language
        ' file labels both.
        NewToolButton.Text = AppState.lng_tomb(6)
        OpenToolButton.Text = AppState.lng_tomb(7)
        ExportToolButton.Text = AppState.lng_tomb(9)
        SaveAsToolButton.Text = AppState.lng_tomb(8)

        HelpMenu.Text = AppState.lng_tomb(5)

        NewMenuItem.Text = AppState.lng_tomb(6)
        OpenMenuItem.Text = AppState.lng_tomb(7)
        SaveAsMenuItem.Text = AppState.lng_tomb(8)
        ExportMenuItem.Text = AppState.lng_tomb(9)
        ExitMenuItem.Text = AppState.lng_tomb(10)

        ToolbarMenuItem.Text = AppState.lng_tomb(11)
        StatusBarMenuItem.Text = AppState.lng_tomb(12)

        SensorsMenuItem.Text = AppState.lng_tomb(13)
        AccelerometerMenuItem.Text = AppState.lng_tomb(14)
        IrCameraMenuItem.Text = AppState.lng_tomb(15)
        LanguageMenuItem.Text = AppState.lng_tomb(16)

        NewWindowMenuItem.Text = AppState.lng_tomb(17)
        CascadeMenuItem.Text = AppState.lng_tomb(18)
        TileVerticalMenuItem.Text = AppState.lng_tomb(19)
        TileHorizontalMenuItem.Text = AppState.lng_tomb(20)
        CloseAllMenuItem.Text = AppState.lng_tomb(21)
        ArrangeIconsMenuItem.Text = AppState.lng_tomb(22)

        ContentsMenuItem.Text = AppState.lng_tomb(23)

        AboutMenuItem.Text = AppState.lng_tomb(24)

        'msg tömb feltöltése

        AppState.msg(1) = AppState.lng_tomb(25) 'nem lehet kapcsolódni
        AppState.msg(2) = AppState.lng_tomb(26) 'nem lehet menteni
        AppState.msg(3) = AppState.lng_tomb(27) 'csak a gyorsulásérzékelő kimenete
        AppState.msg(4) = AppState.lng_tomb(28) 'csak az IR-kamera kimenete

        ' Connect and ContentsMenuItem_Click open the help through this namespace, so it must be
        ' set before either runs.
        HelpProvider.HelpNamespace = AppState.lng_tomb(34)
    End Sub

    ''' <summary>
    ''' If the connection fails, shows msg(1), clears conx, opens the help at topic lng_tomb(35) and
    ''' returns without touching calibration. chg_lang must therefore have run first.
    ''' </summary>
    Sub Connect()
        Try
            WiiRemote.Connect()
        Catch ex As Exception
            MsgBox(AppState.msg(1), MsgBoxStyle.Critical)
            conx = False
            Help.ShowHelp(Me, HelpProvider.HelpNamespace, HelpNavigator.Topic, AppState.lng_tomb(35))
            Exit Sub
        End Try

        conx = True

        ' kalib.dat is resolved against the current directory and holds four lines in order:
        ' MeasureScaleX, BiasX, MeasureScaleY, BiasY.
        If File.Exists("kalib.dat") Then
            Dim sr As New StreamReader("kalib.dat")
            ' Val accepts only a dot as the decimal separator, so a value stored as "1,25" becomes
            ' "1.25" and reads as 1.25. Without the replacement Val("1,25") stops at the comma and
            ' gives 1.
            AppState.MeasureScaleX = Val(sr.ReadLine.Replace(",", "."))
            AppState.BiasX = Val(sr.ReadLine.Replace(",", "."))
            AppState.MeasureScaleY = Val(sr.ReadLine.Replace(",", "."))
            AppState.BiasY = Val(sr.ReadLine.Replace(",", "."))
            sr.Close()
            AppState.calib = True
        Else
            ' When the file is missing it is written with a scale of 1 and a bias of 0 on each
            ' axis. AppState values and calib are left as they were on this run.
            Dim sw As New StreamWriter("kalib.dat")
            sw.WriteLine("1")
            sw.WriteLine("0")
            sw.WriteLine("1")
            sw.WriteLine("0")
            sw.Flush()
            sw.Close()
        End If

    End Sub
    ''' <summary>
    ''' Copies the active child's data verbatim into a file with an .xls name; the lines are not
    ''' converted in any way. With no child open, ActiveMdiChild is Nothing, so reading Name throws
    ''' and the catch shows msg(2).
    ''' </summary>
    Private Sub exp_to_exc()

        Dim sw As StreamWriter = Nothing
        Try
            Dim childName As String = ActiveMdiChild.Name

            SaveDialog.InitialDirectory = Application.StartupPath
            SaveDialog.Filter = "excel_files (*.xls)|*.xls|All Files (*.*)|*.*"
            SaveDialog.FileName = "x1.xls"
            ' Cancelling leaves before any file is created.
            If SaveDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' The target writer is opened before the source, so the catch closes it when the
            ' source cannot be read.
            sw = New StreamWriter(SaveDialog.FileName)


            ' The source is the active child's own data: the file it was opened from, which is its
            ' name, or else its name plus ".wii", for example "wii 1.wii".
            Dim sourcePath As String = childName + ".wii"
            If File.Exists(childName) Then sourcePath = childName
            Dim sr As StreamReader = New StreamReader(sourcePath)

            Do Until sr.EndOfStream

                sw.WriteLine(sr.ReadLine)

            Loop
            sr.Close()
            sw.Close()
        Catch ex As Exception
            If sw IsNot Nothing Then sw.Close()
            MsgBox(AppState.msg(2), MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Performs the same copy as exp_to_exc but offers the .wii filter. It proposes the child's
    ''' Name plus ".wii", for example "wii 2.wii" for the window titled "wii 2".
    ''' </summary>
    Private Sub save_as()

        Dim sw As StreamWriter = Nothing
        Try

            Dim childName As String = ActiveMdiChild.Name

            SaveDialog.InitialDirectory = Application.StartupPath
            SaveDialog.Filter = "wiifiles (*.wii)|*.wii|All Files (*.*)|*.*"
            SaveDialog.FileName = childName + ".wii"
            If SaveDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            sw = New StreamWriter(SaveDialog.FileName)

            Dim sourcePath As String = childName + ".wii"
            If File.Exists(childName) Then sourcePath = childName
            Dim sr As StreamReader = New StreamReader(sourcePath)

            Do Until sr.EndOfStream

                sw.WriteLine(sr.ReadLine)

            Loop

            sr.Close()
            sw.Close()
        Catch ex As Exception
            If sw IsNot Nothing Then sw.Close()
            MsgBox(AppState.msg(2), MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The chosen path becomes the child's Text and Name, and save_as and exp_to_exc find that Name
    ''' as an existing file. Unlike new_w, this runs without checking conx.
    ''' </summary>
    Private Sub f_open()
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = Application.StartupPath
        ofd.Filter = "wiifiles (*.wii)|*.wii|All Files (*.*)|*.*"
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' AppState.fopen_nev and AppState.open are both assigned before Show, so they are
            ' already set when the child is first displayed.
            AppState.fopen_nev = ofd.FileName
            Dim ment As New accel
            n += 1
            ment.MdiParent = Me
            ment.Text = AppState.fopen_nev
            ment.Name = ment.Text
            AppState.open = True
            ment.Show()
        End If

    End Sub

    ''' <summary>
    ''' Applies the chosen language at once through chg_lang, then records it in lang.temp for
    ''' MainForm_Load to read on the next start.
    ''' </summary>
    Private Sub f_nyelv()
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = Application.StartupPath
        ofd.Filter = "lang (*.lng)|*.lng|All Files (*.*)|*.*"
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            AppState.nyelv = ofd.FileName
            chg_lang()
            ' The full path is stored, so the next start finds the file wherever it lies.
            Dim sw As New StreamWriter("lang.temp")
            sw.WriteLine(ofd.FileName)
            sw.Flush()
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Name is set equal to Text ("wii n"), so save and export look for the file "wii n.wii" in the
    ''' current directory.
    ''' </summary>
    Private Sub new_w()
        If conx Then
            Dim uj As New accel
            n += 1
            uj.MdiParent = Me
            uj.Text = "wii " & n
            uj.Name = uj.Text
            uj.Show()
        End If

    End Sub

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolButton.Click, NewMenuItem.Click, NewWindowMenuItem.Click
        new_w()
    End Sub

    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs) Handles OpenMenuItem.Click, OpenToolButton.Click
        f_open()

    End Sub


    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()

    End Sub

    Private Sub ToolbarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarMenuItem.Click
        ' Visibility follows the item's Checked state as it stands when the click is handled.
        Me.ToolStrip.Visible = ToolbarMenuItem.Checked
    End Sub

    Private Sub StatusBarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarMenuItem.Click
        Me.StatusStrip.Visible = StatusBarMenuItem.Checked
    End Sub

    Private Sub CascadeMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Releases the device when the main window closes.
        WiiRemote.Disconnect()
    End Sub

    ''' <summary>
    ''' lang.temp must exist in the current directory before anything else runs. chg_lang comes
    ''' before Connect because Connect's failure path needs msg(1), lng_tomb(35) and HelpNamespace.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sr As New StreamReader("lang.temp")
        AppState.nyelv = sr.ReadLine
        sr.Close()
        chg_lang()
        Connect()
        ' Requests reports that carry both IR and accelerometer data; True asks for continuous
        ' reporting. SetLEDs then lights only the middle two LEDs.
        WiiRemote.SetReportType(InputReport.IRAccel, True)
        WiiRemote.SetLEDs(False, True, True, False)
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        exp_to_exc()
    End Sub


    Private Sub SaveDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveDialog.FileOk

    End Sub

    Private Sub ExportToolButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolButton.Click
        exp_to_exc()
    End Sub

    Private Sub MenuStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        Dim ab As New AboutBox1
        ab.Show()
    End Sub

    Private Sub FileMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileMenu.Click

    End Sub

    Private Sub SaveAsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsMenuItem.Click
        save_as()
    End Sub

    Private Sub SaveAsToolButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolButton.Click
        save_as()
    End Sub

    Private Sub AccelerometerMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccelerometerMenuItem.Click
        ' Selects the accelerometer with the unit "m/s2". Unchecking the IR item keeps the two
        ' items acting as a single choice.
        AppState.sensor = "a"
        AppState.megys = "m/s2"
        IrCameraMenuItem.Checked = False
        AccelerometerMenuItem.Checked = True
    End Sub

    Private Sub IrCameraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IrCameraMenuItem.Click
        ' Selects the IR camera with the unit "m" and shows the kalib form on every selection.
        AppState.sensor = "i"
        AppState.megys = "m"
        AccelerometerMenuItem.Checked = False
        IrCameraMenuItem.Checked = True
        kalib.Show()
    End Sub

    Private Sub ContentsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsMenuItem.Click
        ' Opens the help file without a topic, unlike the connection-failure path in Connect.
        Help.ShowHelp(Me, HelpProvider.HelpNamespace)
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HelpMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpMenu.Click

    End Sub

    Private Sub ViewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewMenu.Click

    End Sub

    Private Sub LanguageMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LanguageMenuItem.Click
        f_nyelv()
    End Sub
End Class
