' Drives a periodic routine that keeps the clock displays current and, while an automatic request
' sequence is active, builds one outgoing frame per tick and sends it. A frame is assembled in the
' txt_*_Dez_Out boxes: header "S", address, server, request number, eight parameters P0 to P7 and
' the RW box. It is then sent by clicking cmd_Senden, so every field must be written before the
' click. The form field int_MC_Infos holds the sequence state: each tick runs the matching case
' and moves it to the next step. A value with no case, such as 0, leaves the tick doing only the
' impulse and clock work. The chained steps are 32 to 44, 48 to 55 and 80 to 81, and 173 and 221
' are single steps.
Imports sev.SEV
Imports sev.Command
Imports System.IO.Ports
Imports OBVATEC
Partial Public Class frm_Main

    ''' <summary>
    ''' The work runs in a fixed order on every tick: impulse send, status-bar time, clock controls,
    ''' then at most one sequence step. A later part therefore sees what an earlier part wrote in
    ''' the same tick.
    ''' </summary>
    Private Sub tmr_Uhrzeit_Tick(sender As Object, e As EventArgs) Handles tmr_Uhrzeit.Tick

        ' With the impulse box checked, the current contents of the out boxes are sent again on
        ' every tick. The interval, address and server combos are locked so those values cannot
        ' change while sends repeat.
        If chk_Impuls.Checked = True Then
            ' This click comes before the Select below. On a tick where a sequence step is also
            ' active, the send therefore runs twice: first with the fields left from the previous
            ' tick, then with the fields that step writes.
            cmd_Senden.PerformClick()
            cbo_Interval.Enabled = False
            cbo_ADR.Enabled = False
            cbo_SVR.Enabled = False
        Else
            ' The combos unlock only on the first tick after the box is cleared, because this
            ' handler checks the box only here.
            cbo_Interval.Enabled = True
            cbo_ADR.Enabled = True
            cbo_SVR.Enabled = True
        End If

        ' Assigning a Date to Text relies on implicit conversion, which formats the current date
        ' and time using the current culture.
        sts_Datum.Text = DateTime.Now

        ' When this box is checked, the clock controls follow the PC clock on every tick. When it
        ' is cleared they keep their last values, which cases 80 and 81 still copy into their
        ' frames.
        If chk_Uhrzeit.Checked = True Then
            ' Each value is converted implicitly to the Decimal Value. A NumericUpDown throws
            ' ArgumentOutOfRangeException when the value lies outside its Minimum and Maximum, so
            ' the control ranges must cover every possible clock value.
            nud_Stunden.Value = Now.Hour
            nud_Minuten.Value = Now.Minute
            nud_Sekunden.Value = Now.Second
            nud_Tag.Value = Now.Day
            nud_Monat.Value = Now.Month
            ' "yy" gives the last two digits of the year as text, which is converted to Decimal.
            ' For example "07" becomes 7, so this control holds 0 to 99, not the full year.
            nud_Jahr.Value = Now.ToString("yy")
            ' The weekday number depends on the type text from cbo_RTC_Typ passed to
            ' RTC.System2RTC.
            nud_Wochentag.Value = RTC.System2RTC(cbo_RTC_Typ.Text)
            ' This must follow the line above, because it reads the weekday back from
            ' nud_Wochentag.Value after the control has stored it.
            lbl_Wochentag_Name.Text = RTC.RTC2Weekday(cbo_RTC_Typ.Text, nud_Wochentag.Value)
        End If

        ' Only a value with a matching Case does anything. 0, values below 32, and the gaps 45–47,
        ' 56–79, 82–172 and 174–220 match nothing, and that is how a finished sequence stops
        ' sending.
        Select Case int_MC_Infos

            ' Cases 32 to 44 all follow one pattern: they send the request number with all eight
            ' parameters "000" and RW "001", then step on. The chain therefore takes one tick per
            ' request.
            Case 32                         'READ_RS_SETTINGS_REQUEST

                'Break-Time

                txt_Header_Dez_Out.Text = "S"
                ' Address and server are read from the combos at every step. A combo change
                ' between ticks therefore appears in the next frame unless the impulse box has
                ' locked the combos.
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                ' The Integer is converted to text implicitly, so 32 becomes "32", without the
                ' zero padding of the "000" literals.
                txt_Art_Dez_Out.Text = int_MC_Infos
                txt_P0_Dez_Out.Text = "000"
                txt_P1_Dez_Out.Text = "000"
                txt_P2_Dez_Out.Text = "000"
                txt_P3_Dez_Out.Text = "000"
                txt_P4_Dez_Out.Text = "000"
                txt_P5_Dez_Out.Text = "000"
                txt_P6_Dez_Out.Text = "000"
                txt_P7_Dez_Out.Text = "000"
                txt_RW_Dez_Out.Text = "001"

                ' Every field above is written before this click, so the send runs with this
                ' step's values.
                cmd_Senden.PerformClick()
                ' The state moves on only after the click returns. If the click's handler throws,
                ' int_MC_Infos stays at 32 and the same step runs again on the next tick.
                int_MC_Infos += 1

            Case 33

                'RS-Einstellungen

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 34

                'Hersteller

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 35

                'Modell

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 36

                'Software-Version

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 37                 '= 37

                'Typbezeichnung

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 38                         '= 38

                'Seriennummer Modul

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 39                         '= 39

                'Device-ID

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 40

                'MAC-Adresse

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            Case 41

                'IP-Adresse 

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                ' Adding 2 moves the state from 41 to 43, so stepping from 41 does not pass
                ' through case 42.
                int_MC_Infos = int_MC_Infos + 2

            ' This case runs only on a tick where int_MC_Infos already holds 42. After sending, it
            ' steps to 43 like its neighbours.
            Case 42

                'Netzwerkmaske

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            ' Both 41 and 42 lead here, and this step leads on to 44.
            Case 43

                'Gateway

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                int_MC_Infos += 1

            ' This is the last step of the 32 chain. It sends the same zero-parameter frame as the
            ' steps before it.
            Case 44

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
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
                ' 0 has no Case, so after this frame the Select sends nothing until int_MC_Infos
                ' holds a handled value again.
                int_MC_Infos = 0

            ' Cases 48 to 54 never write RW, so the value already in txt_RW_Dez_Out decides what
            ' is sent. "001" sends eight zero parameters, and "000" copies four values from the
            ' matching text boxes into P0–P3. Nothing in these steps changes RW, so the mode in
            ' force at 48 holds through 54.
            Case 48

                'IP-Adresse

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                ' RW text other than exactly "001" or "000", for example "1" or an empty box,
                ' matches neither branch. P0–P7 then keep what the previous step left in them and
                ' are sent unchanged.
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        ' The boxes are copied as typed, and this step does no range or format
                        ' check on them. An empty box goes out as an empty field.
                        txt_P0_Dez_Out.Text = txt_IP0.Text
                        txt_P1_Dez_Out.Text = txt_IP1.Text
                        txt_P2_Dez_Out.Text = txt_IP2.Text
                        txt_P3_Dez_Out.Text = txt_IP3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            ' This step follows the same RW-driven choice as 48, with the four serial-number boxes
            ' supplying P0–P3 in "000" mode.
            Case 49

                'Seriennummer

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        txt_P0_Dez_Out.Text = txt_SN0.Text
                        txt_P1_Dez_Out.Text = txt_SN1.Text
                        txt_P2_Dez_Out.Text = txt_SN2.Text
                        txt_P3_Dez_Out.Text = txt_SN3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            ' This is the same pattern again, with the ROU boxes as P0–P3.
            Case 50

                'Rollover

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        txt_P0_Dez_Out.Text = txt_ROU0.Text
                        txt_P1_Dez_Out.Text = txt_ROU1.Text
                        txt_P2_Dez_Out.Text = txt_ROU2.Text
                        txt_P3_Dez_Out.Text = txt_ROU3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            ' This is the same pattern, with the GW boxes as P0–P3.
            Case 51

                'GW-IP

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        txt_P0_Dez_Out.Text = txt_GW0.Text
                        txt_P1_Dez_Out.Text = txt_GW1.Text
                        txt_P2_Dez_Out.Text = txt_GW2.Text
                        txt_P3_Dez_Out.Text = txt_GW3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            ' This is the same pattern, with the DNS boxes as P0–P3.
            Case 52

                'DNS

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        txt_P0_Dez_Out.Text = txt_DNS0.Text
                        txt_P1_Dez_Out.Text = txt_DNS1.Text
                        txt_P2_Dez_Out.Text = txt_DNS2.Text
                        txt_P3_Dez_Out.Text = txt_DNS3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            ' This is the same pattern, with the SVR0–SVR3 boxes as P0–P3. These are text boxes
            ' and are separate from the cbo_SVR combo used for the server field.
            Case 53

                'ServerIP

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        txt_P0_Dez_Out.Text = txt_SVR0.Text
                        txt_P1_Dez_Out.Text = txt_SVR1.Text
                        txt_P2_Dez_Out.Text = txt_SVR2.Text
                        txt_P3_Dez_Out.Text = txt_SVR3.Text
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            Case 54

                'Portnummer

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                Select Case txt_RW_Dez_Out.Text
                    Case "001"
                        txt_P0_Dez_Out.Text = "000"
                        txt_P1_Dez_Out.Text = "000"
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                    Case "000"
                        ' In "000" mode only P0 and P1 carry data, taken from the high and low
                        ' port boxes. P2 to P7 stay "000".
                        txt_P0_Dez_Out.Text = txt_Port_High.Text
                        txt_P1_Dez_Out.Text = txt_Port_Low.Text
                        txt_P2_Dez_Out.Text = "000"
                        txt_P3_Dez_Out.Text = "000"
                        txt_P4_Dez_Out.Text = "000"
                        txt_P5_Dez_Out.Text = "000"
                        txt_P6_Dez_Out.Text = "000"
                        txt_P7_Dez_Out.Text = "000"
                End Select

                cmd_Senden.PerformClick()
                int_MC_Infos += 1

            Case 55

                'Neustart

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                ' RW is set to "001" here, so after this step the box no longer holds "000", even
                ' if 48 to 54 ran in that mode.
                txt_RW_Dez_Out.Text = "001"
                txt_P0_Dez_Out.Text = "000"
                txt_P1_Dez_Out.Text = "000"
                txt_P2_Dez_Out.Text = "000"
                txt_P3_Dez_Out.Text = "000"
                txt_P4_Dez_Out.Text = "000"
                txt_P5_Dez_Out.Text = "000"
                txt_P6_Dez_Out.Text = "000"
                txt_P7_Dez_Out.Text = "000"

                cmd_Senden.PerformClick()
                ' This steps to 56, which has no Case, so the chain ends without the reset to 0
                ' used by other final steps. int_MC_Infos stays at 56 and later ticks send nothing
                ' from the Select.
                int_MC_Infos += 1

            ' Cases 80 and 81 send what the clock controls hold. With chk_Uhrzeit checked, the
            ' block above refreshed them earlier in this same tick, so the frame carries this
            ' tick's PC time.
            Case 80

                'Uhrzeit

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                ' Decimal values are converted to text implicitly, so 9 hours become "9", not
                ' "009".
                txt_P0_Dez_Out.Text = nud_Stunden.Value
                txt_P1_Dez_Out.Text = nud_Minuten.Value
                txt_P2_Dez_Out.Text = nud_Sekunden.Value
                txt_P3_Dez_Out.Text = "000"
                txt_P4_Dez_Out.Text = "000"
                txt_P5_Dez_Out.Text = "000"
                txt_P6_Dez_Out.Text = "000"
                txt_P7_Dez_Out.Text = "000"
                ' RW "000" is written last here, but still before the click, so the order of
                ' assignments inside the block does not affect the frame.
                txt_RW_Dez_Out.Text = "000"

                cmd_Senden.PerformClick()
                ' Stepping to 81 makes the date frame follow the time frame on the next tick.
                int_MC_Infos += 1

            Case 81

                'Datum

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                txt_Art_Dez_Out.Text = int_MC_Infos
                ' P0 to P3 carry day, month, two-digit year and the weekday number. The clock
                ' block above filled those controls.
                txt_P0_Dez_Out.Text = nud_Tag.Value
                txt_P1_Dez_Out.Text = nud_Monat.Value
                ' This sends the 0 to 99 value produced from "yy" above, not a four-digit year.
                txt_P2_Dez_Out.Text = nud_Jahr.Value
                txt_P3_Dez_Out.Text = nud_Wochentag.Value
                txt_P4_Dez_Out.Text = "000"
                txt_P5_Dez_Out.Text = "000"
                txt_P6_Dez_Out.Text = "000"
                txt_P7_Dez_Out.Text = "000"
                txt_RW_Dez_Out.Text = "000"

                cmd_Senden.PerformClick()
                ' The time/date pair ends here; 0 has no Case, so sending stops.
                int_MC_Infos = 0

            ' This step writes no field. The frame is whatever the out boxes already hold,
            ' including the request number and RW left by earlier steps, unless they were set
            ' before int_MC_Infos became 173.
            Case 173            '173 = 10101101b = READ_PROGRAM_MODULE_BLOCK_REQUEST_ID

                'Schliessen

                cmd_Senden.PerformClick()
                ' Resetting to 0 means this frame is sent once, not repeated on every tick.
                int_MC_Infos = 0

            ' Only header, address and server are refreshed. Request number, P0–P7 and RW keep
            ' their current contents, so they must already be in place before int_MC_Infos is set
            ' to 221.
            Case 221            '221 = 11011101b = UPDATE_PROGRAM_MODULE_FIRMWARE_REQUEST_ID

                'Update

                txt_Header_Dez_Out.Text = "S"
                txt_ADR_Dez_Out.Text = cbo_ADR.Text
                txt_SVR_Dez_Out.Text = cbo_SVR.Text
                cmd_Senden.PerformClick()
                ' Like 173, this is a single step: the frame goes out once and the Select then
                ' idles.
                int_MC_Infos = 0

        End Select

    End Sub

End Class
