Public Class Luftfahrt
    ''' <summary>
    ''' Konvertierung von Kilometer in Seemeilen
    ''' </summary>
    ''' <param name="dbl_KM">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function KM2NM(dbl_KM As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_KM / 1.852), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 NM")
        End Select

        Return str_Ergebnis

    End Function
    ''' <summary>
    ''' Konvertierung von Seemeilen in Kilometer
    ''' </summary>
    ''' <param name="dbl_NM">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function NM2KM(dbl_NM As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_NM * 1.852), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 KM")
        End Select

        Return str_Ergebnis

    End Function
    ''' <summary>
    ''' Konvertierung von Kilometer pro Stunde in Knoten
    ''' </summary>
    ''' <param name="dbl_KMH">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function KMH2KTS(dbl_KMH As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_KMH / 1.852), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 kn")
        End Select

        Return str_Ergebnis

    End Function
    ''' <summary>
    ''' Konvertierung von Knoten in Kilometer pro Std
    ''' </summary>
    ''' <param name="dbl_KTS">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function KTS2KMH(dbl_KTS As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_KTS * 1.852), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 km/h")
        End Select

        Return str_Ergebnis

    End Function

    ''' <summary>
    ''' Konvertierung von Meter in Feet
    ''' </summary>
    ''' <param name="dbl_Meter">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function Meter2Feet(dbl_Meter As Double, bl_Unit As Integer) As String

        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_Meter * 3.281), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 ft")
        End Select

        Return str_Ergebnis

    End Function
    ''' <summary>
    ''' Konvertierung von Feet in Meter
    ''' </summary>
    ''' <param name="dbl_Feet">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function Feet2Meter(dbl_Feet As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_Feet / 3.281), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 m")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Konvertierung von Meter pro Sek in Feet pro Min
    ''' </summary>
    ''' <param name="dbl_MSEK">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function MtrSEK2FeetMin(dbl_MSEK As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_MSEK * 196.85), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 ft/Min")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Konvertierung von Feet pro Min in Meter pro Sek
    ''' </summary>
    ''' <param name="dbl_FeetSEK">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function FeetMIN2MtrSEK(dbl_FeetSEK As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_FeetSEK / 196.85), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 m/Sek")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Ermitteln des Spread aus Temperatur und Taupunkt 
    ''' </summary>
    ''' <param name="dbl_Temp_C">Eingabewert</param>
    ''' <param name="dbl_Taup_C">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function Get_Spread(dbl_Temp_C As Double, dbl_Taup_C As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_Temp_C - dbl_Taup_C), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 °Spread")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Ermitteln der max Höhe des Nebels in Ft
    ''' </summary>
    ''' <param name="dbl_Spread">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function Get_Ceiling_FT(dbl_Spread As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_Spread * 400.0), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 Ft")
        End Select

        Return str_Ergebnis
    End Function

    ''' <summary>
    ''' Ermitteln der max Höhe des Nebels in Meter
    ''' </summary>
    ''' <param name="dbl_Spread">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function Get_Ceiling_MTR(dbl_Spread As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""
        erg = Math.Round((dbl_Spread * 122.0), 3)

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 m")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Konvertierung von ICAO-Seemeilen (Codierung Eingabe) in Kilometer
    ''' </summary>
    ''' <param name="dbl_CM">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function ICAO_CM2KM(dbl_CM As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""

        erg = 5.0 * dbl_CM

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 km")
        End Select

        Return str_Ergebnis
    End Function
    ''' <summary>
    ''' Konvertierung von Kilometer in ICAO-Seemeilen (Codierung Ausgabe) 
    ''' </summary>
    ''' <param name="dbl_KM">Eingabewert</param>
    ''' <param name="bl_Unit">Einheit als String mit (0=Ohne / 1=Mit)</param>
    Public Shared Function ICAO_KM2CM(dbl_KM As Double, bl_Unit As Integer) As String
        Dim erg As Double
        Dim str_Ergebnis As String = ""

        erg = 0.2 * dbl_KM

        Select Case bl_Unit
            Case 0
                str_Ergebnis = erg.ToString("0000.00")
            Case 1
                str_Ergebnis = erg.ToString("0000.00 cm")
        End Select

        Return str_Ergebnis
    End Function

End Class
