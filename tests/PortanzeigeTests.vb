Imports System.Drawing
Imports System.Windows.Forms

Public Class PortanzeigeTests

    ' Job 8: the port display lights lamp n (bit 7 left, bit 0 right) exactly when bit n is set in Value.
    <Fact>
    Public Sub Value_LightsTheLampsOfItsSetBits()
        Dim anzeige As New Portanzeige.Portanzeige() With {.Size = New Size(160, 20)}
        anzeige.Value = "100"   ' 0110 0100, as frm_Main passes it (text, Option Strict off)
        Using bmp As New Bitmap(160, 20)
            anzeige.DrawToBitmap(bmp, New Rectangle(0, 0, 160, 20))
            For n As Integer = 0 To 7
                Dim mitte = bmp.GetPixel((7 - n) * 20 + 10, 10)
                Assert.Equal(((100 >> n) And 1) = 1, mitte.ToArgb() = Color.Lime.ToArgb())
            Next
        End Using
    End Sub

End Class
