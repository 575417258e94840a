' This partial part of the main form turns a received frame into on-screen values and edits the
' device's network settings. The frame arrives already split into text boxes: the type number in
' txt_ART_Dez_In and parameter bytes P0 to P5 as decimal and hex text. Fn_Empfangsdaten_Anzeigen
' dispatches on that type and writes into labels, instruments and the IP, subnet, router, gateway,
' DNS, server and port boxes. The read, load and save buttons work on those same boxes. The read
' and write buttons send nothing themselves; they only set txt_RW_Dez_Out and int_MC_Infos to 48
' after a successful COM port check. The port box is always derived from the high and low byte
' boxes by the conversion button.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO
Imports Microsoft.Win32
Imports OBVATEC
Imports System.Net.NetworkInformation
Imports System.Net

Partial Public Class frm_Main


    ''' <summary>
    ''' Each branch reads only the parameter boxes its frame type uses, taking the decimal boxes for
    ''' numbers and the hex boxes for MAC and clock values. Every info label is first reset to its
    ''' caption and then has the value appended, so a repeated frame replaces the old value instead
    ''' of adding to it.
    ''' </summary>
    Private Sub Fn_Empfangsdaten_Anzeigen()


        ' CInt throws if the type box is empty or not numeric. A type with no matching Case, such
        ' as 90, passes through without changing anything.
        Select Case CInt(txt_ART_Dez_In.Text)
            Case 32
                lbl_Microcontroller.Text = "Microcontroller Typ:"
                lbl_Microcontroller.Text = lbl_Microcontroller.Text & " " & OBVATEC.MC_Info.SPP_MC_Type(txt_P0_Dez_In.Text)
            Case 33
                lbl_Hardware.Text = "Hardware Version:"
                ' P1 goes through Chr, so it is treated as a character code; for example, P1 = 65
                ' is passed on as "A".
                lbl_Hardware.Text = lbl_Hardware.Text & " " & OBVATEC.MC_Info.SPP_Hardware_Version(txt_P0_Dez_In.Text, Chr(txt_P1_Dez_In.Text))
            Case 34
                lbl_Taktfrequenz.Text = "Taktfrequenz:"
                lbl_Taktfrequenz.Text = lbl_Taktfrequenz.Text & " " & OBVATEC.MC_Info.SPP_Hardware_Frequency(txt_P0_Dez_In.Text)
            Case 35
                lbl_Firmware.Text = "Firmware Version:"
                lbl_Firmware.Text = lbl_Firmware.Text & " " & OBVATEC.MC_Info.SPP_Software_Version(txt_P0_Dez_In.Text)
            Case 36
                lbl_Prot.Text = "Protokoll Version:"
                lbl_Prot.Text = lbl_Prot.Text & " " & OBVATEC.MC_Info.SPP_Prot_Version(txt_P0_Dez_In.Text)
            Case 37
                lbl_Adresse.Text = "RS-485 Adresse:"
                lbl_Adresse.Text = lbl_Adresse.Text & " " & txt_P0_Dez_In.Text
            Case 38
                lbl_Bootloader.Text = "Bootloader Mode:"
                lbl_Bootloader.Text = lbl_Bootloader.Text & " " & OBVATEC.MC_Info.SPP_Bootloader_Mode(txt_P0_Dez_In.Text)
            Case 39
                lbl_Debug_Mode.Text = "Debug-Mode:"
                lbl_Debug_Mode.Text = lbl_Debug_Mode.Text & " " & OBVATEC.MC_Info.SPP_Debug_Mode(txt_P0_Dez_In.Text)
            Case 40
                lbl_Interface.Text = "Interface on Board:"
                ' Unlike the other info calls, this one takes P1 first and P0 second.
                lbl_Interface.Text = lbl_Interface.Text & " " & OBVATEC.MC_Info.SPP_Interface_on_Board(txt_P1_Dez_In.Text, txt_P0_Dez_In.Text)
            Case 41
                lbl_Baudrate.Text = "Baudrate:"
                lbl_Baudrate.Text = lbl_Baudrate.Text & " " & OBVATEC.MC_Info.SPP_Baudrate(txt_P0_Dez_In.Text)
            Case 43
                lbl_RTC_Baustein.Text = "RTC-Baustein:"
                lbl_RTC_Baustein.Text = lbl_RTC_Baustein.Text & " " & OBVATEC.MC_Info.SPP_RTC_Typ(txt_P0_Dez_In.Text)
                ' Types 43 and 44 each fill two labels with the chip type: the info label and the
                ' label of the matching receive display.
                lbl_RTC_Receive.Text = "RTC-Baustein: " & OBVATEC.MC_Info.SPP_RTC_Typ(txt_P0_Dez_In.Text)
            Case 44
                lbl_Temperatur_Sensor.Text = "Temperatur-Baustein:"
                lbl_Temperatur_Sensor.Text = lbl_Temperatur_Sensor.Text & " " & OBVATEC.MC_Info.SPP_Temp_Typ(txt_P0_Dez_In.Text)
                lbl_Temperatur_Receive.Text = "Temperatur-Baustein: " & OBVATEC.MC_Info.SPP_Temp_Typ(txt_P0_Dez_In.Text)
            Case 48
                txt_IP0.Text = txt_P0_Dez_In.Text
                txt_IP1.Text = txt_P1_Dez_In.Text
                txt_IP2.Text = txt_P2_Dez_In.Text
                txt_IP3.Text = txt_P3_Dez_In.Text
            Case 49
                txt_SN0.Text = txt_P0_Dez_In.Text
                txt_SN1.Text = txt_P1_Dez_In.Text
                txt_SN2.Text = txt_P2_Dez_In.Text
                txt_SN3.Text = txt_P3_Dez_In.Text
            Case 50
                txt_ROU0.Text = txt_P0_Dez_In.Text
                txt_ROU1.Text = txt_P1_Dez_In.Text
                txt_ROU2.Text = txt_P2_Dez_In.Text
                txt_ROU3.Text = txt_P3_Dez_In.Text
            Case 51
                txt_GW0.Text = txt_P0_Dez_In.Text
                txt_GW1.Text = txt_P1_Dez_In.Text
                txt_GW2.Text = txt_P2_Dez_In.Text
                txt_GW3.Text = txt_P3_Dez_In.Text
            Case 52
                txt_DNS0.Text = txt_P0_Dez_In.Text
                txt_DNS1.Text = txt_P1_Dez_In.Text
                txt_DNS2.Text = txt_P2_Dez_In.Text
                txt_DNS3.Text = txt_P3_Dez_In.Text
            Case 53
                txt_SVR0.Text = txt_P0_Dez_In.Text
                txt_SVR1.Text = txt_P1_Dez_In.Text
                txt_SVR2.Text = txt_P2_Dez_In.Text
                txt_SVR3.Text = txt_P3_Dez_In.Text
            Case 54
                ' P0 is the high byte and P1 the low byte. The click recomputes txt_Port from
                ' them, so P0 = 1 and P1 = 187 show 1 * 256 + 187 = 443.
                txt_Port_High.Text = txt_P0_Dez_In.Text
                txt_Port_Low.Text = txt_P1_Dez_In.Text
                cmd_Port_Umrechen.PerformClick()
            Case 55
                ' The MAC is built from the hex boxes, so each of the six bytes is shown exactly
                ' as its hex text and joined with colons. The str_MAC fields belong to the form
                ' and keep the last MAC received after this call.
                str_MAC0 = txt_P0_Hex_In.Text
                str_MAC1 = txt_P1_Hex_In.Text
                str_MAC2 = txt_P2_Hex_In.Text
                str_MAC3 = txt_P3_Hex_In.Text
                str_MAC4 = txt_P4_Hex_In.Text
                str_MAC5 = txt_P5_Hex_In.Text
                lbl_MAC.Text = "MAC-Adresse:"
                lbl_MAC.Text = lbl_MAC.Text & " " & str_MAC0 & ":" & str_MAC1 & ":" & str_MAC2 & ":" & str_MAC3 & ":" & str_MAC4 & ":" & str_MAC5
            Case 64
                ' The temperature comes from P1, not P0. It is handed to the thermometer as text
                ' and converted implicitly, so non-numeric text throws.
                thm_MC.Value = txt_P1_Dez_In.Text
                lbl_Temperatur_Receive.Text = txt_P1_Dez_In.Text & " °C"
            Case 80
                ' The clock and date types read the hex boxes rather than the decimal ones and
                ' pass each through Converter.Hex2Dez with 2. The weekday type passes 1 instead.
                lbl_RTC_Receive.Text = "Uhrzeit: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2) & ":" & Converter.Hex2Dez(txt_P1_Hex_In.Text, 2) & ":" & Converter.Hex2Dez(txt_P2_Hex_In.Text, 2)
            Case 81
                ' The date is shown as P0.P1.P2, in the order the frame carries them.
                lbl_RTC_Receive.Text = "Datum: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2) & "." & Converter.Hex2Dez(txt_P1_Hex_In.Text, 2) & "." & Converter.Hex2Dez(txt_P2_Hex_In.Text, 2)
            Case 82
                lbl_RTC_Receive.Text = "Stunden: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 83
                lbl_RTC_Receive.Text = "Minuten: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 84
                lbl_RTC_Receive.Text = "Sekunden: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 85
                lbl_RTC_Receive.Text = "Tag: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 86
                lbl_RTC_Receive.Text = "Monat: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 87
                lbl_RTC_Receive.Text = "Jahr: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 2)
            Case 88
                ' The weekday name depends on the chip chosen in cbo_RTC_Typ, not on the chip type
                ' reported by frame 43.
                lbl_RTC_Receive.Text = "Wochentag: " & Converter.Hex2Dez(txt_P0_Hex_In.Text, 1) & ", " & RTC.RTC2Weekday(cbo_RTC_Typ.Text, Converter.Hex2Dez(txt_P0_Hex_In.Text, 1))
            Case 173
                ' Type 173 uses no P boxes; it takes its value from txt_Ergebnis_2 and the
                ' full-scale range from cbo_Register. Each instrument gets its range before its
                ' value, so the value is set against the range currently selected.
                lbl_Voltage.Text = Converter.ADC2Volt(txt_Ergebnis_2.Text, cbo_Register.Text, dbl_Spannung)
                lbl_Percent.Text = Converter.Dez2Percent(txt_Ergebnis_2.Text, cbo_Register.Text)
                prb_ADW.maximumValue = cbo_Register.Text
                ana_Zeigerinstrument_1.LevelMax = cbo_Register.Text
                ana_Zeigerinstrument_1.Level = CSng(txt_Ergebnis_2.Text)
                thm_ADW.Value = txt_Ergebnis_2.Text
                prb_ADW.AddValue(txt_Ergebnis_2.Text)
                Balkenanzeige1.Range = cbo_Register.Text
                Balkenanzeige1.Value = txt_Ergebnis_2.Text
                Segmentanzeige_Analog.Value = txt_Ergebnis_2.Text
            Case 221
                ' Type 221 shows the txt_Ergebnis_2 value on both the port display and the digital
                ' segment display.
                Portanzeige1.Value = txt_Ergebnis_2.Text
                Segmentanzeige_Digital.Value = txt_Ergebnis_2.Text
            ' Types 42, 45 to 47, 56 to 63 and 65 to 79 are matched but do nothing, which is the
            ' same outcome as an unlisted type.
            Case 42
            Case 45
            Case 46
            Case 47
            Case 56
            Case 57
            Case 58
            Case 59
            Case 60
            Case 61
            Case 62
            Case 63
            Case 65
            Case 66
            Case 67
            Case 68
            Case 69
            Case 70
            Case 71
            Case 72
            Case 73
            Case 74
            Case 75
            Case 76
            Case 77
            Case 78
            Case 79
        End Select
    End Sub

    Private Sub cmd_Ende_Click(sender As Object, e As EventArgs) Handles cmd_Ende.Click
        ' The COM port is closed before the application exits. Answering No leaves everything as
        ' it was.
        If MsgBox("Wollen Sie dieses Programm wirklich beenden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Programm beenden?") = MsgBoxResult.Yes Then
            COM_PORT_Close()
            Application.Exit()
        Else
        End If
    End Sub

    Private Sub cmd_Prot_Open_Click(sender As Object, e As EventArgs) Handles cmd_Prot_Open.Click

        ' The log path is fixed relative to the application folder. Process.Start hands the file
        ' to the shell, which opens it with whatever program is associated with .log files.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\LOG\System_Hex.log") Then
            Process.Start(My.Application.Info.DirectoryPath & "\LOG\System_Hex.log")
        Else
            MsgBox("Die Protokolldatei ist nicht vorhanden.", MsgBoxStyle.Exclamation, "Fehler")
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens unless COM_PORT_Check returns 1. The boxes are cleared so that values shown
    ''' afterwards come from new replies of types 48 to 55, not from earlier data. The MAC label
    ''' goes back to its bare caption.
    ''' </summary>
    Private Sub cmd_NW_Read_Click(sender As Object, e As EventArgs) Handles cmd_NW_Read.Click
        If (SP_COM.COM_PORT_Check() = 1) Then
            txt_IP0.Text = Nothing
            txt_IP1.Text = Nothing
            txt_IP2.Text = Nothing
            txt_IP3.Text = Nothing
            txt_SN0.Text = Nothing
            txt_SN1.Text = Nothing
            txt_SN2.Text = Nothing
            txt_SN3.Text = Nothing
            txt_ROU0.Text = Nothing
            txt_ROU1.Text = Nothing
            txt_ROU2.Text = Nothing
            txt_ROU3.Text = Nothing
            txt_GW0.Text = Nothing
            txt_GW1.Text = Nothing
            txt_GW2.Text = Nothing
            txt_GW3.Text = Nothing
            txt_DNS0.Text = Nothing
            txt_DNS1.Text = Nothing
            txt_DNS2.Text = Nothing
            txt_DNS3.Text = Nothing
            txt_ROU0.Text = Nothing
            txt_ROU1.Text = Nothing
            txt_ROU2.Text = Nothing
            txt_ROU3.Text = Nothing
            txt_SVR0.Text = Nothing
            txt_SVR1.Text = Nothing
            txt_SVR2.Text = Nothing
            txt_SVR3.Text = Nothing
            txt_Port.Text = Nothing
            txt_Port_High.Text = Nothing
            txt_Port_Low.Text = Nothing
            lbl_MAC.Text = "MAC-Adresse:"
            ' The code "001" here versus "000" in the write handler is what separates a read
            ' request from a write request. Both set int_MC_Infos to 48, the first network type
            ' that Fn_Empfangsdaten_Anzeigen handles.
            txt_RW_Dez_Out.Text = "001"
            int_MC_Infos = 48
        Else
        End If
    End Sub

    Private Sub cmd_NW_Write_Click(sender As Object, e As EventArgs) Handles cmd_NW_Write.Click
        ' Unlike reading, writing leaves the boxes filled, so their current contents are what
        ' remain for the write.
        If (SP_COM.COM_PORT_Check() = 1) Then
            txt_RW_Dez_Out.Text = "000"
            int_MC_Infos = 48
        Else
        End If
    End Sub

    Private Sub cmd_Laden_Click(sender As Object, e As EventArgs) Handles cmd_Laden.Click
        Using openfiledialog1 As New OpenFileDialog()
            With openfiledialog1
                .Title = "Netzwerk Konfiguration öffnen"
                .Filter = "Config-Datei (*.cfg)|*.cfg;"
                .InitialDirectory = My.Application.Info.DirectoryPath
            End With
            If openfiledialog1.ShowDialog() = DialogResult.OK Then
                ' cfgini is created with the chosen file name, and the values are then read
                ' through INI_Datei's shared Wert_Lesen rather than through that instance. The
                ' sections and keys match exactly those written by cmd_Speichern_Click.
                Dim cfgini As New INI_Datei(openfiledialog1.FileName)
                txt_IP0.Text = INI_Datei.Wert_Lesen("IP", "0", "", 1024)
                txt_IP1.Text = INI_Datei.Wert_Lesen("IP", "1", "", 1024)
                txt_IP2.Text = INI_Datei.Wert_Lesen("IP", "2", "", 1024)
                txt_IP3.Text = INI_Datei.Wert_Lesen("IP", "3", "", 1024)
                txt_SN0.Text = INI_Datei.Wert_Lesen("Subnet", "0", "", 1024)
                txt_SN1.Text = INI_Datei.Wert_Lesen("Subnet", "1", "", 1024)
                txt_SN2.Text = INI_Datei.Wert_Lesen("Subnet", "2", "", 1024)
                txt_SN3.Text = INI_Datei.Wert_Lesen("Subnet", "3", "", 1024)
                txt_ROU0.Text = INI_Datei.Wert_Lesen("Router", "0", "", 1024)
                txt_ROU1.Text = INI_Datei.Wert_Lesen("Router", "1", "", 1024)
                txt_ROU2.Text = INI_Datei.Wert_Lesen("Router", "2", "", 1024)
                txt_ROU3.Text = INI_Datei.Wert_Lesen("Router", "3", "", 1024)
                txt_GW0.Text = INI_Datei.Wert_Lesen("Gateway", "0", "", 1024)
                txt_GW1.Text = INI_Datei.Wert_Lesen("Gateway", "1", "", 1024)
                txt_GW2.Text = INI_Datei.Wert_Lesen("Gateway", "2", "", 1024)
                txt_GW3.Text = INI_Datei.Wert_Lesen("Gateway", "3", "", 1024)
                txt_DNS0.Text = INI_Datei.Wert_Lesen("DNS", "0", "", 1024)
                txt_DNS1.Text = INI_Datei.Wert_Lesen("DNS", "1", "", 1024)
                txt_DNS2.Text = INI_Datei.Wert_Lesen("DNS", "2", "", 1024)
                txt_DNS3.Text = INI_Datei.Wert_Lesen("DNS", "3", "", 1024)
                txt_SVR0.Text = INI_Datei.Wert_Lesen("Server", "0", "", 1024)
                txt_SVR1.Text = INI_Datei.Wert_Lesen("Server", "1", "", 1024)
                txt_SVR2.Text = INI_Datei.Wert_Lesen("Server", "2", "", 1024)
                txt_SVR3.Text = INI_Datei.Wert_Lesen("Server", "3", "", 1024)
                ' The port is stored as separate low (L) and high (H) keys; the combined port is
                ' not stored and is recomputed after loading.
                txt_Port_Low.Text = INI_Datei.Wert_Lesen("Port", "L", "", 1024)
                txt_Port_High.Text = INI_Datei.Wert_Lesen("Port", "H", "", 1024)
            End If
            Application.DoEvents()
        End Using
        ' This runs even when the dialog is cancelled. In that case it recomputes the port from
        ' the boxes as they already are, so the displayed port stays consistent.
        cmd_Port_Umrechen.PerformClick()
    End Sub

    Private Sub cmd_Speichern_Click(sender As Object, e As EventArgs) Handles cmd_Speichern.Click
        Using savefiledialog1 As New SaveFileDialog()
            With savefiledialog1
                .Title = "Netzwerk Konfiguration speichern"
                .Filter = "Config-Datei (*.cfg)|*.cfg;"
                .InitialDirectory = My.Application.Info.DirectoryPath
            End With
            If savefiledialog1.ShowDialog() = DialogResult.OK Then
                ' Box texts are written unchecked, so empty or non-numeric entries are saved as
                ' they are and come back unchanged on load.
                Dim cfgini As New INI_Datei(savefiledialog1.FileName)
                INI_Datei.Wert_Schreiben("IP", "0", txt_IP0.Text)
                INI_Datei.Wert_Schreiben("IP", "1", txt_IP1.Text)
                INI_Datei.Wert_Schreiben("IP", "2", txt_IP2.Text)
                INI_Datei.Wert_Schreiben("IP", "3", txt_IP3.Text)
                INI_Datei.Wert_Schreiben("Subnet", "0", txt_SN0.Text)
                INI_Datei.Wert_Schreiben("Subnet", "1", txt_SN1.Text)
                INI_Datei.Wert_Schreiben("Subnet", "2", txt_SN2.Text)
                INI_Datei.Wert_Schreiben("Subnet", "3", txt_SN3.Text)
                INI_Datei.Wert_Schreiben("Router", "0", txt_ROU0.Text)
                INI_Datei.Wert_Schreiben("Router", "1", txt_ROU1.Text)
                INI_Datei.Wert_Schreiben("Router", "2", txt_ROU2.Text)
                INI_Datei.Wert_Schreiben("Router", "3", txt_ROU3.Text)
                INI_Datei.Wert_Schreiben("Gateway", "0", txt_GW0.Text)
                INI_Datei.Wert_Schreiben("Gateway", "1", txt_GW1.Text)
                INI_Datei.Wert_Schreiben("Gateway", "2", txt_GW2.Text)
                INI_Datei.Wert_Schreiben("Gateway", "3", txt_GW3.Text)
                INI_Datei.Wert_Schreiben("DNS", "0", txt_DNS0.Text)
                INI_Datei.Wert_Schreiben("DNS", "1", txt_DNS1.Text)
                INI_Datei.Wert_Schreiben("DNS", "2", txt_DNS2.Text)
                INI_Datei.Wert_Schreiben("DNS", "3", txt_DNS3.Text)
                INI_Datei.Wert_Schreiben("Server", "0", txt_SVR0.Text)
                INI_Datei.Wert_Schreiben("Server", "1", txt_SVR1.Text)
                INI_Datei.Wert_Schreiben("Server", "2", txt_SVR2.Text)
                INI_Datei.Wert_Schreiben("Server", "3", txt_SVR3.Text)
                INI_Datei.Wert_Schreiben("Port", "L", txt_Port_Low.Text)
                INI_Datei.Wert_Schreiben("Port", "H", txt_Port_High.Text)
            End If
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so "12a" counts as 12. CInt then rounds fractions, so
    ''' "3.7" becomes 4. There is no upper limit: a high byte of 256 with a low byte of 0 gives
    ''' 65536.
    ''' </summary>
    Private Sub cmd_Port_Umrechen_Click(sender As Object, e As EventArgs) Handles cmd_Port_Umrechen.Click
        ' The high byte is shifted left by 8 and added to the low byte. For example, High 31 and
        ' Low 144 give 31 * 256 + 144 = 8080. An empty box, as before any read or load, counts
        ' as 0.
        txt_Port.Text = (CInt(Val(txt_Port_High.Text)) << 8) + CInt(Val(txt_Port_Low.Text))
    End Sub

End Class
