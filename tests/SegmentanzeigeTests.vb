Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Public Class SegmentanzeigeTests

    ' Job 30: once loaded, each timer tick shows Value as four digits on the LED digits.
    <Fact>
    Public Sub Tick_ShowsValueAsFourDigits()
        Dim anzeige As New Segmentanzeige.Segmentanzeige()
        Dim form As New Form()
        form.Controls.Add(anzeige)
        ' The control must be shown and its messages pumped so its load code runs and starts the
        ' timer.
        form.Show()
        Application.DoEvents()
        ' The timer is a non-public property, so it is read through reflection.
        Dim tmr = CType(GetType(Segmentanzeige.Segmentanzeige).GetProperty("tmr_Impuls", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(anzeige), Timer)
        Assert.True(tmr.Enabled)
        anzeige.Value = 4721
        ' Calling the timer's protected OnTick raises Tick at once, without waiting for the
        ' interval.
        tmr.GetType().GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tmr, {EventArgs.Empty})
        Dim digits = anzeige.Controls.Cast(Of Control)().ToArray()
        Dim ziffern = {4, 7, 2, 1}
        For i As Integer = 0 To 3
            ' A reference LED of the same size shows the expected digit.
            Dim led As New LEDdisplay.LED() With {.Size = digits(i).Size}
            led.SetNumber(ziffern(i))
            Assert.Equal(RotePunkte(led), RotePunkte(digits(i)))
        Next
        form.Close()
    End Sub

    ''' <summary>
    ''' Renders the control and counts its pure red pixels. Equal counts stand for the same lit
    ''' segments.
    ''' </summary>
    Private Shared Function RotePunkte(c As Control) As Integer
        Using bmp As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
            Dim n As Integer = 0
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

End Class
