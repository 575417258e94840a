' Builds outgoing command frames by filling the decimal output text boxes: header "S", the address
' and SVR from their combo boxes, a command code in Art, parameters P0 to P7, and a read/write
' flag in RW. Temperature requests and the AD-converter request only run when
' SP_COM.COM_PORT_Check returns 1. Temperature requests then click cmd_Senden, while the AD
' request only fills the fields and records its code in int_MC_Infos. The eight output buttons use
' their BackColor as on/off state, keep a bit weight in byt_A to byt_H and their sum in byt_J, and
' then hand over to Fn_Digital_CMD_Init. The port, read/write and resend handlers also end in
' Fn_Digital_CMD_Init, after updating int_Dig_Port or the RW field.
Partial Public Class frm_Main

#Region "Temperatur-Kanal aus ComboBox abrufen."
    ''' <summary>
    ''' Fills every field of the frame before clicking send, so the click goes out with a complete
    ''' frame; if the port check fails or the combo text matches no case, nothing is changed or
    ''' sent.
    ''' </summary>
    Private Sub Fn_Temperatur_Lesen()

        If SP_COM.COM_PORT_Check() = 1 Then

            ' Matching is on the exact display text, so renaming a combo item silently disables
            ' its case.
            Select Case cbo_Temperatur.Text
                Case "Temperatur-Baustein"
                    ' Messung aller sechs Temperaturkanäle. 
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    ' Code 044 requests the combined reading with all parameters zero, while the
                    ' single-channel cases below use 064 and put the channel number in P0.
                    txt_Art_Dez_Out.Text = "044"
                    txt_P0_Dez_Out.Text = "000"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    ' RW "001" marks the frame as a read, the same value cbo_RW_Digital writes for
                    ' "Lesen".
                    txt_RW_Dez_Out.Text = "001"
                    ' PerformClick raises cmd_Senden's Click handler as a user click would, so the
                    ' send logic stays in one place.
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 0"
                    ' Messung Temperaturkanal-0.
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    ' Channel 0 shares code 064 with the other single channels and differs only by
                    ' P0 being "000".
                    txt_Art_Dez_Out.Text = "064"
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
                Case "Temperatur Adr. 1"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' The channel index goes into P0 as three-digit text; e.g. "Temperatur Adr. 1"
                    ' gives Art 064, P0 001, rest 000.
                    txt_P0_Dez_Out.Text = "001"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 2"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame as channel 1 except P0 = "002".
                    txt_P0_Dez_Out.Text = "002"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 3"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame except P0 = "003".
                    txt_P0_Dez_Out.Text = "003"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 4"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame except P0 = "004".
                    txt_P0_Dez_Out.Text = "004"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 5"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame except P0 = "005".
                    txt_P0_Dez_Out.Text = "005"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 6"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame except P0 = "006".
                    txt_P0_Dez_Out.Text = "006"
                    txt_P1_Dez_Out.Text = "000"
                    txt_P2_Dez_Out.Text = "000"
                    txt_P3_Dez_Out.Text = "000"
                    txt_P4_Dez_Out.Text = "000"
                    txt_P5_Dez_Out.Text = "000"
                    txt_P6_Dez_Out.Text = "000"
                    txt_P7_Dez_Out.Text = "000"
                    txt_RW_Dez_Out.Text = "001"
                    cmd_Senden.PerformClick()
                Case "Temperatur Adr. 7"
                    txt_Header_Dez_Out.Text = "S"
                    txt_ADR_Dez_Out.Text = cbo_ADR.Text
                    txt_SVR_Dez_Out.Text = cbo_SVR.Text
                    txt_Art_Dez_Out.Text = "064"
                    ' Same frame except P0 = "007", the highest channel offered.
                    txt_P0_Dez_Out.Text = "007"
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
#End Region

#Region "AD-Wandler Umrechnen."
    ' Interne Fn-Routine läuft ab.
    Private Sub cbo_ADW_Kanal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ADW_Kanal.SelectedIndexChanged
        ' Choosing a channel rebuilds the AD request frame; the scale settings are handled
        ' separately by Fn_AD_Umwandlung.
        Fn_ADW()
    End Sub
    ''' <summary>
    ''' Voltage, hold and register changes all run the same recalculation, so the display settings
    ''' always reflect all three controls together.
    ''' </summary>
    Private Sub cbo_Spannung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Spannung.SelectedIndexChanged
        ' Bereich für Versorgungsspannung festlegen.
        Fn_AD_Umwandlung()
    End Sub
    Private Sub chk_Hold_ADW_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Hold_ADW.CheckedChanged
        Fn_AD_Umwandlung()
    End Sub
    Private Sub cbo_Register_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Register.SelectedIndexChanged
        Fn_AD_Umwandlung()
    End Sub
    ''' <summary>
    ''' Prepares an AD request with code 173 but does not click send, unlike Fn_Temperatur_Lesen. It
    ''' also stores 173 in the shared field int_MC_Infos. Nothing happens when the port check fails.
    ''' </summary>
    Private Sub Fn_ADW()
        If SP_COM.COM_PORT_Check() = 1 Then
            txt_Header_Dez_Out.Text = "S"
            txt_ADR_Dez_Out.Text = cbo_ADR.Text
            txt_SVR_Dez_Out.Text = cbo_SVR.Text
            txt_Art_Dez_Out.Text = "173"
            ' P0 takes the channel text verbatim, so it is not zero-padded unless the combo items
            ' already are.
            txt_P0_Dez_Out.Text = cbo_ADW_Kanal.Text
            txt_P1_Dez_Out.Text = "000"
            txt_P2_Dez_Out.Text = "000"
            txt_P3_Dez_Out.Text = "000"
            txt_P4_Dez_Out.Text = "000"
            txt_P5_Dez_Out.Text = "000"
            txt_P6_Dez_Out.Text = "000"
            txt_P7_Dez_Out.Text = "000"
            txt_RW_Dez_Out.Text = "001"
            ' Set after the fields are filled, so int_MC_Infos holds 173 only once a complete AD
            ' frame is in place.
            int_MC_Infos = 173
        End If
    End Sub
    ''' <summary>
    ''' Derives the supply voltage and the thm_ADW scale from the combo boxes; it sends nothing and
    ''' needs no port.
    ''' </summary>
    Private Sub Fn_AD_Umwandlung()
        ' Wertebereich Versorgungsspannung.
        Select Case cbo_Spannung.Text
            Case "2.5 Volt"
                dbl_Spannung = 2.5
            Case "3.3 Volt"
                dbl_Spannung = 3.3
            Case "5.0 Volt"
                dbl_Spannung = 5.0
        End Select

        ' Parameter für Umrechnung eindeutig festlegen.
        Select Case cbo_Register.Text
            Case Is = 255
                ' Max is set slightly above the largest register value and Interval to a tenth of
                ' Max, giving ten divisions; e.g. 4095 gives Max 4100 and Interval 410, and 255
                ' gives 260 and 26.
                thm_ADW.Interval = 26
                thm_ADW.Max = 260
            Case Is = 1023
                thm_ADW.Interval = 110
                thm_ADW.Max = 1100
            Case Is = 4095
                thm_ADW.Interval = 410
                thm_ADW.Max = 4100
        End Select

        ' Runs on every call, so changing voltage or register while hold is off also clears
        ' StoredMax.
        If chk_Hold_ADW.Checked Then

            thm_ADW.StoreMax = True
        Else
            thm_ADW.StoreMax = False
            ' Reset to 0 together with switching StoreMax off, so an old held value is not carried
            ' over when hold is enabled again.
            thm_ADW.StoredMax = 0
        End If
    End Sub

#End Region

#Region "Binäre Auswertung der acht Ausgänge."
    ''' <summary>
    ''' Red means off and Lime means on; a click flips the state and sets byt_A to 0 or to its
    ''' weight 1.
    ''' </summary>
    Private Sub cmd_Ausgang_1_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_1.Click

        If cmd_Ausgang_1.BackColor = Color.Red Then
            byt_A = 1
            ' Each byt field is either 0 or its own power of two, so the sum equals the bitmask;
            ' e.g. outputs 1, 2 and 8 on give 1 + 2 + 128 = 131.
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_1.BackColor = Color.Lime
            ' Only 255, every weight present, turns the all-outputs button Lime; turning any
            ' output off below always makes it Red.
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_A = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_1.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        ' Called in both branches and without a port check, unlike cmd_All_Outputs.
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 2 with weight 2.
    ''' </summary>
    Private Sub cmd_Ausgang_2_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_2.Click

        If cmd_Ausgang_2.BackColor = Color.Red Then
            byt_B = 2
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_2.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_B = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_2.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 3 with weight 4.
    ''' </summary>
    Private Sub cmd_Ausgang_3_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_3.Click

        If cmd_Ausgang_3.BackColor = Color.Red Then
            byt_C = 4
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_3.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_C = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_3.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 4 with weight 8.
    ''' </summary>
    Private Sub cmd_Ausgang_4_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_4.Click
        If cmd_Ausgang_4.BackColor = Color.Red Then
            byt_D = 8
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_4.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_D = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_4.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 5 with weight 16.
    ''' </summary>
    Private Sub cmd_Ausgang_5_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_5.Click
        If cmd_Ausgang_5.BackColor = Color.Red Then
            byt_E = 16
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_5.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_E = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_5.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 6 with weight 32.
    ''' </summary>
    Private Sub cmd_Ausgang_6_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_6.Click
        If cmd_Ausgang_6.BackColor = Color.Red Then
            byt_F = 32
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_6.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_F = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_6.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 7 with weight 64.
    ''' </summary>
    Private Sub cmd_Ausgang_7_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_7.Click
        If cmd_Ausgang_7.BackColor = Color.Red Then
            byt_G = 64
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_7.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_G = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_7.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Same toggle for output 8 with weight 128, the highest bit, so all eight on gives 255.
    ''' </summary>
    Private Sub cmd_Ausgang_8_Click(sender As Object, e As EventArgs) Handles cmd_Ausgang_8.Click
        If cmd_Ausgang_8.BackColor = Color.Red Then
            byt_H = 128
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_8.BackColor = Color.Lime
            If byt_J = 255 Then
                ' Button_All grün
                cmd_All_Outputs.BackColor = Color.Lime
            End If
        Else
            byt_H = 0
            byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

            cmd_Ausgang_8.BackColor = Color.Red
            cmd_All_Outputs.BackColor = Color.Red
        End If
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Switches all outputs together, keyed on the all button's own colour. The state changes only
    ''' when the port check passes, yet Fn_Digital_CMD_Init is still called afterwards either way.
    ''' </summary>
    Private Sub cmd_All_Outputs_Click(sender As Object, e As EventArgs) Handles cmd_All_Outputs.Click
        If SP_COM.COM_PORT_Check() = 1 Then
            If cmd_All_Outputs.BackColor = Color.Red Then
                byt_A = 1
                byt_B = 2
                byt_C = 4
                byt_D = 8
                byt_E = 16
                byt_F = 32
                byt_G = 64
                byt_H = 128
                ' With every weight set the sum is 1 + 2 + 4 + ... + 128 = 255, the value the
                ' single buttons test for.
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

                cmd_All_Outputs.BackColor = Color.Lime
                cmd_Ausgang_1.BackColor = Color.Lime
                cmd_Ausgang_2.BackColor = Color.Lime
                cmd_Ausgang_3.BackColor = Color.Lime
                cmd_Ausgang_4.BackColor = Color.Lime
                cmd_Ausgang_5.BackColor = Color.Lime
                cmd_Ausgang_6.BackColor = Color.Lime
                cmd_Ausgang_7.BackColor = Color.Lime
                cmd_Ausgang_8.BackColor = Color.Lime
            Else
                byt_A = 0
                byt_B = 0
                byt_C = 0
                byt_D = 0
                byt_E = 0
                byt_F = 0
                byt_G = 0
                byt_H = 0
                ' All weights are 0, so byt_J becomes 0.
                byt_J = byt_A + byt_B + byt_C + byt_D + byt_E + byt_F + byt_G + byt_H

                cmd_All_Outputs.BackColor = Color.Red
                cmd_Ausgang_1.BackColor = Color.Red
                cmd_Ausgang_2.BackColor = Color.Red
                cmd_Ausgang_3.BackColor = Color.Red
                cmd_Ausgang_4.BackColor = Color.Red
                cmd_Ausgang_5.BackColor = Color.Red
                cmd_Ausgang_6.BackColor = Color.Red
                cmd_Ausgang_7.BackColor = Color.Red
                cmd_Ausgang_8.BackColor = Color.Red
            End If
        End If
        ' Outside the port check, so it also runs when no state was changed.
        Fn_Digital_CMD_Init()
    End Sub
