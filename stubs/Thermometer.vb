' Stand-in for the outside control Manometers.Thermometer (a thermometer gauge), which no package
' serves. It holds only the members that frm_Main calls.
Namespace Manometers

    Public Class Thermometer
        Inherits Control

        Private dbl_Value As Double
        Private dbl_Max As Double = 100
        Private dbl_Interval As Double = 10
        Private dbl_StoredMax As Double
        Private bln_StoreMax As Boolean

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ''' <summary>The reading; while StoreMax is set, a higher reading becomes StoredMax.</summary>
        Public Property Value As Double
            Get
                Return dbl_Value
            End Get
            Set(ByVal v As Double)
                dbl_Value = v
                If bln_StoreMax AndAlso v > dbl_StoredMax Then dbl_StoredMax = v
                Invalidate()
            End Set
        End Property

        ''' <summary>Top of the scale.</summary>
        Public Property Max As Double
            Get
                Return dbl_Max
            End Get
            Set(ByVal v As Double)
                dbl_Max = v
                Invalidate()
            End Set
        End Property

        ''' <summary>Distance between two scale marks.</summary>
        Public Property Interval As Double
            Get
                Return dbl_Interval
            End Get
            Set(ByVal v As Double)
                dbl_Interval = v
                Invalidate()
            End Set
        End Property

        ''' <summary>While set, the highest reading is kept in StoredMax and marked.</summary>
        Public Property StoreMax As Boolean
            Get
                Return bln_StoreMax
            End Get
            Set(ByVal v As Boolean)
                bln_StoreMax = v
                Invalidate()
            End Set
        End Property

        Public Property StoredMax As Double
            Get
                Return dbl_StoredMax
            End Get
            Set(ByVal v As Double)
                dbl_StoredMax = v
                Invalidate()
            End Set
        End Property

        ' Height in pixels above the bottom of the column for the value v.
        Private Function Hoehe(ByVal v As Double, ByVal h As Integer) As Integer
            If dbl_Max <= 0 Then Return 0
            Return CInt(h * Math.Max(0, Math.Min(1, v / dbl_Max)))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim b As Integer = Math.Max(6, Width \ 3)           ' column width
            Dim x As Integer = (Width - b) \ 2
            Dim oben As Integer = 4, unten As Integer = Height - b - 4, h As Integer = unten - oben
            g.FillEllipse(Brushes.Red, x - b \ 2, unten - 2, 2 * b, b + 2)
            g.DrawRectangle(Pens.Black, x, oben, b, h)
            Dim f As Integer = Hoehe(dbl_Value, h)
            g.FillRectangle(Brushes.Red, x + 1, unten - f, b - 1, f)
            If dbl_Interval > 0 AndAlso dbl_Max > 0 Then
                Dim v As Double = 0
                While v <= dbl_Max
                    Dim y As Integer = unten - Hoehe(v, h)
                    g.DrawLine(Pens.Black, x - 5, y, x - 1, y)
                    v += dbl_Interval
                End While
            End If
            If bln_StoreMax Then
                Dim y As Integer = unten - Hoehe(dbl_StoredMax, h)
                g.DrawLine(Pens.Blue, x - 3, y, x + b + 3, y)
            End If
        End Sub

    End Class

End Namespace
