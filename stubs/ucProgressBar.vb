' Stand-in for the outside control variableProgressBar.ucProgressBar (a progress bar), which no
' package serves. It holds only the members that frm_Main calls.
Namespace variableProgressBar

    Public Class ucProgressBar
        Inherits Control

        Private dbl_Max As Double = 100
        Private dbl_Wert As Double

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ''' <summary>The value a full bar stands for.</summary>
        Public Property maximumValue As Double
            Get
                Return dbl_Max
            End Get
            Set(ByVal v As Double)
                dbl_Max = v
                Invalidate()
            End Set
        End Property

        ''' <summary>Shows value as a bar against maximumValue.</summary>
        Public Sub AddValue(ByVal value As Double)
            dbl_Wert = value
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim teil As Double = 0
            If dbl_Max > 0 Then teil = Math.Max(0, Math.Min(1, dbl_Wert / dbl_Max))
            e.Graphics.FillRectangle(Brushes.LimeGreen, 0, 0, CInt((Width - 1) * teil), Height - 1)
            e.Graphics.DrawRectangle(Pens.DimGray, 0, 0, Width - 1, Height - 1)
        End Sub

    End Class

End Namespace
