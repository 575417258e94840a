' Runs the main window of a serial-port tool. Load fills the port list, applies command-line
' options, seeds the outgoing frame fields and starts the timer. Menu items mostly set a combo box
' and then click a button or call a helper, so each action has a single code path. The connect
' button's caption holds the open or closed state. Replies arrive through SP_COM's DataReceived
' event, pass through the str_Receive field and are shown on the UI thread by Anzeigen.
Imports System.IO.Ports
Imports OBVATEC

Partial Public Class frm_Main

    ''' <summary>
    ''' Bound once to Anzeigen so that the receive handler can hand it to Invoke without building a
    ''' new delegate for each reply.
    ''' </summary>
    Private Datenanzeigen As DelegateSub = New DelegateSub(AddressOf Anzeigen)

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to DataReceived and ErrorReceived on this
    ''' port object.
    ''' </summary>
    Private WithEvents SP_COM As New Serial_Port

    Dim int_Status As Integer = 0
    Dim int_MC_Infos As Integer = 0
    Dim int_Dig_RW As Integer = 0
    Dim int_Dig_Port As Integer = 0
    Dim int_Dig_Port_Value As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any code here
    ''' touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The designer caption is used as a format string: its {0} and {1} placeholders take the
        ' major and minor version. For example, a caption "V{0}.{1}" with version 4.2 gives
        ' "V4.2", after the product and company names.
        Text = My.Application.Info.ProductName & " by " & My.Application.Info.CompanyName & " " & String.Format(Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)


        '==============
        '= COM-Ports suchen
        '==============
        Dim list_ComPorts() As String
        ' GetPortNames returns the names in no guaranteed order, which is why they are reordered
        ' below.
        list_ComPorts = SerialPort.GetPortNames

        cbo_COM.Items.Clear()

        If list_ComPorts.Length > 0 Then
            ' Ports below 10 get a space after "COM", so after the string sort they come before
            ' two-digit ports. For example, COM12, COM3 and COM1 become "COM12", "COM 3" and "COM
            ' 1", which sort as "COM 1", "COM 3", "COM12". Names that are not COMn, such as
            ' "/dev/ttyS0" under Mono, are sorted and listed as they are.
            For li_count As Integer = 0 To list_ComPorts.Length - 1   ' Bei Konvergenten PCs sind die COM-Ports im Gerätemanager nicht linear durchnummeriert also COM1,2,3 sondern auch COM12
                ' The IsNumeric test runs before CType, so a name such as "COMx" is skipped rather
                ' than throwing. AndAlso stops at the first false test.
                If list_ComPorts(li_count).StartsWith("COM") AndAlso IsNumeric(list_ComPorts(li_count).Substring(3)) AndAlso CType(list_ComPorts(li_count).Substring(3), Integer) < 10 Then list_ComPorts(li_count) = "COM " & list_ComPorts(li_count).Substring(3)
            Next
            ' A space sorts before any digit, so "COM 9" lands ahead of "COM10".
            Array.Sort(list_ComPorts)
            For li_count As Integer = 0 To list_ComPorts.Length - 1
                ' Strips the padding space again, so the list shows "COM3" rather than "COM 3"
                ' while keeping the sorted order.
                If list_ComPorts(li_count).StartsWith("COM") Then list_ComPorts(li_count) = "COM" & list_ComPorts(li_count).Substring(3).Trim
            Next
        End If

        For Each comport As String In list_ComPorts
            cbo_COM.Items.Add(comport)
        Next

        ' Setting SelectedIndex raises SelectedIndexChanged, which refreshes the status text for
        ' the first port. With no ports the list stays empty.
        If cbo_COM.Items.Count > 0 Then cbo_COM.SelectedIndex = 0

        '=============================

        For Each str_Argument As String In My.Application.CommandLineArgs

            ' The prefix is cut off in place, so the checks that follow test the remainder of this
            ' same argument.
            If str_Argument.StartsWith("/DEBUG=") Then
                str_Argument = str_Argument.Remove(0, 7)

                Select Case str_Argument
                    Case 0

                    Case 1

                End Select
            End If

            ' "/COM=5" sets the combo text to "COM5". A non-numeric value falls back to the first
            ' listed port when there is one.
            If str_Argument.StartsWith("/COM=") Then
                str_Argument = str_Argument.Remove(0, 5)

                If IsNumeric(str_Argument) Then
                    cbo_COM.Text = "COM" & str_Argument
                ElseIf cbo_COM.Items.Count > 0 Then
                    cbo_COM.SelectedIndex = 0
                End If
            End If

            ' Only 9600, 19200, 57600 and 115200 change the baud combo. Any other rate leaves the
            ' designer value in place.
            If str_Argument.StartsWith("/BAUD=") Then
                str_Argument = str_Argument.Remove(0, 6)

                Select Case str_Argument
                    Case 9600
                        cbo_Baudrate.Text = str_Argument
                    Case 19200
                        cbo_Baudrate.Text = str_Argument
                    Case 57600
                        cbo_Baudrate.Text = str_Argument
                    Case 115200
                        cbo_Baudrate.Text = str_Argument
                End Select
            End If

            ' A numeric address is written into the address combo. A non-numeric one selects the
            ' first address entry.
            If str_Argument.StartsWith("/ADR=") Then
                str_Argument = str_Argument.Remove(0, 5)

                If IsNumeric(str_Argument) Then
                    cbo_ADR.Text = str_Argument
                Else
                    cbo_ADR.SelectedIndex = 0
                End If
            End If

        Next

        ' Red marks the closed port. cmd_COM_Click turns it green after a successful open.
        LED_COM.Ruben_Color = "Red"
        tmr_Uhrzeit.Enabled = True
        Fn_Show_Port_Info()
        ' Seeds the decimal fields of the outgoing frame with defaults. Address and SVR are copied
        ' from their combos after the command-line options have been applied.
        txt_Header_Dez_Out.Text = "S"
        txt_ADR_Dez_Out.Text = cbo_ADR.Text
        txt_SVR_Dez_Out.Text = cbo_SVR.Text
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

        ' PerformClick raises Click only while the button can be selected. If cmd_MC_Check is
        ' still disabled here, this does nothing.
        cmd_MC_Check.PerformClick()
        ' The timer was enabled earlier, so it runs with the designer interval until this line
        ' applies the milliseconds from cbo_Interval.
        tmr_Uhrzeit.Interval = CType(cbo_Interval.Text, Integer)   'interval in ms
    End Sub

    Private Sub mnu_COM_Click(sender As Object, e As EventArgs) Handles mnu_COM.Click
        ' The File menu items forward to their buttons through PerformClick, so a disabled button
        ' also makes its menu item do nothing.
        cmd_COM.PerformClick()
    End Sub

    Private Sub mnu_Senden_Click(sender As Object, e As EventArgs) Handles mnu_Senden.Click
        cmd_Senden.PerformClick()
    End Sub

    Private Sub mnu_Prot_Open_Click(sender As Object, e As EventArgs) Handles mnu_Prot_Open.Click
        cmd_Prot_Open.PerformClick()
    End Sub

    Private Sub mnu_Ende_Click(sender As Object, e As EventArgs) Handles mnu_Ende.Click
        cmd_Ende.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_1_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_1.Click
        ' Write mode is forced before the output button is clicked. Each output menu item
        ' therefore writes, whatever read/write mode was chosen last.
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_1.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_2_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_2.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_2.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_3_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_3.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_3.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_4_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_4.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_4.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_5_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_5.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_5.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_6_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_6.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_6.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_7_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_7.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_7.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_8_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_8.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_Ausgang_8.PerformClick()
    End Sub

    Private Sub mnu_Ausgang_All_Click(sender As Object, e As EventArgs) Handles mnu_Ausgang_All.Click
        cbo_RW_Digital.Text = "Schreiben"
        cmd_All_Outputs.PerformClick()
    End Sub

    Private Sub mnu_ADW_00_Click(sender As Object, e As EventArgs) Handles mnu_ADW_00.Click
        ' Each analogue menu item sets the two-digit channel first, so the channel is in place
        ' when Fn_ADW runs.
        cbo_ADW_Kanal.Text = "00"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_01_Click(sender As Object, e As EventArgs) Handles mnu_ADW_01.Click
        cbo_ADW_Kanal.Text = "01"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_02_Click(sender As Object, e As EventArgs) Handles mnu_ADW_02.Click
        cbo_ADW_Kanal.Text = "02"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_03_Click(sender As Object, e As EventArgs) Handles mnu_ADW_03.Click
        cbo_ADW_Kanal.Text = "03"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_04_Click(sender As Object, e As EventArgs) Handles mnu_ADW_04.Click
        cbo_ADW_Kanal.Text = "04"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_05_Click(sender As Object, e As EventArgs) Handles mnu_ADW_05.Click
        cbo_ADW_Kanal.Text = "05"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_06_Click(sender As Object, e As EventArgs) Handles mnu_ADW_06.Click
        cbo_ADW_Kanal.Text = "06"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_07_Click(sender As Object, e As EventArgs) Handles mnu_ADW_07.Click
        cbo_ADW_Kanal.Text = "07"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_08_Click(sender As Object, e As EventArgs) Handles mnu_ADW_08.Click
        cbo_ADW_Kanal.Text = "08"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_09_Click(sender As Object, e As EventArgs) Handles mnu_ADW_09.Click
        cbo_ADW_Kanal.Text = "09"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_10_Click(sender As Object, e As EventArgs) Handles mnu_ADW_10.Click
        cbo_ADW_Kanal.Text = "10"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_11_Click(sender As Object, e As EventArgs) Handles mnu_ADW_11.Click
        cbo_ADW_Kanal.Text = "11"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_12_Click(sender As Object, e As EventArgs) Handles mnu_ADW_12.Click
        cbo_ADW_Kanal.Text = "12"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_13_Click(sender As Object, e As EventArgs) Handles mnu_ADW_13.Click
        cbo_ADW_Kanal.Text = "13"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_14_Click(sender As Object, e As EventArgs) Handles mnu_ADW_14.Click
        cbo_ADW_Kanal.Text = "14"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_ADW_15_Click(sender As Object, e As EventArgs) Handles mnu_ADW_15.Click
        cbo_ADW_Kanal.Text = "15"
        Call Fn_ADW()
    End Sub

    Private Sub mnu_Temperatur_Baustein_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Baustein.Click
        ' The menu item's caption is copied into the combo, so it has to match the combo's entry
        ' text for the selection to line up.
        cbo_Temperatur.Text = mnu_Temperatur_Baustein.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_0_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_0.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_0.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_1_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_1.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_1.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_2_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_2.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_2.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_3_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_3.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_3.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_4_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_4.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_4.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_5_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_5.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_5.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_6_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_6.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_6.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Temperatur_Adr_7_Click(sender As Object, e As EventArgs) Handles mnu_Temperatur_Adr_7.Click
        cbo_Temperatur.Text = mnu_Temperatur_Adr_7.Text
        Call Fn_Temperatur_Lesen()
    End Sub

    Private Sub mnu_Dokumentation_Click(sender As Object, e As EventArgs) Handles mnu_Dokumentation.Click

    End Sub

    Private Sub mnu_Hilfe_Click(sender As Object, e As EventArgs) Handles mnu_Hilfe.Click
        frm_Hilfe.ShowDialog()
    End Sub

    Private Sub mnu_Fernwartung_Click(sender As Object, e As EventArgs) Handles mnu_Fernwartung.Click
        ' The helper program is started from the Tools folder next to the executable. If the file
        ' is missing, a message box appears instead of an exception from Process.Start.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\Tools\TeamViewerQS_de-idcat3426c.exe") Then

            Process.Start(My.Application.Info.DirectoryPath & "\Tools\TeamViewerQS_de-idcat3426c.exe")
        Else
            MsgBox("Die Fernwartung konnte leider nicht gestartet werden." & vbNewLine & "Bitte kontaktieren Sie den Support.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fernwartung")
        End If
    End Sub

    Private Sub mnu_Systeminformationen_Click(sender As Object, e As EventArgs) Handles mnu_Systeminformationen.Click
        ' Follows the same check-then-start pattern as the remote-maintenance item, with its own
        ' message when the file is missing.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\Tools\Systeminformationen.exe") Then
            Process.Start(My.Application.Info.DirectoryPath & "\Tools\Systeminformationen.exe")
        Else
            MsgBox("Die Systeminfomationen konnten leider nicht ausgelesen werden." & vbNewLine & "Bitte kontaktieren Sie den Support.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Systeminformationen")
        End If
    End Sub

    Private Sub mnu_Programminfo_Click(sender As Object, e As EventArgs) Handles mnu_Programminfo.Click
        frm_Info.ShowDialog()
    End Sub

    Private Sub cbo_COM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_COM.SelectedIndexChanged
        ' Every change to a port setting refreshes the status text, so it always shows the current
        ' combo values.
        Call Fn_Show_Port_Info()
    End Sub

    Private Sub cbo_Baudrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Baudrate.SelectedIndexChanged
        Call Fn_Show_Port_Info()
    End Sub

    Private Sub cbo_Databits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Databits.SelectedIndexChanged
        Call Fn_Show_Port_Info()
    End Sub

    Private Sub cbo_Paritaet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Paritaet.SelectedIndexChanged
        Call Fn_Show_Port_Info()
    End Sub

    Private Sub cbo_Stopbits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Stopbits.SelectedIndexChanged
        Call Fn_Show_Port_Info()
    End Sub

    Sub Fn_Show_Port_Info()
        ' Joins the five settings with commas. For example, COM3, 9600, 8, None and 1 give
        ' "COM3,9600,8,None,1".
        sts_COM_Settings.Text = cbo_COM.Text & "," & cbo_Baudrate.Text & "," & cbo_Databits.Text & "," & cbo_Paritaet.Text & "," & cbo_Stopbits.Text
    End Sub

    Private Sub cmd_COM_Click(sender As Object, e As EventArgs) Handles cmd_COM.Click

        ' The caption holds the state, so the Case strings must match the captions set below
        ' exactly, or the button stops toggling.
        Select Case cmd_COM.Text

            Case "COM-Port öffnen"

                ' A return value of 1 means the port opened. Any other value leaves the controls
                ' and the LED unchanged.
                If SP_COM.COM_PORT_Open(cbo_COM.Text, CType(cbo_Baudrate.Text, Integer), CType(cbo_Databits.Text, Integer), cbo_Paritaet.Text, CType(cbo_Stopbits.Text, Integer), 39) = 1 Then   '39 entspricht dem Zeichen "'"

                    ' The settings combos are locked while the port is open, so the shown settings
                    ' stay the ones actually in use.
                    cbo_COM.Enabled = False : cbo_Baudrate.Enabled = False : cbo_Databits.Enabled = False : cbo_Paritaet.Enabled = False : cbo_Stopbits.Enabled = False
                    LED_COM.Ruben_Color = "Green"
                    cmd_COM.Text = "COM-Port schließen"
                    cmd_Senden.Enabled = True
                    cmd_RTC.Enabled = True
                    cmd_MC_Check.Enabled = True
                    cmd_Set_Adresse.Enabled = True
                    cmd_Set_Baudrate.Enabled = True
                    cmd_NW_Read.Enabled = True
                    cmd_NW_Write.Enabled = True
                    cmd_Reset.Enabled = True
                    cmd_I2C_Speed.Enabled = True
                    cmd_Port_Befehl.Enabled = True

                End If

            Case "COM-Port schließen"
                ' Closing goes through COM_PORT_Close, which the error handler uses as well.
                COM_PORT_Close()
        End Select
    End Sub

    Private Sub cmd_Senden_Click(sender As Object, e As EventArgs) Handles cmd_Senden.Click

        ' The previous reply is cleared before sending, so an old line cannot be shown as the
        ' answer to this request.
        str_Receive = Nothing
        txt_Receive.Text = Nothing


        ' Sends only when COM_PORT_Check returns 1. Otherwise the click just clears the receive
        ' display.
        If SP_COM.COM_PORT_Check = 1 Then

            Fn_Sendedaten_Umwandeln()

            ' Fn_Sendedaten_Umwandeln runs first. Daten_Senden then gets thirteen hex fields in
            ' frame order: header, address, SVR, type, P0 to P7 and RW.
            Daten_Senden(txt_Header_Hex_Out.Text, txt_ADR_Hex_Out.Text, txt_SVR_Hex_Out.Text, txt_ART_Hex_Out.Text, txt_P0_Hex_Out.Text, txt_P1_Hex_Out.Text, txt_P2_Hex_Out.Text, txt_P3_Hex_Out.Text, txt_P4_Hex_Out.Text, txt_P5_Hex_Out.Text, txt_P6_Hex_Out.Text, txt_P7_Hex_Out.Text, txt_RW_Hex_Out.Text)
        End If
    End Sub

    '============================================================
    '= Empfangsdaten bearbeiten
    '============================================================
    Private Sub SP_COM_DataReceived(sender As Object, str_Data As String) Handles SP_COM.DataReceived
        ' str_Receive carries the reply to Anzeigen. Invoke runs Anzeigen on the form's UI thread
        ' and waits for it to finish before this handler returns.
        str_Receive = str_Data
        Invoke(Datenanzeigen)
    End Sub

    Private Sub SP_COM_ErrorReceived(sender As Object) Handles SP_COM.ErrorReceived
        ' Any error reported by the port closes it through the same path as the close button.
        COM_PORT_Close()
    End Sub

    Sub Anzeigen()
        ' Only lines starting with "R:" or "S:" are displayed and decoded. Other lines are ignored
        ' until the next reply overwrites str_Receive.
        If str_Receive.StartsWith("R:") Or str_Receive.StartsWith("S:") Then
            txt_Receive.Text = str_Receive              'komplette Datenzeile anzeigen

            ' Decoding comes before display, so Fn_Empfangsdaten_Anzeigen runs after the received
            ' line has been split up.
            Fn_Empfangsdaten_Umwandeln(str_Receive)

            Fn_Empfangsdaten_Anzeigen()
            ' Cleared after handling, so the next reply starts from an empty field.
            str_Receive = Nothing
        End If
    End Sub
End Class
