Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Tasks
Imports OBVATEC

' Jobs 25 to 29: board codes, RTC weekdays, SPP3 and TQS3 over TCP, and what runs of Serial_Port without a port.
Public Class ObvatecGeraetTests

    ' Job 25: MC_Info decodes the board's codes.
    <Fact>
    Public Sub MC_Info_Dekodiert()
        Assert.Equal("PIC18F97J60", MC_Info.SPP_MC_Type(1))
        Assert.Equal("2.3 Professional", MC_Info.SPP_Hardware_Version(23, "P"))
        Assert.Equal("16 MHz", MC_Info.SPP_Hardware_Frequency(16))
        Assert.Equal("1.2", MC_Info.SPP_Software_Version(12))
        Assert.Equal("4.0", MC_Info.SPP_Prot_Version(40))
        Assert.Equal("On", MC_Info.SPP_Bootloader_Mode(1))
        Assert.Equal("Off", MC_Info.SPP_Debug_Mode(0))
        Assert.Equal("I2C Bus - 400 KHz", MC_Info.SPP_Interface_on_Board(1, 4))
        Assert.Equal("115200 Baud", MC_Info.SPP_Baudrate(3))
        Assert.Equal("Uhrzeit lesen", MC_Info.SPP3_Command_Art(4))
        Assert.Equal("PORTJ", MC_Info.SPP_Digital_Port_Int2Str(8))
        Assert.Equal(8, MC_Info.SPP_Digital_Port_Str2Int("PORTJ"))
        Assert.Equal("MCP794XX", MC_Info.SPP_RTC_Typ(3))
        Assert.Equal("TQS3", MC_Info.SPP_Temp_Typ(8))
    End Sub

    ' Unknown codes give Nothing (or 0 for port names); names match case-insensitively.
    <Fact>
    Public Sub MC_Info_UnbekannteCodes()
        Assert.Null(MC_Info.SPP_MC_Type(6))
        Assert.Equal("unbekannt", MC_Info.SPP_MC_Type(0))
        Assert.Null(MC_Info.SPP_Bootloader_Mode(2))
        Assert.Null(MC_Info.SPP_Debug_Mode(2))
        Assert.Null(MC_Info.SPP_Baudrate(4))
        Assert.Null(MC_Info.SPP3_Command_Art(8))
        Assert.Null(MC_Info.SPP_Digital_Port_Int2Str(9))
        Assert.Null(MC_Info.SPP_RTC_Typ(5))
        Assert.Null(MC_Info.SPP_Temp_Typ(11))
        Assert.Equal(0, MC_Info.SPP_Digital_Port_Str2Int("PORTI"))
        Assert.Equal(1, MC_Info.SPP_Digital_Port_Str2Int("portb"))
        Assert.Equal("2.3 Enterprise", MC_Info.SPP_Hardware_Version(23, "e"))
        Assert.Equal("5. X", MC_Info.SPP_Hardware_Version(5, "X"))
        Assert.Equal("Off ", MC_Info.SPP_Interface_on_Board(0, 0))
        Assert.Equal("SPI Bus - 100 KHz", MC_Info.SPP_Interface_on_Board(2, 1))
        Assert.Equal(" ", MC_Info.SPP_Interface_on_Board(3, 2))
    End Sub

    ' Job 26: weekday mappings per chip both ways, and the PC's weekday in chip numbering.
    <Theory>
    <InlineData("MCP794XX", 1)>
    <InlineData("DS1337", 1)>
    <InlineData("PCF8583", 0)>
    Public Sub RTC_Wochentage(chip As String, sonntag As Integer)
        Dim tage = {"Sonntag", "Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag"}
        For i As Integer = 0 To 6
            Assert.Equal(tage(i), RTC.RTC2Weekday(chip, sonntag + i))
            Assert.Equal(sonntag + i, RTC.Weekday2RTC(chip, tage(i)))
        Next
        Assert.Null(RTC.RTC2Weekday(chip, sonntag + 7))
        Assert.Equal(CInt(Date.Now.DayOfWeek) + sonntag, RTC.System2RTC(chip))
    End Sub

    ' Unknown chips give Nothing / 0; chip and day names match case-insensitively.
    <Fact>
    Public Sub RTC_Unbekannt()
        Assert.Null(RTC.RTC2Weekday("DS3231", 1))
        Assert.Equal(0, RTC.Weekday2RTC("DS3231", "Montag"))
        Assert.Equal(0, RTC.System2RTC("DS3231"))
        Assert.Equal(0, RTC.Weekday2RTC("MCP794XX", "Monday"))
        Assert.Equal(2, RTC.Weekday2RTC("ds1337", "montag"))
    End Sub

    ' A device on 127.0.0.1: reads the sync byte and the frame (anzahl bytes), then answers.
    Private Shared Function Geraet(listener As TcpListener, anzahl As Integer, antwort As String) As Task(Of String)
        Return Task.Run(Function()
                            Using client = listener.AcceptTcpClient()
                                Dim s = client.GetStream()
                                s.ReadTimeout = 5000
                                Dim puffer(255) As Byte
                                Dim n As Integer = 0
                                Do While n < anzahl
                                    Dim r = s.Read(puffer, n, puffer.Length - n)
                                    If r = 0 Then Exit Do
                                    n += r
                                Loop
                                Dim b = Encoding.Default.GetBytes(antwort)
                                s.Write(b, 0, b.Length)
                                Threading.Thread.Sleep(300)
                                Return Encoding.Default.GetString(puffer, 0, n)
                            End Using
                        End Function)
    End Function

    Private Shared ReadOnly Ende As String = ChrW(3) & vbLf & vbCr

    ' Job 27: Send_SSP3_Command sends "S" and the 11-char frame, and returns a well-formed reply.
    ' A badly formed reply gives "Error" (no message box on that path).
    <Theory>
    <InlineData("R?" & "0" & "3" & "2" & "1234", True)>
    <InlineData("R?" & "0" & "3" & "2" & "123", False)>
    Public Sub SPP3_Befehl(kopfUndDaten As String, gut As Boolean)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
            Dim gegenstelle = Geraet(listener, 12, kopfUndDaten & Ende)
            Dim antwort = SPP3.Send_SSP3_Command("127.0.0.1", CStr(port), &H3, &H30, &H32, 1, 2, 3, 4)
            Assert.Equal("S" & ChrW(2) & ChrW(3) & "02" & ChrW(1) & ChrW(2) & ChrW(3) & ChrW(4) & Ende, gegenstelle.Result)
            Assert.Equal(If(gut, kopfUndDaten & Ende, "Error"), antwort)
        Finally
            listener.Stop()
        End Try
    End Sub

    ' SPP3_Check_Daten: exactly 12 chars, "R" first, ETX LF CR last ("~" stands for ETX LF CR).
    <Theory>
    <InlineData("R?0320000~", True)>
    <InlineData("X?0320000~", False)>
    <InlineData("R?032000~", False)>
    <InlineData("R?03200000~", False)>
    <InlineData("R?0320000" & ChrW(3) & vbCr & vbLf, False)>
    <InlineData("R?0320000000", False)>
    Public Sub SPP3_Check_Daten(rohdaten As String, gut As Boolean)
        Assert.Equal(gut, SPP3.SPP3_Check_Daten(rohdaten.Replace("~", ChrW(3) & vbLf & vbCr)))
    End Sub

    ' Job 28: TQS3_Sensor_Read sends "S" and "*B<adr>TR" CR, returns the reply and closes its socket; the parsers take address and temperature.
    <Theory>
    <InlineData("3", "*B3T+21.50C", True)>
    <InlineData("a", "*BAT-03.25C", True)>
    <InlineData("3", "*B3T+21.5C", False)>
    Public Sub TQS3_Lesen(adresse As String, antwort As String, gut As Boolean)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
            GC.Collect() : GC.WaitForPendingFinalizers()
            Dim offen = IO.Directory.GetFiles("/proc/self/fd").Length
            Dim gegenstelle = Geraet(listener, 7, antwort & vbCr)
            Dim ergebnis = TQS3.TQS3_Sensor_Read("127.0.0.1", CStr(port), adresse)
            Assert.Equal("S*B" & adresse.ToUpper() & "TR" & vbCr, gegenstelle.Result)
            Assert.Equal(offen, IO.Directory.GetFiles("/proc/self/fd").Length)
            If Not gut Then
                Assert.Equal("Error", ergebnis)
                Return
            End If
            Assert.Equal(antwort & vbCr, ergebnis)
            Assert.Equal(adresse.ToUpper(), TQS3.TQS3_Adresse_Auslesen(ergebnis))
            Assert.Equal(antwort.Substring(4, 6), TQS3.TQS3_Temperatur_Auslesen(ergebnis, 0))
            Assert.Equal(antwort.Substring(4, 6) & " °C", TQS3.TQS3_Temperatur_Auslesen(ergebnis, 1))
        Finally
            listener.Stop()
        End Try
    End Sub

    ' TQS3_Check_Daten: exactly 12 chars, "*B" first, "C" CR last.
    <Theory>
    <InlineData("*B3T+21.50C~", True)>
    <InlineData("*A3T+21.50C~", False)>
    <InlineData("*B3T+21.50X~", False)>
    <InlineData("*B3T+21.5C~", False)>
    Public Sub TQS3_Check_Daten(rohdaten As String, gut As Boolean)
        Assert.Equal(gut, TQS3.TQS3_Check_Daten(rohdaten.Replace("~", vbCr)))
    End Sub

    ' Job 29 (port job): without a port only the check runs; a new instance reports its port closed.
    <Fact>
    Public Sub Serial_Port_Geschlossen()
        Assert.Equal(0, New Serial_Port().COM_PORT_Check())
    End Sub

    ' Job 29: make_crc_8bit chains an MSB-first CRC-8 (polynomial 1Dh) and returns at once, with no
    ' message box. It runs on a thread of its own, so a box would fail the test instead of hanging it.
    <Fact>
    Public Sub Serial_Port_Crc8()
        Dim port As New Serial_Port()
        Dim crc As New List(Of Byte)
        Dim rechner As New Threading.Thread(Sub() crc.AddRange({port.make_crc_8bit(0, &H1), port.make_crc_8bit(0, &H80), port.make_crc_8bit(&H26, &H1)})) With {.IsBackground = True}
        rechner.Start()
        Assert.True(rechner.Join(5000), "make_crc_8bit did not return")
        Assert.Equal(New Byte() {&H1D, &H26, &HD4}, crc)
    End Sub

End Class
