Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports SPP_V4

''' <summary>
''' The rules and branches frm_Main's jobs rest on: reply types, the results, the step
''' sequences, the output mask, the analog scale, the weekday, the .cfg file.
''' </summary>
<Collection("frm_Main")>
Public Class frm_MainRegelnTests

    ' Jobs 6, 10, 11, 12: each reply type writes its own label.
    <Theory>
    <InlineData("21", "17", "50", "lbl_Hardware", "Hardware Version: 2.3 Professional")>
    <InlineData("22", "10", "00", "lbl_Taktfrequenz", "Taktfrequenz: 16 MHz")>
    <InlineData("23", "0C", "00", "lbl_Firmware", "Firmware Version: 1.2")>
    <InlineData("24", "28", "00", "lbl_Prot", "Protokoll Version: 4.0")>
    <InlineData("25", "05", "00", "lbl_Adresse", "RS-485 Adresse: 005")>
    <InlineData("26", "01", "00", "lbl_Bootloader", "Bootloader Mode: On")>
    <InlineData("27", "00", "00", "lbl_Debug_Mode", "Debug-Mode: Off")>
    <InlineData("28", "04", "01", "lbl_Interface", "Interface on Board: I2C Bus - 400 KHz")>
    <InlineData("29", "03", "00", "lbl_Baudrate", "Baudrate: 115200 Baud")>
    <InlineData("2B", "01", "00", "lbl_RTC_Baustein", "RTC-Baustein: DS1337")>
    <InlineData("2C", "01", "00", "lbl_Temperatur_Sensor", "Temperatur-Baustein: LM75")>
    <InlineData("37", "AA", "BB", "lbl_MAC", "MAC-Adresse: AA:BB:00:00:00:00")>
    <InlineData("50", "0C", "22", "lbl_RTC_Receive", "Uhrzeit: 12:34:00")>
    <InlineData("51", "10", "0C", "lbl_RTC_Receive", "Datum: 16.12.00")>
    <InlineData("52", "07", "00", "lbl_RTC_Receive", "Stunden: 07")>
    <InlineData("53", "2D", "00", "lbl_RTC_Receive", "Minuten: 45")>
    <InlineData("54", "1E", "00", "lbl_RTC_Receive", "Sekunden: 30")>
    <InlineData("55", "1F", "00", "lbl_RTC_Receive", "Tag: 31")>
    <InlineData("56", "0C", "00", "lbl_RTC_Receive", "Monat: 12")>
    <InlineData("57", "1A", "00", "lbl_RTC_Receive", "Jahr: 26")>
    <InlineData("58", "02", "00", "lbl_RTC_Receive", "Wochentag: 2, Montag")>
    Public Sub Antwort_SchreibtDasLabelIhresTyps(art As String, p0 As String, p1 As String, label As String, erwartet As String)
        Using f = Starten()
            f.cbo_RTC_Typ.Text = "DS1337"
            Antwort(f, "R:00:01:" & art & ":" & p0 & ":" & p1 & ":00:00:00:00:00:00:01")
            Assert.Equal(erwartet, Ctl(f, label).Text)
        End Using
    End Sub

    ' Job 12: replies 48-53 fill the four fields of their address.
    <Theory>
    <InlineData("30", "txt_IP")>
    <InlineData("31", "txt_SN")>
    <InlineData("32", "txt_ROU")>
    <InlineData("33", "txt_GW")>
    <InlineData("34", "txt_DNS")>
    <InlineData("35", "txt_SVR")>
    Public Sub Antwort_FuelltAdresse(art As String, feld As String)
        Using f = Starten()
            Antwort(f, "R:00:01:" & art & ":C0:A8:01:0A:00:00:00:00:01")
            Assert.Equal({"192", "168", "001", "010"}, {0, 1, 2, 3}.Select(Function(i) Ctl(f, feld & i).Text))
        End Using
    End Sub

    ' Job 12: reply 54 joins the high and low port bytes into the port.
    <Fact>
    Public Sub Antwort54_VerbindetPortbytes()
        Using f = Starten()
            Zeige(f.cmd_Port_Umrechen)
            Antwort(f, "R:00:01:36:1F:90:00:00:00:00:00:00:01")
            Assert.Equal({"031", "144", "8080"}, {f.txt_Port_High.Text, f.txt_Port_Low.Text, f.txt_Port.Text})
        End Using
    End Sub

    ' Job 5: the four results join P0/P1, P2/P3, P4/P5, P6/P7 as high and low byte.
    <Fact>
    Public Sub Antwort_VierErgebnisse()
        Using f = Starten()
            Antwort(f, "R:00:01:20:12:34:00:05:FF:FF:01:00:01")
            Assert.Equal({"04660", "00005", "65535", "00256"}, {f.txt_Ergebnis_1.Text, f.txt_Ergebnis_2.Text, f.txt_Ergebnis_3.Text, f.txt_Ergebnis_4.Text})
        End Using
    End Sub

    ' Job 5: a line that starts with neither "R:" nor "S:" is not shown.
    <Fact>
    Public Sub Antwort_AndereZeileWirdNichtAngezeigt()
        Using f = Starten()
            Antwort(f, "X:00:01:20:01:00:00:00:00:00:00:00:01")
            Assert.Equal("", f.txt_Receive.Text)
            Assert.Equal("", f.txt_ART_Hex_In.Text)
        End Using
    End Sub

    ' Job 12: reading (RW 001) sends every step 48-55 with an all-zero payload.
    <Fact>
    Public Sub Netzwerk_LesenSendetNullen()
        Using f = Starten()
            f.txt_IP0.Text = "192" : f.txt_Port_High.Text = "31"
            f.txt_RW_Dez_Out.Text = "001"
            SetzeSchritt(f, 48)
            Dim gesendet As New List(Of String)
            For i As Integer = 1 To 8
                Tick(f)
                gesendet.Add(String.Join("/", f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P1_Dez_Out.Text, f.txt_P2_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_P7_Dez_Out.Text, f.txt_RW_Dez_Out.Text))
            Next
            Assert.Equal(Enumerable.Range(48, 8).Select(Function(a) a & "/000/000/000/000/000/001"), gesendet)
        End Using
    End Sub

    ' Job 12: save to and load from a .cfg file brings every network field back, port joined.
    <Fact>
    Public Sub Netzwerk_CfgSpeichernUndLaden()
        Dim datei = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".cfg")
        Using f = Starten()
            Dim felder = {f.txt_IP0, f.txt_IP1, f.txt_IP2, f.txt_IP3, f.txt_SN0, f.txt_SN1, f.txt_SN2, f.txt_SN3, f.txt_ROU0, f.txt_ROU1, f.txt_ROU2, f.txt_ROU3, f.txt_GW0, f.txt_GW1, f.txt_GW2, f.txt_GW3, f.txt_DNS0, f.txt_DNS1, f.txt_DNS2, f.txt_DNS3, f.txt_SVR0, f.txt_SVR1, f.txt_SVR2, f.txt_SVR3, f.txt_Port_Low, f.txt_Port_High}
            For i As Integer = 0 To felder.Length - 1
                felder(i).Text = CStr(i + 1)
            Next
            Dim gesehen As New List(Of String)
            Using DialogBedienen(datei, gesehen)
                Klick(f.cmd_Speichern)
            End Using
            Assert.Contains("[Subnet]", File.ReadAllLines(datei))
            For Each t In felder
                t.Text = ""
            Next
            Using DialogBedienen(datei, gesehen)
                Klick(f.cmd_Laden)
            End Using
            Assert.Equal(Enumerable.Range(1, 26).Select(Function(i) CStr(i)), felder.Select(Function(t) t.Text))
            Assert.Equal(CStr(26 * 256 + 25), f.txt_Port.Text)
            Assert.Equal(2, gesehen.Count)
        End Using
        File.Delete(datei)
    End Sub

    ' Job 12: a load cancelled while the port byte boxes are still empty joins them as 0.
    <Fact>
    Public Sub Netzwerk_LadenAbgebrochenMitLeerenPortfeldern()
        Using f = Starten()
            Dim gesehen As New List(Of String)
            Using DialogBedienen(Nothing, gesehen)
                Klick(f.cmd_Laden)
            End Using
            Assert.Equal(1, gesehen.Count)
            Assert.Equal({"", "", "0"}, {f.txt_Port_High.Text, f.txt_Port_Low.Text, f.txt_Port.Text})
        End Using
    End Sub

    ' Job 8: the Digital menu switches to writing and toggles the outputs; all eight on make the
    ' mask 255 and the all-button green, one off takes its weight out and turns it red.
    <Fact>
    Public Sub Ausgaenge_Bitmaske()
        Using f = Starten()
            Zeige(f.cmd_Ausgang_1)
            For Each m In {f.mnu_Ausgang_1, f.mnu_Ausgang_2, f.mnu_Ausgang_3, f.mnu_Ausgang_4, f.mnu_Ausgang_5, f.mnu_Ausgang_6, f.mnu_Ausgang_7, f.mnu_Ausgang_8}
                m.PerformClick()
            Next
            Assert.Equal({"Schreiben", "255", "000"}, {f.cbo_RW_Digital.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Assert.Equal(Color.Lime, f.cmd_All_Outputs.BackColor)
            f.mnu_Ausgang_4.PerformClick()
            Assert.Equal({Color.Red, Color.Red}, {f.cmd_Ausgang_4.BackColor, f.cmd_All_Outputs.BackColor})
            Assert.Equal("247", f.txt_P3_Dez_Out.Text)
        End Using
    End Sub

    ' Job 9: range sets the thermometer's scale, the supply voltage the volts shown, hold the peak.
    <Theory>
    <InlineData("2.5 Volt", "255", "00:80", 26, 260, True, "1.25 Volt")>
    <InlineData("3.3 Volt", "1023", "02:00", 110, 1100, False, "1.65 Volt")>
    <InlineData("5.0 Volt", "4095", "08:00", 410, 4100, True, "2.50 Volt")>
    Public Sub Analog_BereichSpannungHold(spannung As String, bereich As String, wert As String, intervall As Integer, max As Integer, hold As Boolean, volt As String)
        Using f = Starten()
            Zeige(f.cbo_Register)
            f.thm_ADW.StoredMax = 99
            f.cbo_Spannung.Text = spannung
            f.cbo_Register.Text = bereich
            f.chk_Hold_ADW.Checked = Not hold
            f.chk_Hold_ADW.Checked = hold
            Assert.Equal({intervall, max}, {CInt(f.thm_ADW.Interval), CInt(f.thm_ADW.Max)})
            Assert.Equal(hold, f.thm_ADW.StoreMax)
            If Not hold Then Assert.Equal(0, CInt(f.thm_ADW.StoredMax))
            Antwort(f, "R:00:01:AD:00:00:" & wert & ":00:00:00:00:01")
            Assert.Equal(volt, f.lbl_Voltage.Text)
        End Using
    End Sub

    ' Job 10: the weekday name follows the chip's numbering.
    <Theory>
    <InlineData("DS1337", 2, "Montag")>
    <InlineData("PCF8583", 2, "Dienstag")>
    Public Sub Wochentag_NachBaustein(typ As String, nummer As Integer, name As String)
        Using f = Starten()
            f.nud_Wochentag.Value = 1
            f.cbo_RTC_Typ.Text = typ
            f.nud_Wochentag.Value = nummer
            Assert.Equal(name, f.lbl_Wochentag_Name.Text)
        End Using
    End Sub

    ' Job 10: "Uhrzeit" keeps the fields on the PC clock, weekday in the chip's numbering.
    <Fact>
    Public Sub Uhrzeit_FolgtDemPC()
        Using f = Starten()
            f.cbo_RTC_Typ.Text = "PCF8583"
            f.chk_Uhrzeit.Checked = True
            Dim vorher = Now
            Tick(f)
            Assert.Contains(CInt(f.nud_Stunden.Value), {vorher.Hour, Now.Hour})
            Assert.Equal({Now.Day, Now.Month, Now.Year Mod 100, CInt(Now.DayOfWeek)}, {CInt(f.nud_Tag.Value), CInt(f.nud_Monat.Value), CInt(f.nud_Jahr.Value), CInt(f.nud_Wochentag.Value)})
            Assert.Equal({"Sonntag", "Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag"}(Now.DayOfWeek), f.lbl_Wochentag_Name.Text)
        End Using
    End Sub

End Class
