Imports System.Net
Imports System.Net.Sockets
Imports System.Text


''' <summary>
''' Kapselt Funktionen des Send-/ReceivePapa-Protokoll
''' </summary>
Public Class SPP3

    ''' <summary>
    ''' Send_SSP3_Command
    ''' Sendet einen SPP3-Befehl an die IP/Port-Adresse
    ''' Sendet, empfängt und prüft die Datenintegrität
    ''' </summary>
    ''' <param name="PIPAddress">IP-Adresse des Zielgerätes</param>
    ''' <param name="PPort">Port des Zielgerätes</param>
    ''' <param name="uint_Ziel">
    '''     CON-ROUT       0x01
    '''     TEMP-REGL      0x02
    '''     D-OUT          0x03
    '''     A-OUT          0x04
    '''     D-IN           0x05
    '''     A-IN           0x06
    '''     STROM          0x07
    '''     SPANN          0x08
    '''    LOOP-BACK       0x12
    '''     PWM           0x112
    ''' </param>
    ''' <param name="uint_Quelle">0x30</param>
    ''' <param name="uint_Art">
    ''' SET/RESET          0x31
    ''' READ_OK          0x32
    ''' READ_ERROR         0x33
    ''' GET_NEXT_TEXT      0x37
    ''' GET_PREVIOUS_TEXT  0x38
    ''' </param>
    ''' <returns>Antwort des Gerätes</returns>
    Public Shared Function Send_SSP3_Command(ByVal PIPAddress As String, ByVal PPort As String, ByVal uint_Ziel As Integer, ByVal uint_Quelle As Integer, ByVal uint_Art As Integer, ByVal uint_PAR_1 As Integer, ByVal uint_PAR_2 As Integer, ByVal uint_PAR_3 As Integer, ByVal uint_PAR_4 As Integer) As String
        ' Returns the raw reply, or "Error" when connecting, sending, receiving or the format
        ' check fails. Network failures also show a message box, so this must run where a UI can
        ' appear.
        Dim byte_SYN As Byte
        Dim byte_STX As Byte
        Dim byte_ETX As Byte
        Dim byte_LF As Byte
        Dim byte_CR As Byte
        Dim Rohdaten As String = Nothing
        Dim Result As String

        byte_SYN = &H53 '"S"
        byte_STX = &H2  'A16 STX - Start of Text
        byte_ETX = &H3  'A16 ETX - End of Text
        byte_LF = &HA   'zeilenvorschub
        byte_CR = &HD   'Wagenrücklauf
        Dim Arr_SYN(1) As Char
        Arr_SYN(0) = Chr(byte_SYN)
        Dim Arr_SSP3(10) As Char
        Arr_SSP3(0) = Chr(byte_STX)
        Arr_SSP3(1) = Chr(uint_Ziel)
        Arr_SSP3(2) = Chr(uint_Quelle)
        Arr_SSP3(3) = Chr(uint_Art)
        Arr_SSP3(4) = Chr(uint_PAR_1)
        Arr_SSP3(5) = Chr(uint_PAR_2)
        Arr_SSP3(6) = Chr(uint_PAR_3)
        Arr_SSP3(7) = Chr(uint_PAR_4)
        Arr_SSP3(8) = Chr(byte_ETX)
        Arr_SSP3(9) = Chr(byte_LF)
        Arr_SSP3(10) = Chr(byte_CR)
        ' The frame is 11 chars: STX, Ziel, Quelle, Art, four parameters, ETX, LF, CR. Chr turns
        ' each argument into one char, so each must be a single character code. Codes 0 to 127
        ' pass through Encoding.Default as one unchanged byte each.
        Dim str_Data As String = New String(Arr_SSP3)
        Dim serverAddress As IPAddress = IPAddress.Parse(PIPAddress.Trim)
        ' An address or port string that does not parse throws here, before any Try, so the
        ' exception reaches the caller instead of "Error".
        Dim remoteEndPoint As New IPEndPoint(serverAddress, CInt(PPort.Trim))
        Dim clientSocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        Dim dataSYN As Byte() = Encoding.Default.GetBytes("S")
        Dim dataToServer As Byte() = Encoding.Default.GetBytes(Arr_SYN)
        Threading.Thread.Sleep(100)
        Dim dataToServer2 As Byte() = Encoding.Default.GetBytes(str_Data)
        Dim receive As Byte() = New Byte(255) {}
        Try
            clientSocket.Connect(remoteEndPoint)
        Catch ex As SocketException
            MsgBox("Der Server " & PIPAddress & ":" & PPort & " ist nicht erreichbar. " & vbCrLf & "Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, "Fehler Netzwerkverbindung")
            clientSocket.Close()
            Return "Error"
        End Try

        Try
            If clientSocket.Connected Then
                ' The sync byte "S" goes out alone before the frame, and the pauses keep the two
                ' sends apart in time.
                clientSocket.Send(dataSYN, dataSYN.Length, SocketFlags.None)
                Threading.Thread.Sleep(200)
                clientSocket.Send(dataToServer2, dataToServer2.Length, SocketFlags.None)
                Threading.Thread.Sleep(200)
                Dim read As Integer = 0
                Dim incomingMessage As String

                ' A 12-char reply fits in one read. The loop repeats only when a read fills all
                ' 256 bytes, and each read is added to the ones before.
                incomingMessage = ""
                Do
                    read = clientSocket.Receive(receive, receive.Length, SocketFlags.None)
                    incomingMessage = incomingMessage & System.Text.Encoding.Default.GetString(receive, 0, read)

                Loop While read = 256
                Rohdaten = incomingMessage
                clientSocket.Disconnect(False)
            End If
        Catch ex As Exception
            MsgBox("Der Server " & PIPAddress & ":" & PPort & " ist nicht erreichbar. " & vbCrLf & "Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, "Fehler Netzwerkverbindung")
            Return "Error"
        Finally
            clientSocket.Close()
        End Try

        ' A reply that fails the format check returns the same "Error" as a network failure.
        If SPP3_Check_Daten(Rohdaten) = False Then
            Result = "Error"
        Else
            Result = Rohdaten
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Prüft den empfangenen SPP-String auf Fehler
    ''' </summary>
    ''' <param name="str_Rohdaten">SSP3-String</param>
    ''' <remarks>SPP_String =   "R" +             // Response Code
    '''                         Read/Write Code + // "?", "*"
    '''                         Ziel  +           // Ziel der Antwort
    '''                         Quelle +              // Quelle der Antwort
    '''                         Art +                 // Art der Antwort
    '''                         Daten +               // Daten der Antwort
    '''                         ETX +                 // Ende des Papa-Strings
    '''                         LF +                  // Zeilenvorschub
    '''                         CR;                   // Wagenrücklauf
    '''</remarks>
    Public Shared Function SPP3_Check_Daten(ByVal str_Rohdaten As String) As Boolean
        ' Valid means exactly 12 chars, starting with "R" and ending in ETX, LF, CR in that order.
        ' That leaves 4 data chars: 12 minus 5 header chars minus 3 trailer chars. And evaluates
        ' all three tests even when an earlier one fails.
        If (str_Rohdaten.StartsWith("R") And str_Rohdaten.EndsWith(ChrW(&H3) & vbLf & vbCr) And str_Rohdaten.Length = 12) Then
            Return True
        Else
            Return False
        End If


    End Function

    End Class
