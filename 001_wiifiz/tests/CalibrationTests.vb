Imports System.Globalization

Public Class CalibrationTests
    Inherits Program

    ''' <summary>
    ''' Single fails the test unless exactly one calibration window is open after the click.
    ''' </summary>
    Private Function OpenCalibration() As wiifiz.kalib
        Start()
        Main.IrCameraMenuItem.PerformClick()
        Return Application.OpenForms.OfType(Of wiifiz.kalib)().Single()
    End Function

    ' Shows the camera the point, types the real value of that step and presses its OK.
    Private Sub [Step](ByVal ir As String, ByVal value As TextBox, ByVal text As String, ByVal ok As Button)
        Feed(ir)
        Pump(100)
        value.Text = text
        ok.PerformClick()
    End Sub

    Private Shared Function Numbers(ByVal lines As IEnumerable(Of String)) As Double()
        ' Both "0,5" and "0.5" parse as 0.5.
        Return lines.Select(Function(l) Double.Parse(l.Replace(",", "."), CultureInfo.InvariantCulture)).ToArray()
    End Function

    <Fact>
    Sub TheFourStepsWriteKalibDatAndNewWindowsRecordCalibratedPositions()
        Dim k As wiifiz.kalib = OpenCalibration()
        Assert.Equal("Kalibráció", k.Text)
        ' The first two steps differ only in x (100 to 900, values 0.1 to 1.5), giving scale 1.4 /
        ' 800 = 0.00175 and bias 0.1 − 0.175 = −0.075. The last two differ only in y (200 to 600,
        ' values 0.2 to 1.0), giving 0.002 and 0.2 − 0.4 = −0.2.
        [Step]("ir=100,200", k.T1, "0.1", k.Button1)
        [Step]("ir=900,200", k.T2, "1.5", k.Button2)
        ' The comma in "0,2" checks that a comma decimal is accepted.
        [Step]("ir=100,200", k.T3, "0,2", k.Button3)
        [Step]("ir=100,600", k.T4, "1.0", k.Button4)
        ' Exactly one message box appears across all four steps.
        Assert.Single(Messages)
        Dim kalibDat As Double() = Numbers(File.ReadAllLines("kalib.dat"))
        Assert.Equal({0.00175, -0.075, 0.002, -0.2}, kalibDat.Select(Function(v) Math.Round(v, 5)))
        k.Close()

        Main.NewMenuItem.PerformClick()
        ' With the new values, raw 500,400 gives x = −0.075 + 0.875 = 0.8 and y = −0.2 + 0.8 =
        ' 0.6.
        Measure(Window("wii 1"), "A", "ir=500,400")
        Dim lines As String() = File.ReadAllLines("wii 1.wii")
        Assert.Equal("t(s)" & vbTab & "x(m)" & vbTab & "y(m)", lines(0))
        ' The tick where the camera saw no point wrote nothing.
        Assert.All(lines.Skip(1), Sub(l) Assert.Equal({0.8, 0.6}, Numbers(l.Split(vbTab).Skip(1)).Select(Function(v) Math.Round(v, 3))))
        ' Without this check, Assert.All would pass on a file with no rows.
        Assert.NotEmpty(lines.Skip(1))
    End Sub

    <Fact>
    Sub ASecondXBelowTheFirstIsRefusedAndTheStepRepeats()
        Dim k As wiifiz.kalib = OpenCalibration()
        [Step]("ir=100,200", k.T1, "0.5", k.Button1)
        ' The second X value, 0.4, is below the first, 0.5, so a message is shown and Button2
        ' stays enabled while Button3 stays disabled, making the user repeat this step.
        [Step]("ir=900,200", k.T2, "0.4", k.Button2)
        Assert.Equal({"Hibás X érték!"}, Messages)
        Assert.True(k.Button2.Enabled)
        Assert.False(k.Button3.Enabled)
    End Sub
End Class
