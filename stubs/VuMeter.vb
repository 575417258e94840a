' Stand-in for the outside control KA.Audio.VuMeter (a needle meter), which no package serves.
' It holds only the members that frm_Main calls.
Namespace KA.Audio

    Public Class VuMeter
        Inherits Control

        Private sng_Level As Single
        Private sng_LevelMax As Single = 100

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ''' <summary>The reading the needle points at.</summary>
        Public Property Level As Single
            Get
                Return sng_Level
            End Get
            Set(ByVal v As Single)
                sng_Level = v
                Invalidate()
            End Set
        End Property

        ''' <summary>The reading at the right end of the scale.</summary>
        Public Property LevelMax As Single
            Get
                Return sng_LevelMax
            End Get
            Set(ByVal v As Single)
                sng_LevelMax = v
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' The scale runs over 90 degrees, from 225 (left) to 315 (right), around a pivot at the bottom.
            Dim r As Integer = Math.Max(4, Math.Min(Width \ 2, Height) - 6)
            Dim px As Integer = Width \ 2, py As Integer = Height - 3
            g.DrawArc(Pens.Black, px - r, py - r, 2 * r, 2 * r, 225, 90)
            Dim teil As Double = 0
            If sng_LevelMax > 0 Then teil = Math.Max(0, Math.Min(1, sng_Level / sng_LevelMax))
            Dim winkel As Double = (225 + 90 * teil) * Math.PI / 180
            g.DrawLine(Pens.Red, px, py, px + CInt(r * Math.Cos(winkel)), py + CInt(r * Math.Sin(winkel)))
        End Sub

    End Class

End Namespace
