Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports SPP_V4

''' <summary>
''' One test per job 2-14 of frm_Main, through the form as the program joins it. The port can't
''' open here, so port jobs are followed up to the frame fields and from a reply line on.
''' </summary>
<Collection("frm_Main")>
Public Class frm_MainJobsTests

    ' Job 2: each port setting combo updates the status line.
    <Fact>
    Public Sub Job02_Porteinstellungen_InDerStatuszeile()
        Using f = Starten()
            For Each cbo In {f.cbo_Baudrate, f.cbo_Databits, f.cbo_Paritaet, f.cbo_Stopbits}
                cbo.SelectedIndex = If(cbo.SelectedIndex = 0, cbo.Items.Count - 1, 0)
                Assert.Equal(String.Join(",", f.cbo_COM.Text, f.cbo_Baudrate.Text, f.cbo_Databits.Text, f.cbo_Paritaet.Text, f.cbo_Stopbits.Text), f.sts_COM_Settings.Text)
            Next
        End Using
    End Sub

    ' Job 4: the Dez fields become hex and back; with Protokoll both directions go to the two logs.
    <Fact>
    Public Sub Job04_Senden_WandeltUndProtokolliert()
        Using f = Starten()
            ' Load read My.Application.Info first, so this is the program's own folder.
            Dim ordner = Path.Combine(SPP_V4.My.MyProject.Application.Info.DirectoryPath, "LOG")
            f.chk_Prot.Checked = True
            f.txt_ADR_Dez_Out.Text = "41" : f.txt_SVR_Dez_Out.Text = "1" : f.txt_Art_Dez_Out.Text = "221"
            f.txt_P0_Dez_Out.Text = "1" : f.txt_P3_Dez_Out.Text = "5" : f.txt_RW_Dez_Out.Text = "0"
            f.Fn_Sendedaten_Umwandeln()
            Assert.Equal("S:29:01:DD:01:00:00:05:00:00:00:00:00", String.Join(":", f.txt_Header_Hex_Out.Text, f.txt_ADR_Hex_Out.Text, f.txt_SVR_Hex_Out.Text, f.txt_ART_Hex_Out.Text, f.txt_P0_Hex_Out.Text, f.txt_P1_Hex_Out.Text, f.txt_P2_Hex_Out.Text, f.txt_P3_Hex_Out.Text, f.txt_P4_Hex_Out.Text, f.txt_P5_Hex_Out.Text, f.txt_P6_Hex_Out.Text, f.txt_P7_Hex_Out.Text, f.txt_RW_Hex_Out.Text))
            Assert.Equal({"041", "001", "221", "001", "005", "000"}, {f.txt_ADR_Dez_Out.Text, f.txt_SVR_Dez_Out.Text, f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Assert.EndsWith(f.sts_COM_Settings.Text & " S:29:01:DD:01:00:00:05:00:00:00:00:00", File.ReadAllLines(Path.Combine(ordner, "System_Hex.log")).Last())
            Assert.EndsWith(" S:041:001:221:001:000:000:005:000:000:000:000:000", File.ReadAllLines(Path.Combine(ordner, "System_Dez.log")).Last())
            Antwort(f, "R:00:01:DD:01:00:00:05:00:00:00:00:01")
            Assert.EndsWith(" R:00:01:DD:01:00:00:05:00:00:00:00:01", File.ReadAllLines(Path.Combine(ordner, "System_Hex.log")).Last())
            Assert.EndsWith(" R:000:001:221:001:000:000:005:000:000:000:000:001", File.ReadAllLines(Path.Combine(ordner, "System_Dez.log")).Last())
        End Using
    End Sub

    ' Job 5: a reply line is split into hex and Dez In, the results are built, its type updates the screen.
    <Fact>
    Public Sub Job05_Antwort_WirdZerlegtUndAngezeigt()
        Using f = Starten()
            Antwort(f, "R:00:01:20:01:00:00:00:00:00:00:00:01")
            Assert.Equal("R:00:01:20:01:00:00:00:00:00:00:00:01", f.txt_Receive.Text)
            Assert.Equal({"R", "20", "01", "01"}, {f.txt_Header_Hex_In.Text, f.txt_ART_Hex_In.Text, f.txt_P0_Hex_In.Text, f.txt_RW_Hex_In.Text})
            Assert.Equal({"032", "001", "001"}, {f.txt_ART_Dez_In.Text, f.txt_P0_Dez_In.Text, f.txt_RW_Dez_In.Text})
            Assert.Equal("00256", f.txt_Ergebnis_1.Text)
            Assert.Equal("Microcontroller Typ: PIC18F97J60", f.lbl_Microcontroller.Text)
        End Using
    End Sub

    ' Job 6: the MC-Check sequence sends one query per tick, 32 to 41, then 43 and 44, and stops.
    <Fact>
    Public Sub Job06_MCCheck_FragtJeTickEinenTypAb()
        Using f = Starten()
            SetzeSchritt(f, 32)
            Dim arten As New List(Of String)
            Do
                Tick(f)
                arten.Add(f.txt_Art_Dez_Out.Text & "/" & f.txt_P0_Dez_Out.Text & "/" & f.txt_RW_Dez_Out.Text)
            Loop Until Schritt(f) = 0 OrElse arten.Count > 20
            Assert.Equal({32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 43, 44}.Select(Function(a) a & "/000/001"), arten)
        End Using
    End Sub

    ' Job 7: reset (enabled once the port is open) fills the type 255 frame.
    <Fact>
    Public Sub Job07_Reset_FuelltRahmen255()
        Using f = Starten()
            f.cmd_Reset.Enabled = True
            Klick(f.cmd_Reset)
            Assert.Equal({"S", f.cbo_ADR.Text, "255", "0", "0", "0"}, {f.txt_Header_Dez_Out.Text, f.txt_ADR_Dez_Out.Text, f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P7_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
        End Using
    End Sub

    ' Job 8: outputs toggle their colour and bit; the type 221 frame goes out on the next tick;
    ' reading sends 000 in P3; a reply shows in the port and digital segment display.
    <Fact>
    Public Sub Job08_Ausgaenge_Rahmen221_UndAnzeige()
        Using f = Starten()
            Zeige(f.cbo_Digital)
            f.cbo_Digital.Text = "PORTB"
            f.cbo_RW_Digital.Text = "Schreiben"
            Klick(f.cmd_Ausgang_1)
            Klick(f.cmd_Ausgang_3)
            Assert.Equal({Color.Lime, Color.Red, Color.Lime}, {f.cmd_Ausgang_1.BackColor, f.cmd_Ausgang_2.BackColor, f.cmd_Ausgang_3.BackColor})
            Assert.Equal({"221", "1", "5", "000"}, {f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Assert.Equal(221, Schritt(f))
            Tick(f)
            Assert.Equal(0, Schritt(f))
            f.cbo_RW_Digital.Text = "Lesen"
            Assert.Equal({"221", "1", "000", "001"}, {f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Antwort(f, "R:00:01:DD:01:00:00:05:00:00:00:00:01")
            Assert.Equal(5, CInt(f.Portanzeige1.Value))
            Assert.Equal(5, CInt(f.Segmentanzeige_Digital.Value))
        End Using
    End Sub

    ' Job 9: range, voltage and hold set the scale; a type 173 reply fills every analog display.
    <Fact>
    Public Sub Job09_Analog_SkalaUndAnzeigen()
        Using f = Starten()
            Zeige(f.cbo_Register)
            f.cbo_Spannung.Text = "5.0 Volt"
            f.cbo_Register.Text = "1023"
            f.chk_Hold_ADW.Checked = True
            Assert.Equal({1100, 110}, {CInt(f.thm_ADW.Max), CInt(f.thm_ADW.Interval)})
            Assert.True(f.thm_ADW.StoreMax)
            Antwort(f, "R:00:01:AD:00:00:02:00:00:00:00:00:01")
            Assert.Equal("2.50 Volt", f.lbl_Voltage.Text)
            Assert.Equal("50.05 %", f.lbl_Percent.Text)
            Assert.Equal({512.0, 512.0, 512.0, 512.0}, {CDbl(f.thm_ADW.Value), CDbl(f.ana_Zeigerinstrument_1.Level), CDbl(f.Balkenanzeige1.Value), CDbl(f.Segmentanzeige_Analog.Value)})
            Assert.Equal({1023.0, 1023.0, 1023.0}, {CDbl(f.prb_ADW.maximumValue), CDbl(f.ana_Zeigerinstrument_1.LevelMax), CDbl(f.Balkenanzeige1.Range)})
            SetzeSchritt(f, 173)
            Tick(f)
            Assert.Equal(0, Schritt(f))
        End Using
    End Sub

    ' Job 10: the RTC button writes time, then date, on two ticks.
    <Fact>
    Public Sub Job10_RTC_SchreibtUhrzeitDannDatum()
        Using f = Starten()
            f.cbo_RTC_Typ.Text = "DS1337"
            f.chk_Uhrzeit.Checked = False
            f.nud_Stunden.Value = 7 : f.nud_Minuten.Value = 5 : f.nud_Sekunden.Value = 30
            f.nud_Tag.Value = 16 : f.nud_Monat.Value = 12 : f.nud_Jahr.Value = 26 : f.nud_Wochentag.Value = 4
            f.cmd_RTC.Enabled = True
            Klick(f.cmd_RTC)
            Assert.Equal("Mittwoch", f.lbl_Wochentag_Name.Text)
            Tick(f)
            Assert.Equal({"80", "7", "5", "30", "000", "000"}, {f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P1_Dez_Out.Text, f.txt_P2_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Tick(f)
            Assert.Equal({"81", "16", "12", "26", "4", "000"}, {f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P1_Dez_Out.Text, f.txt_P2_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_RW_Dez_Out.Text})
            Assert.Equal(0, Schritt(f))
        End Using
    End Sub

    ' Job 11: a type 64 reply fills the thermometer and the temperature label.
    <Fact>
    Public Sub Job11_Temperatur_Antwort64()
        Using f = Starten()
            Antwort(f, "R:00:01:40:03:17:00:00:00:00:00:00:01")
            Assert.Equal(23, CInt(f.thm_MC.Value))
            Assert.Equal("023 °C", f.lbl_Temperatur_Receive.Text)
        End Using
    End Sub

    ' Job 12: writing the network settings sends IP ... port (high, low) on ticks 48-54, then 55.
    <Fact>
    Public Sub Job12_Netzwerk_SchreibenSchrittFuerSchritt()
        Using f = Starten()
            Dim gruppen = {({f.txt_IP0, f.txt_IP1, f.txt_IP3}), ({f.txt_SN0, f.txt_SN1, f.txt_SN3}), ({f.txt_ROU0, f.txt_ROU1, f.txt_ROU3}), ({f.txt_GW0, f.txt_GW1, f.txt_GW3}), ({f.txt_DNS0, f.txt_DNS1, f.txt_DNS3}), ({f.txt_SVR0, f.txt_SVR1, f.txt_SVR3})}
            For i As Integer = 0 To 5
                gruppen(i)(0).Text = CStr(i + 1) : gruppen(i)(1).Text = CStr(i + 21) : gruppen(i)(2).Text = CStr(i + 11)
            Next
            f.txt_Port_High.Text = "31" : f.txt_Port_Low.Text = "144"
            f.txt_RW_Dez_Out.Text = "000"
            SetzeSchritt(f, 48)
            Dim gesendet As New List(Of String)
            For i As Integer = 1 To 8
                Tick(f)
                gesendet.Add(String.Join("/", f.txt_Art_Dez_Out.Text, f.txt_P0_Dez_Out.Text, f.txt_P1_Dez_Out.Text, f.txt_P3_Dez_Out.Text, f.txt_P4_Dez_Out.Text, f.txt_RW_Dez_Out.Text))
            Next
            Assert.Equal({"48/1/21/11/000/000", "49/2/22/12/000/000", "50/3/23/13/000/000", "51/4/24/14/000/000", "52/5/25/15/000/000", "53/6/26/16/000/000", "54/31/144/000/000/000", "55/000/000/000/000/001"}, gesendet)
            Assert.Equal(56, Schritt(f))
        End Using
    End Sub

    ' Job 13: Impuls resends on every tick and locks interval, ADR and SVR until it is cleared.
    <Fact>
    Public Sub Job13_Impuls_SendetUndSperrt()
        Using f = Starten()
            f.cbo_Interval.SelectedIndex = f.cbo_Interval.Items.Count - 1
            Assert.Equal(CInt(f.cbo_Interval.Text), f.tmr_Uhrzeit.Interval)
            f.cmd_Senden.Enabled = True
            f.txt_Receive.Text = "alt"
            f.chk_Impuls.Checked = True
            Zeige(f.cmd_Senden)
            Tick(f)
            Assert.Equal("", f.txt_Receive.Text)
            Assert.Equal({False, False, False}, {f.cbo_Interval.Enabled, f.cbo_ADR.Enabled, f.cbo_SVR.Enabled})
            f.chk_Impuls.Checked = False
            Tick(f)
            Assert.Equal({True, True, True}, {f.cbo_Interval.Enabled, f.cbo_ADR.Enabled, f.cbo_SVR.Enabled})
        End Using
    End Sub

    ' Job 14: Help and Program info open as dialogs from the menu.
    <Fact>
    Public Sub Job14_HilfeUndInfo_OeffnenAlsDialog()
        Using f = Starten()
            Dim gesehen As New List(Of String)
            Using DialogBedienen(Nothing, gesehen)
                f.mnu_Hilfe.PerformClick()
                f.mnu_Programminfo.PerformClick()
            End Using
            Assert.Equal({"frm_Hilfe", "frm_Info"}, gesehen.Select(Function(s) s.Split(":"c)(0)))
        End Using
    End Sub

End Class
