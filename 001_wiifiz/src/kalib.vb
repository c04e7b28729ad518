' Tracks the first infrared point seen by the Wii remote and draws it as a dot on a 400×400 image
' on every timer tick, showing its coordinates in the window title. Buttons 1–4 must be pressed in
' order. They record the current raw X at a start and an end point, then the raw Y at a start and
' an end point, each paired with the real value typed in. From these pairs the last step works out
' a linear scale and bias per axis. It stores them in the shared calibration values and writes
' them to kalib.dat.
Imports System.Math
Imports System.IO

Public Class kalib
    ''' <summary>
    ''' Redrawn on every tick and shown in PictureBox1; X and Y keep the latest raw position so the
    ''' calibration buttons can capture it.
    ''' </summary>
    Dim b As New Bitmap(400, 400)
    Dim gr As Graphics
    Dim X, Y As Integer

    Private Sub kalib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = lng_tomb(29)
        ' Timer1_Tick draws through gr, so it must be created here before any tick.
        gr = Graphics.FromImage(b)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Only sensor 0 is followed; with no point found, a message is drawn instead of the dot.
        If MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).Found = True Then      'megvan az el?

            X = MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.X
            Y = MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.Y

            Dim pixelX, pixelY As Double
            ' Raw camera coordinates reach 1023 and 767; for example, a raw X of 512 gives
            ' 400*512/1023 ≈ 200.2 pixels.
            pixelX = (400 * X) / 1023
            pixelY = (400 * Y) / 767
            ' After calibration the title shows three decimals; before it, the same formula
            ' rounded to whole numbers.
            If calib = True Then
                Dim scaledX As String = Format(BiasX + MeasureScaleX * MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.X, "0.000")
                Dim scaledY As String = Format(BiasY + MeasureScaleY * MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.Y, "0.000")
                Me.Text = "X=" & scaledX & " Y=" & scaledY
            Else
                Dim scaledX As String = Format(BiasX + MeasureScaleX * MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.X, "0")
                Dim scaledY As String = Format(BiasY + MeasureScaleY * MainForm.WiiRemote.WiimoteState.IRState.IRSensors(0).RawPosition.Y, "0")
                Me.Text = "X=" & scaledX & " Y=" & scaledY
            End If
            gr.Clear(Color.Black)
            ' Y is flipped, so a larger raw Y is drawn higher on the image.
            gr.FillEllipse(Brushes.OrangeRed, CInt(pixelX), 400 - CInt(pixelY), 10, 10)
            PictureBox1.Image = b
        Else 'az él nem található
            Dim f As New Font("Arial", 22, FontStyle.Bold, GraphicsUnit.World)
            gr.Clear(Color.Black)
            gr.DrawString(msg(3), f, Brushes.Green, 50, 200)
            f.Dispose()
            PictureBox1.Image = b

        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim a As String
        a = T1.Text
        ' Val only reads a dot as the decimal separator, so a typed comma is converted first.
        a = a.Replace(",", ".")
        ScaledOriginX = Val(a)
        OriginX = X
        Button2.Enabled = True
        Button1.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a As String
        a = T2.Text
        a = a.Replace(",", ".")
        ' An end value below the start value is rejected, and the step stays on this button.
        If ScaledOriginX > Val(a) Then
            MsgBox(msg(4))
            Exit Sub
        End If
        ScaledEndX = Val(a)
        EndX = X

        ' Each button enables the next one; Button4 enables Button1 again, so calibration can be
        ' repeated.
        Button3.Enabled = True
        Button2.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a As String
        a = T3.Text
        a = a.Replace(",", ".")
        ScaledOriginY = Val(a)
        OriginY = Y

        Button4.Enabled = True
        Button3.Enabled = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim a As String
        a = T4.Text
        a = a.Replace(",", ".")
        If Val(a) < ScaledOriginY Then
            MsgBox("Hibás érték!")
            Exit Sub
        End If
        ScaledEndY = Val(a)
        EndY = Y

        Button1.Enabled = True
        Button4.Enabled = False
        calib = True
        ' Two-point fit: raw 200→0 and raw 800→3 give scale 3/600 = 0.005 and bias 0 − 0.005*200 =
        ' −1, so raw 500 maps to 1.5.
        MeasureScaleX = (ScaledEndX - ScaledOriginX) / (EndX - OriginX)
        MeasureScaleY = (ScaledEndY - ScaledOriginY) / (EndY - OriginY)
        BiasX = ScaledOriginX - MeasureScaleX * OriginX
        BiasY = ScaledOriginY - MeasureScaleY * OriginY
        ' The file is written in the working directory with four lines in this order: scale X,
        ' bias X, scale Y, bias Y.
        Dim sw As New StreamWriter("kalib.dat")
        sw.WriteLine(CStr(MeasureScaleX))
        sw.WriteLine(CStr(BiasX))
        sw.WriteLine(CStr(MeasureScaleY))
        sw.WriteLine(CStr(BiasY))
        sw.Flush()
        sw.Close()
        MsgBox(MeasureScaleX & MeasureScaleY)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            ' megys holds the unit text chosen with the radio buttons.
            megys = "m"
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            megys = "cm"
        End If
    End Sub
End Class
