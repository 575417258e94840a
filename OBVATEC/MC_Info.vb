' Turns the numeric codes for a microcontroller board's chip type, hardware, software and protocol
' versions, clock, modes, on-board bus, baud rate, command kind, digital port and sensor types
' into display strings. It also maps a port name back to its index. Every member is a shared,
' stateless function, so each can be called alone and in any order. Most lookups start from
' Nothing and fill it only for a listed code. Option Compare Text makes the string Select Case
' tests case-insensitive, so platform letters and port names also match in lower case.
Option Compare Text

Imports System.IO.Ports

''' <summary>
''' Class for information about the MC
''' </summary>
''' <remarks></remarks>
Public Class MC_Info

    ''' <summary>
    ''' Type of Microcontroller
    ''' </summary>
    ''' <param name="int_Type"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_MC_Type(ByVal int_Type As Integer) As String
        ' Stays Nothing for any code not listed, such as 6 to 9, 16 to 19 or a negative number.
        ' Callers must expect a null result for those codes.
        Dim str_Type As String = Nothing

        ' The codes are not contiguous; they fall in separate runs (0–5, 10–15, 20–24, 30–34,
        ' 90–92).
        Select Case int_Type
            Case Is = 0
                str_Type = "unbekannt"
            Case Is = 1
                str_Type = "PIC18F97J60"
            Case Is = 2
                str_Type = "PIC18F46K80"
            Case Is = 3
                str_Type = "PIC18F26K80"
            Case Is = 4
                str_Type = "PIC18F66K80"
            Case Is = 5
                str_Type = "PIC18F67K40"
            Case Is = 10
                str_Type = "PIC18F25K50"
            Case Is = 11
                str_Type = "PIC18F45K50"
            Case Is = 12
                str_Type = "PIC18F2550"
            Case Is = 13
                str_Type = "PIC18F4550"
            Case Is = 14
                str_Type = "PIC18F67J50"
            Case Is = 15
                str_Type = "PIC18F87J50"
            Case Is = 20
                str_Type = "PIC18F06Q41"
            Case Is = 21
                str_Type = "PIC18F16Q41"
            Case Is = 22
                str_Type = "PIC18F27Q43"
            Case Is = 23
                str_Type = "PIC18F47Q43"
            Case Is = 24
                str_Type = "PIC18F57Q43"
            Case Is = 30
                str_Type = "PIC18F67K22"
            Case Is = 31
                str_Type = "PIC18F87K22"
            Case Is = 32
                str_Type = "PIC18F67J94"
            Case Is = 33
                str_Type = "PIC18F87J94"
            Case Is = 34
                str_Type = "PIC18F97J94"
            Case Is = 90
                str_Type = "PIC16F877A"
            Case Is = 91
                str_Type = "PIC18F452"
            Case Is = 92
                str_Type = "AT89C51CC03"
        End Select

        Return str_Type
    End Function

    ''' <summary>
    ''' Hardware version of Microcontroller
    ''' </summary>
    ''' <param name="int_Hardware">Hardware</param>
    ''' <param name="str_Plattform">Plattform</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Hardware_Version(ByVal int_Hardware As Integer,
                                                ByVal str_Plattform As String) As String
        Dim Str_Hardware_Version As String
        Dim str_Hardware_Version_1 As String
        Dim str_Hardware_Version_2 As String

        ' Builds "major.minor" from the first two decimal digits of the code. For example, 21
        ' gives "2" and "1". Any further digits are dropped, so 215 also yields "2.1". A one-digit
        ' code like 5 leaves the second Mid empty, which gives "5.".
        Str_Hardware_Version = CStr(int_Hardware)
        str_Hardware_Version_1 = Mid(Str_Hardware_Version, 1, 1)
        str_Hardware_Version_2 = Mid(Str_Hardware_Version, 2, 1)

        ' Only "B", "P" and "E" are expanded, and lower case matches too because of Option Compare
        ' Text. Any other text passes through unchanged, so (21, "P") returns "2.1 Professional"
        ' and (21, "X") returns "2.1 X".
        Select Case str_Plattform
            Case Is = "B"
                str_Plattform = "Basic"
            Case Is = "P"
                str_Plattform = "Professional"
            Case Is = "E"
                str_Plattform = "Enterprise"
        End Select

        Str_Hardware_Version = str_Hardware_Version_1 & "." & str_Hardware_Version_2 &
                                " " & str_Plattform
        Return Str_Hardware_Version
    End Function

    ''' <summary>
    ''' Frequency of Microcontroller
    ''' </summary>
    ''' <param name="int_Frequency"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Hardware_Frequency(ByVal int_Frequency As Integer) As String
        ' The value is not scaled; 64 becomes "64 MHz".
        Return CStr(int_Frequency) & " MHz"
    End Function

    ''' <summary>
    ''' Software version of Microcontroller
    ''' </summary>
    ''' <param name="int_Software_Version"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Software_Version(ByVal int_Software_Version As Integer) As String
        Dim Str_Software_Version As String
        Dim str_Software_Version_1 As String
        Dim str_Software_Version_2 As String

        ' Uses the same first-two-digits split as the hardware version: 13 gives "1.3", and 7
        ' gives "7.".
        Str_Software_Version = CStr(int_Software_Version)
        str_Software_Version_1 = Mid(Str_Software_Version, 1, 1)
        str_Software_Version_2 = Mid(Str_Software_Version, 2, 1)

        Str_Software_Version = str_Software_Version_1 & "." & str_Software_Version_2
        Return Str_Software_Version
    End Function

    ''' <summary>
    ''' Protocol version of Microcontroller
    ''' </summary>
    ''' <param name="int_Prot_Version"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Prot_Version(ByVal int_Prot_Version As Integer) As String
        Dim Str_Prot_Version As String
        Dim str_Prot_Version_1 As String
        Dim str_Prot_Version_2 As String

        ' Uses the same digit split as the other version fields: 40 gives "4.0", and a three-digit
        ' code loses its last digit.
        Str_Prot_Version = CStr(int_Prot_Version)
        str_Prot_Version_1 = Mid(Str_Prot_Version, 1, 1)
        str_Prot_Version_2 = Mid(Str_Prot_Version, 2, 1)

        Str_Prot_Version = str_Prot_Version_1 & "." & str_Prot_Version_2
        Return Str_Prot_Version
    End Function

    ''' <summary>
    ''' Bootloadermode of Microcontroller
    ''' </summary>
    ''' <param name="int_Bootloader_Mode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Bootloader_Mode(ByVal int_Bootloader_Mode As Integer) As String
        Dim str_Bootloader_Mode As String = Nothing

        ' Only 0 and 1 are recognised; any other value returns Nothing.
        Select Case int_Bootloader_Mode
            Case Is = 0
                str_Bootloader_Mode = "Off"
            Case Is = 1
                str_Bootloader_Mode = "On"
        End Select

        Return str_Bootloader_Mode
    End Function

    ''' <summary>
    ''' Debugmode of MC
    ''' </summary>
    ''' <param name="int_Debug_Mode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Debug_Mode(ByVal int_Debug_Mode As Integer) As String
        Dim str_Debug_Mode As String = Nothing

        ' Only 0 and 1 are recognised; any other value returns Nothing.
        Select Case int_Debug_Mode
            Case Is = 0
                str_Debug_Mode = "Off"
            Case Is = 1
                str_Debug_Mode = "On"
        End Select

        Return str_Debug_Mode
    End Function

    ''' <summary>
    ''' Interface on Board of MC
    ''' </summary>
    ''' <param name="int_Interface_on_Board"></param>
    ''' <param name="int_Frequency"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Interface_on_Board(ByVal int_Interface_on_Board As Integer, ByVal int_Frequency As Integer) As String
        Dim str_Interface_on_Board As String = Nothing
        Dim str_Frequency As String = Nothing

        ' Codes other than 0 to 2 leave the label as Nothing. The & concatenation at the end
        ' renders Nothing as empty text, so the result is only the space and the frequency part.
        Select Case int_Interface_on_Board
            Case Is = 0
                str_Interface_on_Board = "Off"
            Case Is = 1
                str_Interface_on_Board = "I2C Bus -"
            Case Is = 2
                str_Interface_on_Board = "SPI Bus -"
        End Select

        ' The case is chosen on the raw code, and only afterwards is the code multiplied by 100 to
        ' give kHz. For example, 1 becomes "100 KHz" and 4 becomes "400 KHz". Code 0 gives empty
        ' text, and any other code leaves Nothing. Combined, (1, 4) returns "I2C Bus - 400 KHz",
        ' and (0, 0) returns "Off " with a trailing space.
        Select Case int_Frequency
            Case Is = 0
                int_Frequency = int_Frequency * 100
                str_Frequency = ""
            Case Is = 1
                int_Frequency = int_Frequency * 100
                str_Frequency = CStr(int_Frequency) & " KHz"
            Case Is = 4
                int_Frequency = int_Frequency * 100
                str_Frequency = CStr(int_Frequency) & " KHz"
        End Select

        Return str_Interface_on_Board & " " & str_Frequency
    End Function

    ''' <summary>
    ''' Baudrate
    ''' </summary>
    ''' <param name="int_Baudrate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Baudrate(ByVal int_Baudrate As Integer) As String
        Dim str_Baudrate As String = Nothing

        ' Maps the indices 0 to 3 to the fixed rates 9600, 19200, 57600 and 115200. Any other
        ' index returns Nothing.
        Select Case int_Baudrate
            Case Is = 0
                str_Baudrate = "9600 Baud"
            Case Is = 1
                str_Baudrate = "19200 Baud"
            Case Is = 2
                str_Baudrate = "57600 Baud"
            Case Is = 3
                str_Baudrate = "115200 Baud"
        End Select

        Return str_Baudrate
    End Function

    ''' <summary>
    ''' Command art SPP V3
    ''' </summary>
    ''' <param name="int_Command_Art"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP3_Command_Art(ByVal int_Command_Art As Integer) As String
        Dim Str_Command_Art As String = Nothing

        ' Maps the command kinds 0 to 7 to German labels. Any other value returns Nothing.
        Select Case int_Command_Art
            Case Is = 0
                Str_Command_Art = "Config-Befehl"
            Case Is = 1
                Str_Command_Art = "Analog-Befehl"
            Case Is = 2
                Str_Command_Art = "Digital-Befehl"
            Case Is = 3
                Str_Command_Art = "I2C-Befehl"
            Case Is = 4
                Str_Command_Art = "Uhrzeit lesen"
            Case Is = 5
                Str_Command_Art = "Datum lesen"
            Case Is = 6
                Str_Command_Art = "Uhrzeit schreiben"
            Case Is = 7
                Str_Command_Art = "Datum schreiben"
        End Select

        Return Str_Command_Art
    End Function


    ''' <summary>
    ''' Digital Port
    ''' </summary>
    ''' <param name="int_Digital_Port"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Digital_Port_Int2Str(ByVal int_Digital_Port As Integer) As String
        Dim str_Digital_Port As String = Nothing

        ' The indices 0 to 8 run through the port letters A to J with no "PORTI".
        ' SPP_Digital_Port_Str2Int holds the inverse table, so any change here must be mirrored
        ' there.
        Select Case int_Digital_Port
            Case Is = 0
                str_Digital_Port = "PORTA"
            Case Is = 1
                str_Digital_Port = "PORTB"
            Case Is = 2
                str_Digital_Port = "PORTC"
            Case Is = 3
                str_Digital_Port = "PORTD"
            Case Is = 4
                str_Digital_Port = "PORTE"
            Case Is = 5
                str_Digital_Port = "PORTF"
            Case Is = 6
                str_Digital_Port = "PORTG"
            Case Is = 7
                str_Digital_Port = "PORTH"
            Case Is = 8
                str_Digital_Port = "PORTJ"
        End Select

        Return str_Digital_Port
    End Function


    ''' <summary>
    ''' Digital Port
    ''' </summary>
    ''' <param name="str_Digital_Port"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Digital_Port_Str2Int(ByVal str_Digital_Port As String) As Integer
        ' The default of 0 is also the index of PORTA, so any unmatched name returns the same
        ' value as "PORTA".
        Dim int_Digital_Port As Integer = 0

        ' Matching is case-insensitive under Option Compare Text, so "portc" returns 2. A Nothing
        ' argument compares equal to the empty string and matches no case.
        Select Case str_Digital_Port
            Case Is = "PORTA"
                int_Digital_Port = 0
            Case Is = "PORTB"
                int_Digital_Port = 1
            Case Is = "PORTC"
                int_Digital_Port = 2
            Case Is = "PORTD"
                int_Digital_Port = 3
            Case Is = "PORTE"
                int_Digital_Port = 4
            Case Is = "PORTF"
                int_Digital_Port = 5
            Case Is = "PORTG"
                int_Digital_Port = 6
            Case Is = "PORTH"
                int_Digital_Port = 7
            Case Is = "PORTJ"
                int_Digital_Port = 8
        End Select

        Return int_Digital_Port
    End Function



    ''' <summary>
    ''' Typ of Realtimeclock
    ''' </summary>
    ''' <param name="int_RTC_Typ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_RTC_Typ(ByVal int_RTC_Typ As Integer) As String
        Dim str_RTC_Typ As String = Nothing

        ' Code 0 means no clock is present and 1 to 4 name the chip. Other codes return Nothing.
        Select Case int_RTC_Typ
            Case Is = 0
                str_RTC_Typ = "nicht vorhanden"
            Case Is = 1
                str_RTC_Typ = "DS1337"
            Case Is = 2
                str_RTC_Typ = "PCF8583"
            Case Is = 3
                str_RTC_Typ = "MCP794XX"
            Case Is = 4
                str_RTC_Typ = "DS3231"
        End Select

        Return str_RTC_Typ
    End Function


    ''' <summary>
    ''' Typ of Temperature Sensor
    ''' </summary>
    ''' <param name="int_Temp_Typ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SPP_Temp_Typ(ByVal int_Temp_Typ As Integer) As String
        Dim str_Temp_Typ As String = Nothing

        ' Code 0 means no sensor is present and 1 to 10 name the part. Other codes return Nothing.
        Select Case int_Temp_Typ
            Case Is = 0
                str_Temp_Typ = "nicht vorhanden"
            Case Is = 1
                str_Temp_Typ = "LM75"
            Case Is = 2
                str_Temp_Typ = "DS1621"
            Case Is = 3
                str_Temp_Typ = "MCP9808"
            Case Is = 4
                str_Temp_Typ = "TC74"
            Case Is = 5
                str_Temp_Typ = "LM35"
            Case Is = 6
                str_Temp_Typ = "DS18B20"
            Case Is = 7
                str_Temp_Typ = "BME2280"
            Case Is = 8
                str_Temp_Typ = "TQS3"
            Case Is = 9
                str_Temp_Typ = "TQS4"
            Case Is = 10
                str_Temp_Typ = "AM2315"
        End Select

        Return str_Temp_Typ
    End Function

End Class
