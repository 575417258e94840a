Option Compare Text

Imports System.IO.Ports

''' <summary>
''' Class for serial communication
''' </summary>
''' <remarks></remarks>
Public Class Serial_Port
    ''' <summary>
    ''' Eventhandler
    ''' </summary>
    ''' <remarks></remarks>
    Public Event DataReceived(sender As Object, data As String)
    ''' <summary>
    ''' DataReceived is raised from the SerialPort receive handler, which runs on a secondary
    ''' thread. Handlers that touch forms must marshal to the UI thread.
    ''' </summary>
    Public Event ErrorReceived(sender As Object)
    Friend ReadExisting As String

    ''' <summary>
    ''' Serial Port .Net Object - For Events
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents SP_COM As New System.IO.Ports.SerialPort

    ''' <summary>
    ''' Open serial port communication
    ''' </summary>
    ''' <param name="str_COM_PORT">COM Port-Name </param>
    ''' <param name="int_Baudrate">Baudrate</param>
    ''' <param name="int_DataBits">Data Bits</param>
    ''' <param name="str_Parity">Parity</param>
    ''' <param name="int_StopBits">Stop Bits</param>
    ''' <returns>1 - Port open
    '''          2 - Port error</returns>
    ''' <remarks></remarks>
    Public Function COM_PORT_Open(ByVal str_COM_PORT As String,
                                  ByVal int_Baudrate As Integer,
                                  ByVal int_DataBits As Integer,
                                  ByVal str_Parity As String,
                                  ByVal int_StopBits As Integer,
                                  ByVal int_Received_Bytes As Integer) As Integer
        Try
            ' Set serial port settings
            SP_COM.PortName = str_COM_PORT
            ' Settings are applied before Open. An invalid value throws here and ends in the same
            ' message and return value 2 as a failed open.
            SP_COM.BaudRate = int_Baudrate
            SP_COM.DataBits = int_DataBits

            ' Option Compare Text makes this match case-insensitive, so "none" also selects
            ' Parity.None. An unknown string leaves the previous parity, which is None on a new
            ' port.
            Select Case str_Parity
                Case "None"
                    SP_COM.Parity = Parity.None
                Case "Even"
                    SP_COM.Parity = Parity.Even
                Case "Odd"
                    SP_COM.Parity = Parity.Odd
                Case "Mark"
                    SP_COM.Parity = Parity.Mark
                Case "Space"
                    SP_COM.Parity = Parity.Space
            End Select
            ' The integer becomes the StopBits enum value: 1 = One, 2 = Two, 3 = OnePointFive. 0
            ' (None) is rejected by SerialPort and ends in return value 2.
            SP_COM.StopBits = int_StopBits

            SP_COM.Handshake = Handshake.None

            SP_COM.DiscardNull = False
            SP_COM.WriteBufferSize = 4096
            SP_COM.ReadBufferSize = 4096
            ' Encoding.Default is the ANSI code page. Every Write(String) and Chr() byte in this
            ' class passes through it, while Write(Byte()) sends bytes unchanged.
            SP_COM.Encoding = System.Text.Encoding.Default

            SP_COM.ReadTimeout = 500
            SP_COM.WriteTimeout = 500

            ' Open serial port
            SP_COM.ReceivedBytesThreshold = int_Received_Bytes
            ' With SerialPort.InfiniteTimeout, reads block until data arrives. This replaces
            ' the 500 ms set above.
            SP_COM.ReadTimeout = SerialPort.InfiniteTimeout
            SP_COM.Open()
        Catch ex As Exception
            MsgBox("Die Schnittstelle ist bereits geöffnet, oder es liegt ein Fehler vor!", MsgBoxStyle.Exclamation, "Schnittstellenfehler")
            Return 2
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Close serial port communication
    ''' </summary>
    ''' <returns>1 - Port close
    '''          2 - Port not open
    '''          3 - Connection is not closed</returns>
    ''' <remarks></remarks>
    Public Function COM_PORT_Close() As Integer
        If SP_COM.IsOpen = False Then
            MsgBox("Die Schnittstelle ist nicht geöffnet!", MsgBoxStyle.Exclamation, "Schnittstellenfehler")
            Return 2
        Else
            ' Close serial port communication
            If SP_COM.IsOpen = True Then
                ' Returns 1 on Yes and 3 on No. Any other dialog result would fall through to 1
                ' with the port still open.
                Select Case MsgBox("Wollen Sie die Verbindung wirklich trennen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Verbindung trennen?")
                    Case = MsgBoxResult.Yes
                        SP_COM.DiscardInBuffer()
                        SP_COM.DiscardOutBuffer()
                        SP_COM.Close()
                    Case = MsgBoxResult.No
                        Return 3
                End Select
            End If
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Check serial port communication
    ''' </summary>
    ''' <returns>1 - Port open
    '''          0 - Port close</returns>
    ''' <remarks></remarks>
    Public Function COM_PORT_Check() As Integer
        If SP_COM.IsOpen = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Send data to the serial port
    ''' </summary>
    ''' <param name="str_TX"></param>
    ''' <remarks></remarks>
    Public Sub SP_COM_Send(ByVal str_TX As String)
        'Defines characters for communication
        Dim SET_BIT_15 As Byte = 82         '|0101 0010
        Dim SET_BIT_14 As Byte = 83         '|0101 0011
        Dim STX As Byte = 2                 'Start of Text
        Dim ETX As Byte = 3                 'End of Text
        Dim ACK As Byte = 6                 'Acknowledge
        Dim NAK As Byte = 21                'Negative Acknowledge
        Dim LF As Byte = 10                 'Line Feed Takt
        Dim VT As Byte = 11                 'Vertical Tabulator

        If SP_COM.IsOpen = True Then
            ' Send data to the serial port
            SP_COM.ReceivedBytesThreshold = 1
            SP_COM.DiscardNull = True
            ' Output not yet sent from earlier traffic is dropped before the line goes out, never
            ' the line itself.
            SP_COM.DiscardOutBuffer()
            ' WriteLine appends SerialPort.NewLine, which is a line feed unless changed, and
            ' encodes the text with the Encoding set in COM_PORT_Open.
            SP_COM.WriteLine(str_TX)

            ' Input still buffered from earlier traffic is dropped here, so the next DataReceived
            ' starts after this point.
            SP_COM.DiscardInBuffer()
        End If
    End Sub

    ''' <summary>
    ''' Receive serial data event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SP_COM_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SP_COM.DataReceived
        Dim Str_RX As String = Nothing

        Try
            ' Receive data from the serial port
            Str_RX = SP_COM.ReadExisting
            ' Trigger RX event
            RaiseEvent DataReceived(Me, Str_RX)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Fehler beim Empfangen der Daten!")
            ' Only after a failed read are both buffers dropped. Bytes that arrive while the
            ' DataReceived handlers run stay for the next event.
            SP_COM.DiscardInBuffer()
            SP_COM.DiscardOutBuffer()
        End Try
    End Sub

    ''' <summary>
    ''' Receive serial error event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SP_COM_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SP_COM.ErrorReceived
        Try
            ' Any serial error, such as framing, parity or overrun, closes the port. Callers see
            ' this only through COM_PORT_Check returning 0.
            If SP_COM.IsOpen Then
                '  Discard buffer data and close the connection
                SP_COM.DiscardInBuffer()
                SP_COM.DiscardOutBuffer()
                SP_COM.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Fehler an der Schnittstelle!")
        End Try
    End Sub

    ''' <summary>
    ''' Change the bytes of data to be received
    ''' </summary>
    ''' <param name="int_Received_Bytes">Number of Bytes</param>
    ''' <remarks></remarks>
    Public Sub Change_Bytes_to_Receive(ByVal int_Received_Bytes As Integer)
        If SP_COM.IsOpen = True Then
            ' The threshold must be 1 or more; SerialPort rejects smaller values with an
            ' exception.
            SP_COM.ReceivedBytesThreshold = int_Received_Bytes
            SP_COM.DiscardNull = True
            SP_COM.DiscardInBuffer()
            SP_COM.DiscardOutBuffer()
        End If
    End Sub

    ''' <summary>
    ''' Send serial data in SPP V4 protocol - Command
    ''' </summary>
    ''' <param name="str_Header">Header</param>
    ''' <param name="str_ADR">Receivcer</param>
    ''' <param name="str_SVR">Transmitter</param>
    ''' <param name="str_ART">Command</param>
    ''' <param name="str_PAR_0">Parameter 0</param>
    ''' <param name="str_PAR_1">Parameter 1</param>
    ''' <param name="str_PAR_2">Parameter 2</param>
    ''' <param name="str_PAR_3">Parameter 3</param>
    ''' <param name="str_PAR_4">Parameter 4</param>
    ''' <param name="str_PAR_5">Parameter 5</param>
    ''' <param name="str_PAR_6">Parameter 6</param>
    ''' <param name="str_PAR_7">Parameter 7</param>
    ''' <param name="str_RW">Checksum</param>
    ''' <remarks></remarks>
    Public Sub SP_PROT_V4_MC_CMD_Send(ByVal str_Header As String,
                               ByVal str_ADR As String, ByVal str_SVR As String,
                               ByVal str_ART As String,
                               ByVal str_PAR_0 As String, ByVal str_PAR_1 As String,
                               ByVal str_PAR_2 As String, ByVal str_PAR_3 As String,
                               ByVal str_PAR_4 As String, ByVal str_PAR_5 As String,
                               ByVal str_PAR_6 As String, ByVal str_PAR_7 As String,
                               ByVal str_RW As String)

        'Defines characters for communication
        Dim SET_BIT_15 As Byte = 82         '|0101 0010
        Dim SET_BIT_14 As Byte = 83         '|0101 0011
        Dim COL As Byte = 58                'Colon :
        Dim SCOL As Byte = 59               'Semicolon ;
        Dim CR As Byte = 13                 'Carriage Return
        Dim LF As Byte = 10                 'Line Feed
        Dim STX As Byte = 2                 'Start of Text
        Dim ETX As Byte = 3                 'End of Text
        Dim ACK As Byte = 6                 'Acknowledge
        Dim NAK As Byte = 21                'Negative Acknowledge
        Dim VT As Byte = 10                 'Vertical Tabulator

        If SP_COM.IsOpen = True Then
            ' Send data to the serial port
            SP_COM.ReceivedBytesThreshold = 39
            SP_COM.DiscardNull = True
            SP_COM.DiscardOutBuffer()
            ' Fields are joined with ":", so no field may contain a colon. Example: 13
            ' one-character fields give 25 characters, then vbCr and the NewLine from WriteLine.
            SP_COM.WriteLine(
                             str_Header & ":" &
                             str_ADR & ":" & str_SVR & ":" & str_ART &
                             ":" & str_PAR_0 & ":" & str_PAR_1 &
                             ":" & str_PAR_2 & ":" & str_PAR_3 &
                             ":" & str_PAR_4 & ":" & str_PAR_5 &
                             ":" & str_PAR_6 & ":" & str_PAR_7 &
                             ":" & str_RW &
                             vbCr)


            SP_COM.DiscardInBuffer()
        End If
    End Sub

    ''' <summary>
    ''' Send serial data in SPP V3 protocol - Command
    ''' </summary>
    ''' <param name="byte_PAR_1">Parameter 1</param>
    ''' <param name="byte_PAR_2">Parameter 2</param>
    ''' <remarks></remarks>
    Public Sub SP_PROT_V3_MC_CMD_Send(ByVal byte_Receiver As Byte,
                                      ByVal byte_Transmitter As Byte,
                                      ByVal byte_CMD_ART As Byte,
                                      ByVal byte_PAR_1 As Byte,
                                      ByVal byte_PAR_2 As Byte,
                                      ByVal byte_PAR_3 As Byte,
                                      ByVal byte_PAR_4 As Byte)
        'Defines characters for communication
        Dim SET_BIT_14 As Byte = 83         '|0101 0011
        Dim STX As Byte = 2                 'Start of Text
        Dim ETX As Byte = 3                 'End of Text
        Dim LF As Byte = 10                 'Line Feed Takt
        Dim CR As Byte = 13                 'Carriage Return

        If SP_COM.IsOpen = True Then
            ' The reply is expected to be at least 12 bytes long.
            SP_COM.ReceivedBytesThreshold = 12
            ' The "S" byte (83) goes out on its own. The 100 ms sleep blocks the calling thread
            ' before the frame follows.
            SP_COM.Write(Chr(SET_BIT_14))
            System.Threading.Thread.Sleep(100)
            ' The 11-byte frame is STX, receiver, transmitter, command, four parameters, ETX, LF,
            ' CR. The bytes are sent raw, so any value from 0 to 255 is allowed in each field.
            Dim btWrite() As Byte = {STX, byte_Receiver, byte_Transmitter, byte_CMD_ART, byte_PAR_1, byte_PAR_2, byte_PAR_3, byte_PAR_4, ETX, LF, CR}
            SP_COM.Write(btWrite, 0, btWrite.Length)
        End If
    End Sub

    ''' <summary>
    ''' Send serial data in SPP V2 protocol - Command
    ''' </summary>
    ''' <param name="byte_PAR_1">Parameter 1</param>
    ''' <param name="byte_PAR_2">Parameter 2</param>
    ''' <remarks></remarks>
    Public Sub SP_PROT_V2_MC_CMD_Send(ByVal byte_PAR_1 As Byte, ByVal byte_PAR_2 As Byte)
        'Defines characters for communication
        Dim SET_BIT_14 As Byte = 83         '|0101 0011
        Dim STX As Byte = 2                 'Start of Text
        Dim ETX As Byte = 3                 'End of Text
        Dim CR As Byte = 13                 'Carriage Return

        If SP_COM.IsOpen = True Then
            SP_COM.ReceivedBytesThreshold = 1
            ' Same lead byte and pause as the V3 command.
            SP_COM.Write(Chr(SET_BIT_14))
            System.Threading.Thread.Sleep(100)
            ' The 5-byte frame is STX, two parameter bytes, ETX, CR.
            Dim btWrite() As Byte = {STX, byte_PAR_1, byte_PAR_2, ETX, CR}
            SP_COM.Write(btWrite, 0, btWrite.Length)
        End If
    End Sub

    ''' <summary>
    ''' Read the sensor TQS3
    ''' </summary>
    ''' <param name="str_TQS3_ADR"></param>
    ''' <remarks></remarks>
    Public Sub TQS3_Sensor_Read(ByVal str_TQS3_ADR As String)
        Dim STAR As Byte = 42               ' *
        Dim SIGN_B As Byte = 66             ' B

        Dim SIGN_ADR As Byte = 0

        Const LETTER_A As Byte = 65         ' A
        Const LETTER_B As Byte = 66         ' B
        Const LETTER_C As Byte = 67         ' C
        Const LETTER_D As Byte = 68         ' D
        Const LETTER_E As Byte = 69         ' E
        Const LETTER_F As Byte = 70         ' F
        Const LETTER_G As Byte = 71         ' G

        Const SIGN_ONE As Byte = 49         ' 1
        Const SIGN_TWO As Byte = 50         ' 2
        Const SIGN_THREE As Byte = 51       ' 3
        Const SIGN_FOUR As Byte = 52        ' 4
        Const SIGN_FIVE As Byte = 53        ' 5
        Const SIGN_SIX As Byte = 54         ' 6
        Const SIGN_SEVEN As Byte = 55       ' 7
        Const SIGN_EIGHT As Byte = 56       ' 8
        Const SIGN_NINE As Byte = 57        ' 9

        Dim SIGN_T As Byte = 84             ' T
        Dim SIGN_R As Byte = 82             ' R

        Dim CR As Byte = 13                 'Carriage Return

        If SP_COM.IsOpen = True Then
            SP_COM.ReceivedBytesThreshold = 1
            ' Option Compare Text lets "a" to "g" match as well. Any other address, including "0"
            ' or an empty string, leaves byte 0 in the frame.
            Select Case str_TQS3_ADR
                Case Is = "1"
                    SIGN_ADR = SIGN_ONE
                Case Is = "2"
                    SIGN_ADR = SIGN_TWO
                Case Is = "3"
                    SIGN_ADR = SIGN_THREE
                Case Is = "4"
                    SIGN_ADR = SIGN_FOUR
                Case Is = "5"
                    SIGN_ADR = SIGN_FIVE
                Case Is = "6"
                    SIGN_ADR = SIGN_SIX
                Case Is = "7"
                    SIGN_ADR = SIGN_SEVEN
                Case Is = "8"
                    SIGN_ADR = SIGN_EIGHT
                Case Is = "9"
                    SIGN_ADR = SIGN_NINE
                Case Is = "A"
                    SIGN_ADR = LETTER_A
                Case Is = "B"
                    SIGN_ADR = LETTER_B
                Case Is = "C"
                    SIGN_ADR = LETTER_C
                Case Is = "D"
                    SIGN_ADR = LETTER_D
                Case Is = "E"
                    SIGN_ADR = LETTER_E
                Case Is = "F"
                    SIGN_ADR = LETTER_F
                Case Is = "G"
                    SIGN_ADR = LETTER_G
            End Select

            ' For address "3" the 6 bytes are "*B3TR" followed by CR.
            Dim btWrite() As Byte = {STAR, SIGN_B, SIGN_ADR, SIGN_T, SIGN_R, CR}
            SP_COM.Write(btWrite, 0, btWrite.Length)

        End If
    End Sub

    ''' <summary>
    ''' Send polling for Pheripherial Gateway
    ''' </summary>
    ''' <param name="int_ADR">ADR of Pheripherial Gateway</param>
    ''' <remarks></remarks>
    Public Sub PHG_Polling(ByVal int_ADR As Integer)
        Dim PHG_DLE As Byte = 16            'Data Link Escape
        Dim PHG_SOH As Byte = 2             'Start of Header
        Dim PHG_SOP As Byte = 1             'Start of Payload
        Dim PHG_STX As Byte = 23            'End of Transmission Block
        Dim PHG_ETX As Byte = 3             'End of Text
        Dim PHG_ENQ As Byte = 5             'Enquire
        Dim PHG_ACK As Byte = 6             'Acknowledge
        Dim PHG_DC1 As Byte = 17            'Device Control 1
        Dim PHG_DC2 As Byte = 18            'Device Control 2
        Dim PHG_NAK As Byte = 21            'Negative Acknowledge
        Dim PHG_RS As Byte = 30             'Record Separator

        ' Turns 0 to 9 into the ASCII digits "0" to "9". 10 and above become the characters that
        ' follow "9".
        int_ADR = int_ADR + 48

        If SP_COM.IsOpen = True Then
            SP_COM.ReceivedBytesThreshold = 1
            SP_COM.DiscardNull = False
            SP_COM.DiscardOutBuffer()
            ' Each Write call sends a single character, so the order of the calls is the order on
            ' the wire.
            SP_COM.Write(Chr(PHG_DLE))
            SP_COM.Write(Chr(PHG_SOH))
            ' The address goes out as one character built from the shifted value.
            SP_COM.Write(Chr(int_ADR))
            SP_COM.Write("N")
            SP_COM.Write(Chr(PHG_DLE))
            SP_COM.Write(Chr(PHG_ETX))
            SP_COM.Write("6")
            SP_COM.Write("<")
            SP_COM.Write(Chr(PHG_DLE))
            SP_COM.Write(Chr(PHG_ACK))
            SP_COM.DiscardInBuffer()
        End If
    End Sub

    ''' <summary>
    ''' CRC 8 Bit Calculation
    ''' </summary>
    ''' <param name="crc_alt"></param>
    ''' <param name="daten"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function make_crc_8bit(ByVal crc_alt As Byte, ByVal daten As Byte) As Byte
        ' Computes an MSB-first CRC-8 with polynomial 1Dh over one data byte. Pass the previous
        ' result as crc_alt to chain bytes. Example: make_crc_8bit(0, &H1) = &H1D;
        ' make_crc_8bit(0, &H80) = &H26.
        Dim temp_daten As Byte
        Dim temp_bit As Byte
        Dim i As Integer
        temp_daten = daten
        For i = 0 To 7
            'Multiplikation durchführen
            If (temp_daten And &H80) = &H80 Then
                temp_bit = crc_alt Xor &HFF
            Else
                temp_bit = crc_alt Xor &H0
            End If
            'CRC um 1 Bit links schieben und Bit 0 löschen
            crc_alt = crc_alt << 1
            crc_alt = crc_alt And &HFE
            'CRC analog zur Multiplikation mit dem Polynom 1Dh verknüpfen
            If (temp_bit And &H80) = &H80 Then
                crc_alt = crc_alt Xor &H1D
            Else
                crc_alt = crc_alt Xor &H0
            End If
            temp_daten = temp_daten << 1
        Next i
        'Neuen CRC-Wert zurückgeben
        Diagnostics.Debug.Print(crc_alt)
        Return (crc_alt)
    End Function

    ''' <summary>
    ''' Send Output-Commands for Pheripherial Gateway
    ''' </summary>
    ''' <param name="byte_Output">Number of Output</param>
    ''' <param name="byte_ON_OFF">Value: 1 or 0</param>
    ''' <param name="byte_Time">Time Value</param>
    ''' <remarks></remarks>
    Public Sub PHG_Output(ByVal byte_Output As Byte, ByVal byte_ON_OFF As Byte, ByVal byte_Time As Byte)
        Dim PHG_CR As Byte = 13             'Carriage Return

        If SP_COM.IsOpen = True Then
            SP_COM.ReceivedBytesThreshold = 1
            SP_COM.DiscardNull = False
            SP_COM.DiscardOutBuffer()
            ' The command is "O", then output number, state, time and CR as single characters. The
            ' state goes out as byte 0 or 1, not as the digit "0" or "1".
            SP_COM.Write("O")
            SP_COM.Write(Chr(byte_Output))
            SP_COM.Write(Chr(byte_ON_OFF))
            SP_COM.Write(Chr(byte_Time))
            SP_COM.Write(Chr(PHG_CR))
            SP_COM.DiscardInBuffer()
        End If
    End Sub

End Class
