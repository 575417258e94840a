' Stand-in for the outside control Control_LED_Configurable.Control_LED_Garrovex (a round LED),
' which no package serves. It holds only the member that frm_Main calls.
Namespace Control_LED_Configurable

    Public Class Control_LED_Garrovex
        Inherits Control

        Private str_Farbe As String = "Red"

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ''' <summary>Name of the colour the LED is painted in, e.g. "Red" or "Green".</summary>
        Public Property Ruben_Color As String
            Get
                Return str_Farbe
            End Get
            Set(ByVal value As String)
                str_Farbe = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using b As New SolidBrush(Color.FromName(str_Farbe))
                e.Graphics.FillEllipse(b, 1, 1, Width - 3, Height - 3)
            End Using
            e.Graphics.DrawEllipse(Pens.DimGray, 1, 1, Width - 3, Height - 3)
        End Sub

    End Class

End Namespace
