' Manages the serial command frames for the main form. It builds outgoing frames from decimal text
' boxes and splits incoming frames into hex and decimal boxes. It also fires status queries and
' resets the interface when the port closes. Outgoing values go from the *_Dez_Out boxes into
' two-digit hex *_Hex_Out boxes, and status queries fill those boxes and then trigger the send
' button. Incoming text is cut at fixed character positions, and the eight parameter bytes are
' paired into four 16-bit results. Each routine that touches the port first needs
' SP_COM.COM_PORT_Check() to return 1, and when chk_Prot is ticked each converted frame is also
' written to a hex log and a decimal log.
Imports OBVATEC.Converter
Imports AudioLibrary
Imports System.Resources

Partial Public Class frm_Main

    ''' <summary>
    ''' Acts only if SP_COM reports the port open (1) and then reports the close as successful (1).
    ''' Otherwise nothing on the form changes, so the settings combos stay locked and the command
    ''' buttons stay enabled. On success the serial settings become editable again, the LED turns
    ''' red and the button caption goes back to the open action. Every command button is disabled,
    ''' and all received data and decoded fields are cleared so that no values from the last session
    ''' remain on screen.
    ''' </summary>
    Private Sub COM_PORT_Close()
        If SP_COM.COM_PORT_Check() = 1 Then             'Schnittstelle wurde geöffnet
            If SP_COM.COM_PORT_Close() = 1 Then
                cbo_COM.Enabled = True
                cbo_Baudrate.Enabled = True
                cbo_Databits.Enabled = True
                cbo_Paritaet.Enabled = True
                cbo_Stopbits.Enabled = True
                LED_COM.Ruben_Color = "Red"
                cmd_COM.Text = "COM-Port öffnen"
                cmd_Senden.Enabled = False
                cmd_RTC.Enabled = False
                cmd_MC_Check.Enabled = False
                cmd_Set_Adresse.Enabled = False
                cmd_Set_Baudrate.Enabled = False
                cmd_NW_Read.Enabled = False
                cmd_NW_Write.Enabled = False
                cmd_Reset.Enabled = False
                cmd_I2C_Speed.Enabled = False
                cmd_Port_Befehl.Enabled = False
                ' The impulse option is unticked here, so it starts off unticked after every
                ' successful close.
                chk_Impuls.Checked = False
                ' Both the shared receive buffer and its display are emptied, so a later session
                ' does not start with leftover text from this one.
                str_Receive = Nothing
                txt_Receive.Text = Nothing
                txt_Header_Hex_In.Text = Nothing
                txt_SVR_Hex_In.Text = Nothing
                txt_ADR_Hex_In.Text = Nothing
                txt_ART_Hex_In.Text = Nothing
                txt_SVR_Hex_In.Text = Nothing
                txt_P0_Hex_In.Text = Nothing
                txt_P1_Hex_In.Text = Nothing
                txt_P2_Hex_In.Text = Nothing
                txt_P3_Hex_In.Text = Nothing
                txt_P4_Hex_In.Text = Nothing
                txt_P5_Hex_In.Text = Nothing
                txt_P6_Hex_In.Text = Nothing
                txt_P7_Hex_In.Text = Nothing
                txt_RW_Hex_In.Text = Nothing
                txt_Header_Dez_In.Text = Nothing
                txt_SVR_Dez_In.Text = Nothing
                txt_ADR_Dez_In.Text = Nothing
                txt_ART_Dez_In.Text = Nothing
                txt_SVR_Dez_In.Text = Nothing
                txt_P0_Dez_In.Text = Nothing
                txt_P1_Dez_In.Text = Nothing
                txt_P2_Dez_In.Text = Nothing
                txt_P3_Dez_In.Text = Nothing
                txt_P4_Dez_In.Text = Nothing
                txt_P5_Dez_In.Text = Nothing
                txt_P6_Dez_In.Text = Nothing
                txt_P7_Dez_In.Text = Nothing
                txt_RW_Dez_In.Text = Nothing
                ' The four combined 16-bit results produced by Fn_Empfangsdaten_Umwandeln are
                ' cleared along with the raw fields.
                txt_Ergebnis_1.Text = Nothing
                txt_Ergebnis_2.Text = Nothing
                txt_Ergebnis_3.Text = Nothing
                txt_Ergebnis_4.Text = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the thirteen frame fields unchanged, in header, address, SVR, ART, P0 to P7, RW
    ''' order, to the protocol send routine. If the port check returns anything other than 1,
    ''' nothing is sent and no error is raised.
    ''' </summary>
    Private Sub Daten_Senden(ByVal str_Header As String, ByVal str_ADR As String, ByVal str_SVR As String, ByVal str_ART As String, ByVal str_PAR_0 As String, ByVal str_PAR_1 As String, ByVal str_PAR_2 As String, ByVal str_PAR_3 As String, ByVal str_PAR_4 As String, ByVal str_PAR_5 As String, ByVal str_PAR_6 As String, ByVal str_PAR_7 As String, ByVal str_RW As String)

        If SP_COM.COM_PORT_Check() = 1 Then
            SP_COM.SP_PROT_V4_MC_CMD_Send(str_Header, str_ADR, str_SVR, str_ART, str_PAR_0, str_PAR_1, str_PAR_2, str_PAR_3, str_PAR_4, str_PAR_5, str_PAR_6, str_PAR_7, str_RW)
        End If
    End Sub
    ''' <summary>
    ''' Converts the outgoing decimal boxes to hex and then writes a decimal rendering of that hex
    ''' back into the decimal boxes, so both columns show the same byte before sending. It reads
    ''' every *_Dez_Out box, so it must run after they are filled, as the status handler does before
    ''' clicking send. It has no port check and sends nothing itself.
    ''' </summary>
    Public Sub Fn_Sendedaten_Umwandeln()
        ' The header is a letter such as "S", not a number, so it is copied rather than converted.
        txt_Header_Hex_Out.Text = txt_Header_Dez_Out.Text
        ' Width 2 is requested for each field, the same two characters per field that
        ' Fn_Empfangsdaten_Umwandeln later cuts out of a received frame.
        txt_ADR_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_ADR_Dez_Out.Text, 2, False)
        txt_SVR_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_SVR_Dez_Out.Text, 2, False)
        txt_ART_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_Art_Dez_Out.Text, 2, False)
        txt_P0_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P0_Dez_Out.Text, 2, False)
        txt_P1_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P1_Dez_Out.Text, 2, False)
        txt_P2_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P2_Dez_Out.Text, 2, False)
        txt_P3_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P3_Dez_Out.Text, 2, False)
        txt_P4_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P4_Dez_Out.Text, 2, False)
        txt_P5_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P5_Dez_Out.Text, 2, False)
        txt_P6_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P6_Dez_Out.Text, 2, False)
        txt_P7_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_P7_Dez_Out.Text, 2, False)
        txt_RW_Hex_Out.Text = OBVATEC.Converter.Dez2Hex(txt_RW_Dez_Out.Text, 2, False)

        ' This second pass reads the freshly written hex boxes, so each decimal box ends up
        ' holding Hex2Dez's width-3 rendering of the hex value rather than the text as typed. For
        ' example, the status handler's ART entry "41" is replaced by the result of converting its
        ' hex form back.
        txt_ADR_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_ADR_Hex_Out.Text, 3)
        txt_SVR_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_SVR_Hex_Out.Text, 3)
        txt_Art_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_ART_Hex_Out.Text, 3)
        txt_P0_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P0_Hex_Out.Text, 3)
        txt_P1_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P1_Hex_Out.Text, 3)
        txt_P2_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P2_Hex_Out.Text, 3)
        txt_P3_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P3_Hex_Out.Text, 3)
        txt_P4_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P4_Hex_Out.Text, 3)
        txt_P5_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P5_Hex_Out.Text, 3)
        txt_P6_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P6_Hex_Out.Text, 3)
        txt_P7_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_P7_Hex_Out.Text, 3)
        txt_RW_Dez_Out.Text = OBVATEC.Converter.Hex2Dez(txt_RW_Hex_Out.Text, 3)

        ' Logging is opt-in. Each call writes one line into a LOG folder under the application
        ' directory: the current COM settings text, a space, then the thirteen fields separated by
        ' colons.
        If chk_Prot.Checked = True Then
            OBVATEC.Logfile.Write_Log(My.Application.Info.DirectoryPath & "\LOG", "System_Hex.log", sts_COM_Settings.Text & " " & txt_Header_Hex_Out.Text & ":" & txt_ADR_Hex_Out.Text & ":" & txt_SVR_Hex_Out.Text & ":" & txt_ART_Hex_Out.Text & ":" & txt_P0_Hex_Out.Text & ":" & txt_P1_Hex_Out.Text & ":" & txt_P2_Hex_Out.Text & ":" & txt_P3_Hex_Out.Text & ":" & txt_P4_Hex_Out.Text & ":" & txt_P5_Hex_Out.Text & ":" & txt_P6_Hex_Out.Text & ":" & txt_P7_Hex_Out.Text & ":" & txt_RW_Hex_Out.Text)
            ' The decimal column goes to its own file with the same field order, so each hex line
            ' has a matching decimal line.
            OBVATEC.Logfile.Write_Log(My.Application.Info.DirectoryPath & "\LOG", "System_Dez.log", sts_COM_Settings.Text & " " & txt_Header_Dez_Out.Text & ":" & txt_ADR_Dez_Out.Text & ":" & txt_SVR_Dez_Out.Text & ":" & txt_Art_Dez_Out.Text & ":" & txt_P0_Dez_Out.Text & ":" & txt_P1_Dez_Out.Text & ":" & txt_P2_Dez_Out.Text & ":" & txt_P3_Dez_Out.Text & ":" & txt_P4_Dez_Out.Text & ":" & txt_P5_Dez_Out.Text & ":" & txt_P6_Dez_Out.Text & ":" & txt_P7_Dez_Out.Text & ":" & txt_RW_Dez_Out.Text)

        End If
    End Sub
    ''' <summary>
    ''' Decodes one received frame laid out by absolute positions. A one-character header sits at
    ''' position 1, followed by twelve two-character hex fields starting at 3, 6, 9 and so on up to
    ''' 36, each followed by one separator, for 37 characters in all. The caller must pass the frame
    ''' starting at its header. The fields are shown, converted to decimal and optionally logged,
    ''' and the eight parameter bytes are combined into four 16-bit values.
    ''' </summary>
    Public Sub Fn_Empfangsdaten_Umwandeln(ByVal str_Convert As String)
        ' Mid is 1-based, and it returns an empty string when the start lies beyond the end of the
        ' text, so a truncated frame leaves the trailing boxes blank instead of failing here.
        txt_Header_Hex_In.Text = Mid(str_Convert, 1, 1)
        txt_ADR_Hex_In.Text = Mid(str_Convert, 3, 2)
        txt_SVR_Hex_In.Text = Mid(str_Convert, 6, 2)
        txt_ART_Hex_In.Text = Mid(str_Convert, 9, 2)
        txt_P0_Hex_In.Text = Mid(str_Convert, 12, 2)
        txt_P1_Hex_In.Text = Mid(str_Convert, 15, 2)
        txt_P2_Hex_In.Text = Mid(str_Convert, 18, 2)
        txt_P3_Hex_In.Text = Mid(str_Convert, 21, 2)
        txt_P4_Hex_In.Text = Mid(str_Convert, 24, 2)
        txt_P5_Hex_In.Text = Mid(str_Convert, 27, 2)
        txt_P6_Hex_In.Text = Mid(str_Convert, 30, 2)
        txt_P7_Hex_In.Text = Mid(str_Convert, 33, 2)
        ' RW occupies characters 36 and 37, the last field of the layout.
        txt_RW_Hex_In.Text = Mid(str_Convert, 36, 2)

        '###############################
        '##  Umrechnen von Hex nach Dez
        txt_Header_Dez_In.Text = txt_Header_Hex_In.Text
        ' Each two-character hex field becomes a decimal string with width 3, the same conversion
        ' the send side applies when it rewrites its decimal boxes.
        txt_ADR_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_ADR_Hex_In.Text, 3)
        txt_SVR_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_SVR_Hex_In.Text, 3)
        txt_ART_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_ART_Hex_In.Text, 3)
        txt_P0_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P0_Hex_In.Text, 3)
        txt_P1_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P1_Hex_In.Text, 3)
        txt_P2_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P2_Hex_In.Text, 3)
        txt_P3_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P3_Hex_In.Text, 3)
        txt_P4_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P4_Hex_In.Text, 3)
        txt_P5_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P5_Hex_In.Text, 3)
        txt_P6_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P6_Hex_In.Text, 3)
        txt_P7_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_P7_Hex_In.Text, 3)
        txt_RW_Dez_In.Text = OBVATEC.Converter.Hex2Dez(txt_RW_Hex_In.Text, 3)

        ' Uses the same two file names and line shape as the send side, so sent and received
        ' frames end up in the same logs.
        If chk_Prot.Checked = True Then
            OBVATEC.Logfile.Write_Log(My.Application.Info.DirectoryPath & "\LOG", "System_Hex.log", sts_COM_Settings.Text & " " & txt_Header_Hex_In.Text & ":" & txt_ADR_Hex_In.Text & ":" & txt_SVR_Hex_In.Text & ":" & txt_ART_Hex_In.Text & ":" & txt_P0_Hex_In.Text & ":" & txt_P1_Hex_In.Text & ":" & txt_P2_Hex_In.Text & ":" & txt_P3_Hex_In.Text & ":" & txt_P4_Hex_In.Text & ":" & txt_P5_Hex_In.Text & ":" & txt_P6_Hex_In.Text & ":" & txt_P7_Hex_In.Text & ":" & txt_RW_Hex_In.Text)
            OBVATEC.Logfile.Write_Log(My.Application.Info.DirectoryPath & "\LOG", "System_Dez.log", sts_COM_Settings.Text & " " & txt_Header_Dez_In.Text & ":" & txt_ADR_Dez_In.Text & ":" & txt_SVR_Dez_In.Text & ":" & txt_ART_Dez_In.Text & ":" & txt_P0_Dez_In.Text & ":" & txt_P1_Dez_In.Text & ":" & txt_P2_Dez_In.Text & ":" & txt_P3_Dez_In.Text & ":" & txt_P4_Dez_In.Text & ":" & txt_P5_Dez_In.Text & ":" & txt_P6_Dez_In.Text & ":" & txt_P7_Dez_In.Text & ":" & txt_RW_Dez_In.Text)
        End If

        ' P0, P2, P4 and P6 are the high bytes and P1, P3, P5 and P7 the low bytes of four 16-bit
        ' values. CLng throws InvalidCastException if a decimal box is empty or not numeric, as
        ' happens when the frame was too short.
        Dim P0 As Long = CLng(txt_P0_Dez_In.Text) << 8    'Left shift 8 Bits
        Dim P1 As Long = CLng(txt_P1_Dez_In.Text)
        Dim P2 As Long = CLng(txt_P2_Dez_In.Text) << 8    'Left shift 8 Bits
        Dim P3 As Long = CLng(txt_P3_Dez_In.Text)
        Dim P4 As Long = CLng(txt_P4_Dez_In.Text) << 8    'Left shift 8 Bits
        Dim P5 As Long = CLng(txt_P5_Dez_In.Text)
        Dim P6 As Long = CLng(txt_P6_Dez_In.Text) << 8    'Left shift 8 Bits
        ' Each pair is joined with a bitwise Or, which equals high*256+low as long as each box
        ' holds a byte from 0 to 255, as two hex digits give. For example, P0=1 and P1=44 give 256
        ' Or 44 = 300, shown as "00300". The "00000" format pads to five digits, which is enough
        ' for the largest value, 255*256+255 = 65535.
        Dim P7 As Long = CLng(txt_P7_Dez_In.Text)

        '##  Ergebnis für 1. Wert
        txt_Ergebnis_1.Text = (P0 Or P1).ToString("00000")    'Bit OR
        '##  Ergebnis für 2. Wert
        txt_Ergebnis_2.Text = (P2 Or P3).ToString("00000")    'Bit OR
        '##  Ergebnis für 3. Wert
        txt_Ergebnis_3.Text = (P4 Or P5).ToString("00000")    'Bit OR
        '##  Ergebnis für 4. Wert
        txt_Ergebnis_4.Text = (P6 Or P7).ToString("00000")    'Bit OR

    End Sub

    ''' <summary>
    ''' Sends one status query for the item picked in the combo, but only while the port reports
    ''' open; with the port closed a selection does nothing. Each case resets only its own label,
    ''' while cmd_MC_Check_Click resets all twelve at once. It then fills the outgoing decimal boxes
    ''' with header S, address and SVR from cbo_ADR and cbo_SVR, a query code in ART, eight zero
    ''' parameters and RW 001. Finally it clicks cmd_Senden from code.
    ''' </summary>
    Private Sub cbo_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Status.SelectedIndexChanged
        If SP_COM.COM_PORT_Check() = 1 Then
            ' Matching is on the visible item text, so an item whose text matches no case sends
            ' nothing.
            Select Case cbo_Status.Text
                Case "MC-Typ"
                    lbl_Microcontroller.Text = "Microcontroller Typ:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    ' 032 is this item's query code; the other cases differ only in this value and
                    ' the label they reset.
                    txt_Art_Dez_Out.Text = "032"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    ' PerformClick raises cmd_Senden's Click event directly on this thread, so the
                    ' query goes out through that button's handler before this method returns.
                    cmd_Senden.PerformClick()

                Case "Hardware Version"
                    lbl_Hardware.Text = "Hardware Version:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "033"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Taktfrequenz"
                    lbl_Taktfrequenz.Text = "Taktfrequenz:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "034"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Firmware Version"
                    lbl_Firmware.Text = "Firmware Version:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "035"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Protokoll Version"
                    lbl_Prot.Text = "Protokoll Version:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "036"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "RS-485 Adresse"
                    lbl_Adresse.Text = "RS-485 Adresse:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "037"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Bootloader Mode"
                    lbl_Bootloader.Text = "Bootloader Mode:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "038"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Debug Mode"
                    lbl_Debug_Mode.Text = "Debug-Mode:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "039"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()

                Case "Interface on Board"
                    lbl_Interface.Text = "Interface on Board:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "040"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()

                Case "Baudrate"
                    lbl_Baudrate.Text = "Baudrate:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    ' From here the codes are written without a leading zero and skip 42: Baudrate
                    ' uses 41, RTC-Baustein 43 and Temperatur-Baustein 44.
                    txt_Art_Dez_Out.Text = "41"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "RTC-Baustein"
                    lbl_RTC_Baustein.Text = "RTC-Baustein:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "43"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"

                    cmd_Senden.PerformClick()

                Case "Temperatur-Baustein"
                    lbl_Temperatur_Sensor.Text = "Temperatur-Baustein:"

                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "44"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()

            End Select
        End If

    End Sub
    ''' <summary>
    ''' Prepares a full information read without sending anything itself, and only while the port
    ''' reports open. It resets all twelve result labels to their bare captions and clears the
    ''' receive display, the receive buffer and the RTC and temperature reply labels. It then sets
    ''' int_MC_Infos.
    ''' </summary>
    Private Sub cmd_MC_Check_Click(sender As Object, e As EventArgs) Handles cmd_MC_Check.Click
        If SP_COM.COM_PORT_Check() = 1 Then
            lbl_Microcontroller.Text = "Microcontroller Typ:"
            lbl_Hardware.Text = "Hardware Version:"
            lbl_Taktfrequenz.Text = "Taktfrequenz:"
            lbl_Firmware.Text = "Firmware Version:"
            lbl_Prot.Text = "Protokoll Version:"
            lbl_Adresse.Text = "RS-485 Adresse:"
            lbl_Bootloader.Text = "Bootloader Mode:"
            lbl_Debug_Mode.Text = "Debug-Mode:"
            lbl_Interface.Text = "Interface on Board:"
            lbl_Baudrate.Text = "Baudrate:"
            lbl_Temperatur_Sensor.Text = "Temperatur-Baustein:"
            lbl_RTC_Baustein.Text = "RTC-Baustein:"

            txt_Receive.Text = Nothing
            str_Receive = Nothing
            txt_Receive.Text = Nothing
            ' The RTC and temperature reply labels are emptied completely, unlike the twelve
            ' caption labels above, which keep their captions.
            lbl_RTC_Receive.Text = Nothing
            lbl_Temperatur_Receive.Text = Nothing
            ' 32 is the same number the "MC-Typ" status query puts in the ART field.
            int_MC_Infos = 32

        End If
    End Sub
End Class
