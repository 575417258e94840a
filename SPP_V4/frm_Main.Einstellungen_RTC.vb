' Builds command frames for a board reached over a serial port from the settings page, and sends
' them. Each handler fills the same set of output text boxes: a fixed "S" header, the target from
' cbo_ADR and cbo_SVR, an Art code, eight parameters P0 to P7 and an RW value. It then raises
' cmd_Senden's Click to transmit them. The text boxes are therefore the state all handlers share,
' and the last handler to run decides what is sent. Apart from the reset, a frame is sent only
' when SP_COM.COM_PORT_Check returns 1, and the RTC handlers also keep a weekday label in step
' with the chosen RTC type and weekday number.
Imports System.IO.Ports
Imports OBVATEC
Partial Public Class frm_Main

    ''' <summary>
    ''' Sends Art 255 with every parameter and RW at zero to the board picked in cbo_ADR and
    ''' cbo_SVR. Unlike the other senders it does not call SP_COM.COM_PORT_Check first, so it goes
    ''' straight to cmd_Senden whatever that check would return.
    ''' </summary>
    Private Sub cmd_Reset_Click(sender As Object, e As EventArgs) Handles cmd_Reset.Click
        txt_Header_Dez_Out.Text = "S"
        txt_ADR_Dez_Out.Text = cbo_ADR.Text
        txt_SVR_Dez_Out.Text = cbo_SVR.Text
        txt_Art_Dez_Out.Text = "255"
        txt_P0_Dez_Out.Text = "0"
        txt_P1_Dez_Out.Text = "0"
        txt_P2_Dez_Out.Text = "0"
        txt_P3_Dez_Out.Text = "0"
        txt_P4_Dez_Out.Text = "0"
        txt_P5_Dez_Out.Text = "0"
        txt_P6_Dez_Out.Text = "0"
        txt_P7_Dez_Out.Text = "0"
        txt_RW_Dez_Out.Text = "0"
        ' PerformClick runs cmd_Senden's Click handler at once, so every field has to be set above
        ' it. A WinForms button raises Click this way only while it is enabled and visible.
        cmd_Senden.PerformClick()
    End Sub

    ''' <summary>
    ''' Sends Art 37 with the new address from cbo_Set_Adresse in P0. The target fields still take
    ''' cbo_ADR, so the frame goes to the current address and carries the new one as data.
    ''' </summary>
    Private Sub cmd_Set_Adresse_Click(sender As Object, e As EventArgs) Handles cmd_Set_Adresse.Click
        ' Any result other than 1 leaves the label and every output field untouched and sends
        ' nothing.
        If SP_COM.COM_PORT_Check() = 1 Then
            ' Puts the label back to its plain caption each time a send starts, replacing whatever
            ' text it held before.
            lbl_Adresse.Text = "RS-485 Adresse:"
            txt_Header_Dez_Out.Text = "S"
            txt_ADR_Dez_Out.Text = cbo_ADR.Text
            txt_SVR_Dez_Out.Text = cbo_SVR.Text
            txt_Art_Dez_Out.Text = "37"
            ' The combo box text is copied as it stands, with no range or format check, so an
            ' edited or empty entry is sent unchanged.
            txt_P0_Dez_Out.Text = cbo_Set_Adresse.Text
            txt_P1_Dez_Out.Text = "0"
            txt_P2_Dez_Out.Text = "0"
            txt_P3_Dez_Out.Text = "0"
            txt_P4_Dez_Out.Text = "0"
            txt_P5_Dez_Out.Text = "0"
            txt_P6_Dez_Out.Text = "0"
            txt_P7_Dez_Out.Text = "0"
            txt_RW_Dez_Out.Text = "0"
            cmd_Senden.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Art 41 and RW 0. P0 carries the new baud rate as the board's code, 0 to 3 for 9600 to
    ''' 115200, the position in cbo_Set_Baudrate.
    ''' </summary>
    Private Sub cmd_Set_Baudrate_Click(sender As Object, e As EventArgs) Handles cmd_Set_Baudrate.Click
        ' Only the label caption and the frame are set here; no local port setting is changed by
        ' this handler.
        If SP_COM.COM_PORT_Check() = 1 Then
            lbl_Baudrate.Text = "Baudrate:"
            txt_Header_Dez_Out.Text = "S"
            txt_ADR_Dez_Out.Text = cbo_ADR.Text
            txt_SVR_Dez_Out.Text = cbo_SVR.Text
            txt_Art_Dez_Out.Text = "41"
            ' SelectedIndex is an Integer converted to text here. With nothing selected it is -1,
            ' so P0 becomes "-1". Because the code is the list position, the order of entries in
            ' cbo_Set_Baudrate must match the board's codes, and inserting an entry shifts every
            ' later code.
            txt_P0_Dez_Out.Text = cbo_Set_Baudrate.SelectedIndex
            txt_P1_Dez_Out.Text = "0"
            txt_P2_Dez_Out.Text = "0"
            txt_P3_Dez_Out.Text = "0"
            txt_P4_Dez_Out.Text = "0"
            txt_P5_Dez_Out.Text = "0"
            txt_P6_Dez_Out.Text = "0"
            txt_P7_Dez_Out.Text = "0"
            txt_RW_Dez_Out.Text = "0"
            cmd_Senden.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Art 42 and RW 0. P0 carries the new bus speed as the board's code, kHz / 100: 1 for
    ''' 100 KHz, 4 for 400 KHz.
    ''' </summary>
    Private Sub cmd_I2C_Speed_Click(sender As Object, e As EventArgs) Handles cmd_I2C_Speed.Click
        ' Same guard and frame layout as the other setters; only the Art code and P0 differ.
        If SP_COM.COM_PORT_Check() = 1 Then
            lbl_Interface.Text = "Interface on Board:"
            txt_Header_Dez_Out.Text = "S"
            txt_ADR_Dez_Out.Text = cbo_ADR.Text
            txt_SVR_Dez_Out.Text = cbo_SVR.Text
            txt_Art_Dez_Out.Text = "42"

            ' Val reads the leading number of the combo text and ignores the rest, so "400 KHz"
            ' gives 400 and P0 becomes "4"; text with no leading digit gives 0. The quotient is a
            ' Double, so a speed that is not a multiple of 100, such as 250, would put "2.5" into
            ' P0.
            txt_P0_Dez_Out.Text = Val(cbo_I2C_Speed.Text) / 100
            txt_P1_Dez_Out.Text = "0"
            txt_P2_Dez_Out.Text = "0"
            txt_P3_Dez_Out.Text = "0"
            txt_P4_Dez_Out.Text = "0"
            txt_P5_Dez_Out.Text = "0"
            txt_P6_Dez_Out.Text = "0"
            txt_P7_Dez_Out.Text = "0"
            txt_RW_Dez_Out.Text = "0"
            cmd_Senden.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the weekday label and sets int_MC_Infos to 80, the same number sent as Art by the
    ''' time commands below. Nothing is transmitted from this handler.
    ''' </summary>
    Private Sub cmd_RTC_Click(sender As Object, e As EventArgs) Handles cmd_RTC.Click
        Call Fn_Wochentag_aktualisieren()
        int_MC_Infos = 80
    End Sub

    ''' <summary>
    ''' The label depends on the RTC type as well as on the number, so changing the type alone has
    ''' to refresh it.
    ''' </summary>
    Private Sub cbo_RTC_Typ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_RTC_Typ.SelectedIndexChanged
        Call Fn_Wochentag_aktualisieren()
    End Sub

    ''' <summary>
    ''' Keeps the label in step while the weekday number is changed, before any write is sent.
    ''' </summary>
    Private Sub nud_Wochentag_ValueChanged(sender As Object, e As EventArgs) Handles nud_Wochentag.ValueChanged
        Call Fn_Wochentag_aktualisieren()
    End Sub

    ''' <summary>
    ''' Each entry of cbo_RTC acts as a command: choosing it fills the frame and sends at once.
    ''' SelectedIndexChanged fires only when the selection actually changes, so picking the same
    ''' entry again sends nothing until another entry has been chosen in between.
    ''' </summary>
    Private Sub cbo_RTC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_RTC.SelectedIndexChanged
        ' Runs before the port check, so the label updates even when the check fails and nothing
        ' is sent.
        Call Fn_Wochentag_aktualisieren()

        If SP_COM.COM_PORT_Check() = 1 Then
            ' Matching is on the visible text. An entry whose wording differs from every Case
            ' falls through and sends nothing.
            Select Case cbo_RTC.Text
                ' Every read case sends RW as "001" with all parameters "000", and only Art
                ' changes: 043 here, then 080 to 088 for the time and date parts.
                Case "RTC-Baustein lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "043"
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


                ' Art 080 is shared with "Uhrzeit Schreiben". The two frames differ in RW, "001"
                ' here and "000" there, and in the parameters the write fills.
                Case "Uhrzeit Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "080"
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

                Case "Datum Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "81"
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

                ' From here each single field has its own Art: 082 hours, 083 minutes, 084
                ' seconds, 085 day, 086 month, 087 year, 088 weekday. The matching write case
                ' below uses the same Art with RW "000".
                Case "Stunden Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "082"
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

                Case "Minuten Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "083"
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

                Case "Sekunden Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "084"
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

                Case "Tag Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "085"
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

                Case "Monat Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "086"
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

                Case "Jahr Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "087"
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

                Case "Wochentag Lesen"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "088"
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


                ' Writes carry their values from P0 upwards and set RW to "000". For 14:05:30 this
                ' frame is Art 080 with P0 "14", P1 "5" and P2 "30", since CStr of a NumericUpDown
                ' value adds no leading zero.
                Case "Uhrzeit Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "080"
                    txt_P0_Dez_Out.Text = CStr(nud_Stunden.Value)
                    txt_P1_Dez_Out.Text = CStr(nud_Minuten.Value)
                    txt_P2_Dez_Out.Text = CStr(nud_Sekunden.Value)
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                ' The whole date goes in one frame: P0 day, P1 month, P2 year and P3 weekday, each
                ' as CStr of its NumericUpDown value. The year is therefore sent in whatever form
                ' nud_Jahr holds it.
                Case "Datum Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "081"
                    txt_P0_Dez_Out.Text = CStr(nud_Tag.Value)
                    txt_P1_Dez_Out.Text = CStr(nud_Monat.Value)
                    txt_P2_Dez_Out.Text = CStr(nud_Jahr.Value)
                    ' The raw weekday number is what goes out; the name beside the control is only
                    ' derived from this number and the RTC type for display.
                    txt_P3_Dez_Out.Text = CStr(nud_Wochentag.Value)
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                ' Single-field writes put their one value in P0 and leave P1 to P7 at "000".
                Case "Stunden Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "082"
                    txt_P0_Dez_Out.Text = CStr(nud_Stunden.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                Case "Minuten Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "083"
                    txt_P0_Dez_Out.Text = CStr(nud_Minuten.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                Case "Sekunden Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "084"
                    txt_P0_Dez_Out.Text = CStr(nud_Sekunden.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                Case "Tag Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "085"
                    txt_P0_Dez_Out.Text = CStr(nud_Tag.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                Case "Monat Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "086"
                    txt_P0_Dez_Out.Text = CStr(nud_Monat.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                Case "Jahr Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "087"
                    txt_P0_Dez_Out.Text = CStr(nud_Jahr.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()

                ' Sends the same nud_Wochentag value the label was last derived from, so the label
                ' shows how the selected RTC type reads the number being written.
                Case "Wochentag Schreiben"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "088"
                    txt_P0_Dez_Out.Text = CStr(nud_Wochentag.Value)
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "000"
                    cmd_Senden.PerformClick()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Recomputes lbl_Wochentag_Name from the RTC type text and the weekday number. It is called
    ''' from the RTC button, from both RTC combo box handlers and from the weekday control, so the
    ''' label follows a change to either input.
    ''' </summary>
    Private Sub Fn_Wochentag_aktualisieren()


        ' CInt turns the Decimal Value into an Integer, rounding halves to even if the control
        ' ever allowed fractions. The RTC type is passed as its display text, not as an index.
        lbl_Wochentag_Name.Text = RTC.RTC2Weekday(cbo_RTC_Typ.Text, CInt(nud_Wochentag.Value))


    End Sub

    ''' <summary>
    ''' Choosing an entry starts Fn_Temperatur_Lesen directly. This handler does no port check and
    ''' sets no frame fields itself.
    ''' </summary>
    Private Sub cbo_Temperatur_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Temperatur.SelectedIndexChanged
        Call Fn_Temperatur_Lesen()
    End Sub

End Class
