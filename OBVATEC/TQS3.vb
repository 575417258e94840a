Option Compare Text

Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
''' <summary>
''' Shared functions that query a TQS3 sensor unit over TCP, check its reply, and cut fields out of
''' a valid reply.
''' </summary>
Public Class TQS3
    ''' <summary>
    ''' Anfrage einer Adresse der TQS3 Sensoneinheit 
    ''' </summary>
    ''' <param name="PIPAddress">IP Adresse </param>
    ''' <param name="PPort">Port Nummer</param>
    ''' <param name="str_ADR">Sensor ID </param>
    Public Shared Function TQS3_Sensor_Read(ByVal PIPAddress As String, PPort As String, str_ADR As String) As String
        ' Chr turns each value into one character of the request frame. The first two give the
        ' same "*B" prefix that TQS3_Check_Daten expects at the start of the reply.
        Dim start1 As UInt32 = &H2A 'Anfang
        Dim start2 As UInt32 = &H42 'Anfang
        Dim adresse As UInt32 = &H0 'Adresse
        Dim Tu As UInt32 = &H54
        Dim ru As UInt32 = &H52
        Dim en As Byte = &HD

        Dim strErgebnis As String = ""
        'Adress-Enskodierung übernehmen 
        '-----------------------------------------------------
        Select Case str_ADR
            ' Each accepted sensor ID maps to its own character code; for example "C" gives &H43.
            ' Option Compare Text makes "c" match as well. An ID not listed leaves adresse at 0.
            Case "1"
                adresse = &H31
            Case "2"
                adresse = &H32
            Case "3"
                adresse = &H33
            Case "4"
                adresse = &H34
            Case "5"
                adresse = &H35
            Case "6"
                adresse = &H36
            Case "7"
                adresse = &H37
            Case "8"
                adresse = &H38
            Case "9"
                adresse = &H39
            Case "A"
                adresse = &H41
            Case "B"
                adresse = &H42
            Case "C"
                adresse = &H43
            Case "D"
                adresse = &H44
            Case "E"
                adresse = &H45
            Case "F"
                adresse = &H46
            Case "G"
                adresse = &H47
        End Select


        '--------zusammenstellen des Senders----------------------
        Dim baut As Char() = {Chr(start1), Chr(start2), Chr(adresse), Chr(Tu), Chr(ru), Chr(en)}
        Dim send As New String(baut)

        '-----------------------------------------
        Dim remoteEP As IPEndPoint
        Dim ipAd As IPAddress = IPAddress.Parse(PIPAddress.Trim)
        ' PPort is converted implicitly to an integer. A non-numeric port, or an address that
        ' IPAddress.Parse rejects, throws here, outside any Try, to the caller.
        remoteEP = New IPEndPoint(ipAd, PPort.Trim)
        Dim sender As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)


        '--- Und welches Datenformat kommt zurück 


        Dim msg1 As [Byte]() = Encoding.Default.GetBytes("S")
        Dim msg As [Byte]() = Encoding.Default.GetBytes(send)
        ' The upper bound is 255, so the receive buffer holds 256 bytes.
        Dim response As [Byte]() = New Byte(255) {}

        Try
            sender.Connect(remoteEP)
        Catch ex As SocketException
            ' Callers tell a failure apart only by the string "Error". The same string is returned
            ' for a failed connection, a socket exception, and an implausible reply.
            MsgBox("Der Server " & PIPAddress & ":" & PPort & " ist nicht erreichbar. " & vbCrLf & "Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, "Fehler Netzwerkverbindung")
            sender.Close()
            Return "Error"
        End Try

        Try
            'Senden des Inhaltes
            If (sender.Connected) Then   ' Before sending and receiving make sure the socket is connected  
                ' "S" and the frame go out as separate sends with 200 ms pauses between them, and
                ' another pause comes before reading.
                sender.Send(msg1, msg1.Length, SocketFlags.None)
                Thread.Sleep(200)
                sender.Send(msg, msg.Length, SocketFlags.None)

                Thread.Sleep(200)

                'Antwort erfassen in einzelnen Teilstücken 


                Dim bytes As Integer
                Dim response1 As String
                response1 = ""
                Do
                    ' Reading repeats only while a Receive fills all 256 bytes. A 12-byte reply
                    ' therefore ends the loop after one pass.
                    bytes = sender.Receive(response, response.Length, SocketFlags.None)
                    response1 += Encoding.Default.GetString(response, 0, bytes)
                Loop While bytes = 256

                strErgebnis = response1

                ' The socket is closed in Finally on every path after a successful connect.
                sender.Disconnect(False)
            End If

        Catch ex As Exception
            MsgBox("Der Server " & PIPAddress & ":" & PPort & " ist nicht erreichbar. " & vbCrLf & "Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, "Fehler Netzwerkverbindung")
            Return "Error"
        Finally
            sender.Close()
        End Try

        'Wiedergabe Ergebnis wenn der String PLausibel :-) 
        '----------------------------------------------------
        If TQS3_Check_Daten(strErgebnis) = False Then
            Return "Error"
        Else
            Return strErgebnis
        End If
        '-----------------------------------------------------


    End Function

    ''' <summary>
    ''' Check ob Datenstrom String nach Definition von TQS Datentype 2 eingehalten wird ob die Daten PLausibel sind
    ''' </summary>
    Public Shared Function TQS3_Check_Daten(str_Rohdaten As String) As Boolean
        ' A plausible reply is exactly 12 characters, starts with "*B", and ends with "C" and a
        ' carriage return. If the socket was never connected, the empty result fails this test.
        If str_Rohdaten.StartsWith("*B") And str_Rohdaten.EndsWith("C" & vbCr) And str_Rohdaten.Length = 12 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Adress Eintrag von TQS3 auslesen 
    ''' </summary>
    Public Shared Function TQS3_Adresse_Auslesen(str_Rohdaten As String) As String
        ' Mid is 1-based. Character 3 is the address character, in the same position as in the
        ' request frame.
        Return Mid(str_Rohdaten, 3, 1)
    End Function

    Public Shared Function TQS3_Temperatur_Auslesen(str_Rohdaten As String, bl_Unit As Integer) As String
        Dim str_Temperatur As String = Nothing
        Select Case bl_Unit
            Case 0
                ' Characters 5 to 10 are taken. In a 12-character reply these sit before the
                ' closing "C" (position 11) and the carriage return (position 12). Unit 1 appends
                ' " °C", and any other unit value returns Nothing.
                str_Temperatur = Mid(str_Rohdaten, 5, 6)
            Case 1
                str_Temperatur = Mid(str_Rohdaten, 5, 6) & " °C"

        End Select

        Return str_Temperatur
    End Function
End Class