#End Region

#Region "Uhrzeit-Refresch-Auswahl."
    ''' <summary>
    ''' The combo text is implicitly converted to the timer's numeric Interval, so the items must be
    ''' plain numbers.
    ''' </summary>
    Private Sub cbo_Interval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Interval.SelectedIndexChanged
        ' Uhrzeit-Refresh.
        tmr_Uhrzeit.Interval = cbo_Interval.Text
    End Sub

#End Region

#Region "Digital-Kanäle in Combo-Box abrufen."
    ''' <summary>
    ''' Only the RW field changes here, then Fn_Digital_CMD_Init runs so the digital command is
    ''' rebuilt with the new direction.
    ''' </summary>
    Private Sub cbo_RW_Digital_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_RW_Digital.SelectedIndexChanged
        ' Text other than "Lesen" or "Schreiben" leaves RW unchanged but still calls
        ' Fn_Digital_CMD_Init.
        Select Case cbo_RW_Digital.Text
            Case "Lesen"
                ' Infofunktion.
                txt_RW_Dez_Out.Text = "001"
            Case "Schreiben"
                ' Schreibfunktion.
                txt_RW_Dez_Out.Text = "000"
        End Select

        Fn_Digital_CMD_Init()
    End Sub

    ''' <summary>
    ''' Every case makes the same conversion of the selected text, so the Select only limits it to
    ''' these nine names; any other text keeps the previous int_Dig_Port.
    ''' </summary>
    Private Sub cbo_Digital_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Digital.SelectedIndexChanged
        Select Case cbo_Digital.Text
            Case "PORTA"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)

            Case "PORTB"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTC"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTD"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTE"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTF"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTG"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)

            Case "PORTH"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)


            Case "PORTJ"
                int_Dig_Port = OBVATEC.MC_Info.SPP_Digital_Port_Str2Int(cbo_Digital.Text)

        End Select
        ' Runs even when no case matched, using whatever int_Dig_Port already holds.
        Fn_Digital_CMD_Init()
    End Sub
    ''' <summary>
    ''' Reruns Fn_Digital_CMD_Init with the current port, direction and byt_J state without changing
    ''' any of them.
    ''' </summary>
    Private Sub cmd_Port_Befehl_Click(sender As Object, e As EventArgs) Handles cmd_Port_Befehl.Click
        ' Port senden.
        Fn_Digital_CMD_Init()
    End Sub
#End Region

End Class
