' Builds the outgoing digital read/write command for the main form by filling the output text
' boxes (header, address, SVR, type, and parameters P0–P7) from the form's combo box selections.
' Fn_Digital_CMD_Init also sets the shared fields int_Dig_RW, int_Dig_Port, int_Dig_Port_Value and
' int_MC_Infos. The two combo handlers keep the ADR and SVR boxes in step between rebuilds, and
' Dispose releases the form's components.
Imports System.IO.Ports
Imports System.Security.AccessControl
Imports System.ComponentModel
Imports sev.Command

Partial Public Class frm_Main

    'Wird vom Windows Form-Designer benötigt.

#Region "Digital-Befehl aufbauen, ADR und SVR übernehmen."

    Private Sub Fn_Digital_CMD_Init()
        ' If the combo text is neither "Lesen" nor "Schreiben", txt_RW_Dez_Out and int_Dig_RW keep
        ' their previous values, and the later P0/P3 step then uses that stale direction.
        Select Case cbo_RW_Digital.Text
            Case "Lesen"
                txt_RW_Dez_Out.Text = "001"
                int_Dig_RW = 1
            Case "Schreiben"
                txt_RW_Dez_Out.Text = "000"
                int_Dig_RW = 0
        End Select

        ' Every listed port name passes the same text to SPP_Digital_Port_Str2Int. Any unlisted
        ' text leaves int_Dig_Port unchanged from the last call.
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
        ' The port value is read from byt_J at the moment of the call, so byt_J must already hold
        ' the intended value before a write command is built.
        int_Dig_Port_Value = byt_J

        txt_Header_Dez_Out.Text = "S"
        txt_ADR_Dez_Out.Text = cbo_ADR.Text
        txt_SVR_Dez_Out.Text = cbo_SVR.Text
        txt_Art_Dez_Out.Text = "221"
        ' int_Dig_RW follows the combo choice above. 0 sends the port value in P3, 1 sends 000.
        Select Case int_Dig_RW
            Case 0 'Daten schreiben
                txt_P0_Dez_Out.Text = CStr(int_Dig_Port)
                txt_P3_Dez_Out.Text = CStr(int_Dig_Port_Value)
            Case 1 'Daten lesen
                txt_P0_Dez_Out.Text = CStr(int_Dig_Port)
                txt_P3_Dez_Out.Text = "000"
        End Select

        ' These parameters are zero-filled three-digit strings for both reads and writes.
        txt_P1_Dez_Out.Text = "000"
        txt_P2_Dez_Out.Text = "000"
        txt_P4_Dez_Out.Text = "000"
        txt_P5_Dez_Out.Text = "000"
        txt_P6_Dez_Out.Text = "000"
        txt_P7_Dez_Out.Text = "000"

        ' This matches the "221" written to txt_Art_Dez_Out above.
        int_MC_Infos = 221
    End Sub

    ''' <summary>
    ''' Each handler copies both combos, so changing either one refreshes ADR and SVR together
    ''' without rebuilding the rest of the command.
    ''' </summary>
    Private Sub cbo_ADR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ADR.SelectedIndexChanged
        txt_ADR_Dez_Out.Text = cbo_ADR.Text
        txt_SVR_Dez_Out.Text = cbo_SVR.Text
    End Sub

    Private Sub cbo_SVR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_SVR.SelectedIndexChanged
        txt_ADR_Dez_Out.Text = cbo_ADR.Text
        txt_SVR_Dez_Out.Text = cbo_SVR.Text
    End Sub

#End Region

#Region "Main Close"


    Private Sub frm_Main_Closing(sender As Object, e As EventArgs) Handles Me.FormClosing

    End Sub


#End Region

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose. The base call sits in Finally
            ' so it still runs if component disposal throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
