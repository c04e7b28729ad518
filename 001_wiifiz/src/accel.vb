Imports System.IO

Public Class accel
    ''' <summary>
    ''' Every graph is drawn into this 500 by 300 bitmap, and rajzol scales readings to its width
    ''' and height.
    ''' </summary>
    Dim b As New Bitmap(500, 300)
    Dim gr As Graphics
    ''' <summary>
    ''' The writer is open only while Timer1 runs: megall closes it and sets it back to Nothing.
    ''' </summary>
    Dim sw As StreamWriter
    ''' <summary>
    ''' The stopwatch is reset at each start, so the first column holds the seconds since measuring
    ''' began.
    ''' </summary>
    Dim ora As New Stopwatch
    ' One row a reading: the time in seconds, then the value of each column.
    Dim adat As New List(Of Single())
    ''' <summary>
    ''' Column i is drawn with szin((i - 1) Mod 3): the first value is red, the second lime and the
    ''' third blue.
    ''' </summary>
    Dim szin() As Pen = {Pens.Red, Pens.Lime, Pens.Blue}

    Private Sub accel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1.Text = lng_tomb(30)
        gr = Graphics.FromImage(b)
        PictureBox1.Image = b
        ' A window opened from a file is named by the file's path: it shows that file and does not
        ' measure.
        If File.Exists(Me.Name) Then
            Button1.Enabled = False
            ' The first line is the header and is skipped. Commas become dots because Val reads
            ' only "." as a decimal point and stops at the first other character: "1,5" gives 1,
            ' but "1.5" gives 1.5.
            Dim sr As New StreamReader(Me.Name)
            sr.ReadLine()
            Do Until sr.EndOfStream
                Dim s() As String = sr.ReadLine.Split(vbTab)
                Dim sor(s.Length - 1) As Single
                For i As Integer = 0 To s.Length - 1
                    sor(i) = Val(s(i).Replace(",", "."))
                Next
                adat.Add(sor)
            Loop
            sr.Close()
            rajzol()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The same button starts and stops: while the timer runs, a click only stops it.
        If Timer1.Enabled Then
            megall()
            Exit Sub
        End If
        ' The data file is "<Name>.wii" in the working directory: Save As and Export copy it.
        sw = New StreamWriter(Me.Name & ".wii")
        ' With sensor "i" each row holds two camera values, x and y; otherwise it holds three
        ' accelerometer axes. megys gives the unit in each heading.
        If sensor = "i" Then
            sw.WriteLine("t(s)" & vbTab & "x(" & megys & ")" & vbTab & "y(" & megys & ")")
        Else
            sw.WriteLine("t(s)" & vbTab & "ax(" & megys & ")" & vbTab & "ay(" & megys & ")" & vbTab & "az(" & megys & ")")
        End If
        adat.Clear()
        ora.Reset()
        ora.Start()
        Button1.Text = lng_tomb(31)
        Timer1.Start()
    End Sub

    Private Sub megall()
        Timer1.Stop()
        ora.Stop()
        If sw IsNot Nothing Then sw.Close()
        sw = Nothing
        Button1.Text = lng_tomb(30)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The remote's state is read at each tick, so the sampling rate follows the timer's
        ' interval.
        Dim ws As WiimoteLib.WiimoteState = MainForm.WiiRemote.WiimoteState
        Dim sor() As Single
        If sensor = "i" Then
            ' A tick where the camera sees no point writes nothing.
            If Not ws.IRState.IRSensors(0).Found Then Exit Sub
            ' The raw camera position is scaled and offset: with MeasureScaleX 0.00175 and BiasX
            ' -0.075, raw x 500 gives -0.075 + 0.875 = 0.8.
            sor = New Single() {0, BiasX + MeasureScaleX * ws.IRState.IRSensors(0).RawPosition.X, _
                                   BiasY + MeasureScaleY * ws.IRState.IRSensors(0).RawPosition.Y}
        Else
            ' Each axis is multiplied by 9.81, so a reading of 0.5 is written as 4.905.
            sor = New Single() {0, ws.AccelState.Values.X * 9.81, ws.AccelState.Values.Y * 9.81, ws.AccelState.Values.Z * 9.81}
        End If
        ' The time is filled in after the values, in seconds to the millisecond: 1234 ms gives
        ' 1.234.
        sor(0) = ora.ElapsedMilliseconds / 1000
        ' Format uses the current culture, so the decimal separator may be a comma, which the
        ' readers turn back into a dot.
        Dim s As String = Format(sor(0), "0.000")
        For i As Integer = 1 To sor.Length - 1
            s &= vbTab & Format(sor(i), "0.000")
        Next
        sw.WriteLine(s)
        adat.Add(sor)
        ' The whole list is redrawn at each tick, so each redraw takes longer as readings pile up.
        rajzol()
    End Sub

    ' Draws every reading: time to the right, values up, scaled so that all of them fit.
    Private Sub rajzol()
        gr.Clear(Color.Transparent)
        If adat.Count = 0 Then Exit Sub
        ' The last row's time is taken as the largest, so rows must be in time order. The floor of
        ' 0.001 avoids dividing by zero when the only reading is at time 0. A row at 0.5 s with
        ' tmax 2 lands at x = 0.25 × 499 = 124.75.
        Dim tmax As Single = Math.Max(adat(adat.Count - 1)(0), 0.001)
        Dim ymin As Single = Single.MaxValue
        Dim ymax As Single = Single.MinValue
        For Each sor As Single() In adat
            For i As Integer = 1 To sor.Length - 1
                ymin = Math.Min(ymin, sor(i))
                ymax = Math.Max(ymax, sor(i))
            Next
        Next
        ' When all values are equal, for example a single reading, the range is widened by 1 each
        ' way so the division below is not by zero and the line sits at mid-height: (299 × 1) / 2
        ' = 149.5.
        If ymax - ymin < 0.001 Then
            ymin -= 1
            ymax += 1
        End If
        ' The number of lines comes from the first row. A shorter row puts that line at ymin,
        ' which is the bottom edge.
        For i As Integer = 1 To adat(0).Length - 1
            Dim p(adat.Count - 1) As PointF
            For j As Integer = 0 To adat.Count - 1
                Dim v As Single = If(i < adat(j).Length, adat(j)(i), ymin)
                ' Y is flipped, so ymax maps to the top row 0 and ymin to the bottom row 299.
                p(j) = New PointF(adat(j)(0) / tmax * (b.Width - 1), (b.Height - 1) * (ymax - v) / (ymax - ymin))
            Next
            ' DrawLines needs at least two points, so a single reading is drawn as a 1×1
            ' rectangle.
            If p.Length = 1 Then
                gr.DrawRectangle(szin((i - 1) Mod szin.Length), p(0).X, p(0).Y, 1, 1)
            Else
                gr.DrawLines(szin((i - 1) Mod szin.Length), p)
            End If
        Next
        ' Drawing into the bitmap does not repaint the PictureBox, so it is invalidated here.
        PictureBox1.Invalidate()
    End Sub

    Private Sub accel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the window mid-measurement still stops the timer and closes the data file.
        megall()
    End Sub
End Class
