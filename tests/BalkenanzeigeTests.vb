Imports System.Drawing
Imports System.Windows.Forms

Public Class BalkenanzeigeTests

    ' Job 9: the bar is filled from the left to Value of Range.
    <Fact>
    Public Sub Value_FillsTheBarToItsShareOfRange()
        Dim anzeige As New Balkenanzeige.Balkenanzeige() With {.Size = New Size(201, 20)}
        anzeige.Range = "1023"   ' as frm_Main passes them (text, Option Strict off)
        anzeige.Value = "00256"
        Using bmp As New Bitmap(201, 20)
            anzeige.DrawToBitmap(bmp, New Rectangle(0, 0, 201, 20))
            Dim blau = Enumerable.Range(1, 199).Count(Function(x) bmp.GetPixel(x, 10).ToArgb() = Color.Blue.ToArgb())
            Assert.Equal(200 * 256 \ 1023 - 1, blau)
        End Using
    End Sub

End Class
