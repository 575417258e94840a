''' <summary>
''' Kapselt die Funktionen zur Umrechnung von Temperaturwerten
''' </summary>
''' <remarks>2013-10-28:21:00</remarks>
Public Class Temperatur


    ''' <summary>
    ''' Converts by F = C × 1.8 + 32 and formats with at least four integer digits and two decimals,
    ''' e.g. 25 gives 77, "0077.00", or "0077.00°F" when bl_Unit is 1; any bl_Unit other than 0 or 1
    ''' leaves the empty string.
    ''' </summary>
    Public Shared Function C2F(ByVal dbl_C As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        dbl_Ergebnis = (dbl_C * 1.8) + 32

        Select Case bl_Unit
            Case 0
                ' A negative result keeps its sign before the padding, e.g. -40 gives "-0040.00".
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00°F")
        End Select

        Return str_Ergebnis
    End Function
    Public Shared Function C2K(ByVal dbl_C As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        ' Adds the Kelvin offset only, e.g. 0 °C gives "0273.15".
        dbl_Ergebnis = (dbl_C + 273.15)
        Select Case bl_Unit
            Case 0
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00K")
        End Select

        Return str_Ergebnis
    End Function
    Public Shared Function F2C(ByVal dbl_F As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        ' In VB the / operator divides as Double, so 5 / 9 is not truncated to 0; e.g. 212 °F
        ' gives 180 × 5/9 = 100, "0100.00".
        dbl_Ergebnis = (dbl_F - 32) * (5 / 9)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00°C")
        End Select

        Return str_Ergebnis
    End Function
    Public Shared Function F2K(ByVal dbl_F As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        ' Same Celsius step as F2C plus the Kelvin offset, e.g. 32 °F gives 0 + 273.15, "0273.15".
        dbl_Ergebnis = (dbl_F - 32) * (5 / 9) + 273.15

        Select Case bl_Unit
            Case 0
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00K")
        End Select

        Return str_Ergebnis
    End Function
    Public Shared Function K2C(ByVal dbl_K As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        ' For example, 373.15 K gives "0100.00", or "0100.00°C" with bl_Unit 1.
        dbl_Ergebnis = dbl_K - 273.15
        Select Case bl_Unit
            Case 0
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00°C")
        End Select
        Return str_Ergebnis
    End Function
    Public Shared Function K2F(ByVal dbl_K As Double, ByVal bl_Unit As Integer) As String
        Dim dbl_Ergebnis As Double = 0
        Dim str_Ergebnis As String = ""
        ' Goes through Celsius first, e.g. 373.15 K gives 100 × 1.8 + 32 = 212, "0212.00".
        dbl_Ergebnis = ((dbl_K - 273.15) * 1.8) + 32
        Select Case bl_Unit
            Case 0
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00")
            Case 1
                str_Ergebnis = dbl_Ergebnis.ToString("0000.00°F")
        End Select
        Return str_Ergebnis
    End Function


End Class
