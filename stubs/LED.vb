' Stand-in for the outside control LEDdisplay.LED (a seven-segment digit), which no package serves.
' It holds only the member that Segmentanzeige calls.
Namespace LEDdisplay

    Public Class LED
        Inherits Control

        ' Segments a to g of each digit 0 to 9, as bits 0 to 6.
        Private Shared ReadOnly Muster() As Integer = {&H3F, &H6, &H5B, &H4F, &H66, &H6D, &H7D, &H7, &H7F, &H6F}
        Private int_Segmente As Integer

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.Black
        End Sub

        ''' <summary>Shows the digit n (0 to 9); any other number lights no segment.</summary>
        Public Sub SetNumber(ByVal n As Integer)
            If n >= 0 AndAlso n <= 9 Then int_Segmente = Muster(n) Else int_Segmente = 0
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w As Integer = Width, h As Integer = Height, d As Integer = Math.Max(2, Width \ 8)
            Dim seg() As Rectangle = {
                New Rectangle(d, 0, w - 2 * d, d), New Rectangle(w - d, d, d, h \ 2 - d),
                New Rectangle(w - d, h \ 2, d, h \ 2 - d), New Rectangle(d, h - d, w - 2 * d, d),
                New Rectangle(0, h \ 2, d, h \ 2 - d), New Rectangle(0, d, d, h \ 2 - d),
                New Rectangle(d, h \ 2 - d \ 2, w - 2 * d, d)}
            For i As Integer = 0 To 6
                If (int_Segmente And (1 << i)) <> 0 Then e.Graphics.FillRectangle(Brushes.Red, seg(i))
            Next
        End Sub

    End Class

End Namespace
