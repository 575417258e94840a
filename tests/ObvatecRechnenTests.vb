Imports OBVATEC

' Jobs 16, 17, 18, 23, 24: the library's pure conversions and checks.
Public Class ObvatecRechnenTests

    ' Job 16: every Converter call.
    <Fact>
    Public Sub Converter_RechnetUm()
        Assert.Equal("0x00FF", Converter.Dez2Hex("255", 4, True))
        Assert.Equal("00000101", Converter.Dez2Bin(5, 8))
        Assert.Equal("255", Converter.Hex2Dez("0xFF", 0))
        Assert.Equal("00001010", Converter.Hex2Bin("0xA", 8))
        Assert.Equal("11", Converter.Bin2Dez("1011", 0))
        Assert.Equal("000B", Converter.Bin2Hex("1011", 4))
        Assert.Equal("12.50 %", Converter.Dez2Percent(25, 200))
        Assert.Equal("2.50 Volt", Converter.ADC2Volt(512, 1024, 5))
        Assert.Equal("50.00 °C", Converter.ADC2Unit(512, 1024, 100, "°C"))
        Assert.Equal(1, Converter.Number_Even(4))
        Assert.Equal(1, Converter.Number_Odd(7))
        Assert.Equal("olleH", Converter.Reverse_String("Hello"))
        Assert.Equal("C3B2A1", Converter.Reverse_Byte("A1B2C3"))
    End Sub

    ' Reverse_Byte: even length swaps pairs, odd length gives "3", empty gives "2".
    <Theory>
    <InlineData("A1B2", "B2A1")>
    <InlineData("ABC", "3")>
    <InlineData("", "2")>
    Public Sub Reverse_Byte_Zweige(eingabe As String, erwartet As String)
        Assert.Equal(erwartet, Converter.Reverse_Byte(eingabe))
    End Sub

    ' Number_Even / Number_Odd: 1 = yes, 0 = no, 2 = zero; negative numbers work through "And 1".
    <Theory>
    <InlineData(3, 0, 1)>
    <InlineData(-4, 1, 0)>
    <InlineData(-3, 0, 1)>
    <InlineData(0, 2, 2)>
    Public Sub Gerade_Ungerade(zahl As Integer, gerade As Integer, ungerade As Integer)
        Assert.Equal(gerade, Converter.Number_Even(zahl))
        Assert.Equal(ungerade, Converter.Number_Odd(zahl))
    End Sub

    ' Padding never cuts, negative values give two's complement, unlisted references are not scaled.
    <Fact>
    Public Sub Converter_Randfaelle()
        Assert.Equal("1000", Converter.Dez2Hex("4096", 2, False))
        Assert.Equal("FFFFFFFF", Converter.Dez2Hex("-1", 0, False))
        Assert.Equal("0255", Converter.Hex2Dez("FF", 4))
        Assert.Equal("1.65 Volt", Converter.ADC2Volt(512, 1024, 3.3))
        Assert.Equal("12.00 Volt", Converter.ADC2Volt(512, 1024, 12))
    End Sub

    ' Job 17: Check_Prime, 0 and 1 are no primes, square numbers are caught.
    <Theory>
    <InlineData(0, 0)>
    <InlineData(1, 0)>
    <InlineData(2, 1)>
    <InlineData(25, 0)>
    <InlineData(49, 0)>
    <InlineData(97, 1)>
    Public Sub Check_Prime(zahl As Integer, erwartet As Integer)
        Assert.Equal(erwartet, Calc.Check_Prime(zahl))
    End Sub

    ' Job 18: Encrypt_String and Decrypt_String round trip, also beyond one block; a fresh IV each time.
    <Fact>
    Public Sub Crypt_Rundreise()
        Dim text = "Grüße aus der Werkstatt " & New String("x"c, 500)
        Dim verschluesselt = Crypt.Encrypt_String(text, "Schlüssel")
        Assert.NotEqual(text, verschluesselt)
        Assert.NotEqual(verschluesselt, Crypt.Encrypt_String(text, "Schlüssel"))
        Assert.Equal(text, Crypt.Decrypt_String(verschluesselt, "Schlüssel"))
    End Sub

    ' Job 23: the aviation unit conversions, with and without unit.
    <Fact>
    Public Sub Luftfahrt_Umrechnungen()
        Assert.Equal("0001.00 NM", Luftfahrt.KM2NM(1.852, 1))
        Assert.Equal("0001.85", Luftfahrt.NM2KM(1, 0))
        Assert.Equal("0100.00 kn", Luftfahrt.KMH2KTS(185.2, 1))
        Assert.Equal("0185.20 km/h", Luftfahrt.KTS2KMH(100, 1))
        Assert.Equal("3281.00 ft", Luftfahrt.Meter2Feet(1000, 1))
        Assert.Equal("1000.00 m", Luftfahrt.Feet2Meter(3281, 1))
        Assert.Equal("0196.85 ft/Min", Luftfahrt.MtrSEK2FeetMin(1, 1))
        Assert.Equal("0001.00 m/Sek", Luftfahrt.FeetMIN2MtrSEK(196.85, 1))
        Assert.Equal("0005.00 °Spread", Luftfahrt.Get_Spread(15, 10, 1))
        Assert.Equal("2000.00 Ft", Luftfahrt.Get_Ceiling_FT(5, 1))
        Assert.Equal("0610.00 m", Luftfahrt.Get_Ceiling_MTR(5, 1))
        Assert.Equal("0010.00 km", Luftfahrt.ICAO_CM2KM(2, 1))
        Assert.Equal("0002.00 cm", Luftfahrt.ICAO_KM2CM(10, 1))
        Assert.Equal("", Luftfahrt.KM2NM(1, 2))
    End Sub

    ' Job 24: C/F/K conversions; a negative result keeps its sign, an unknown unit flag gives "".
    <Fact>
    Public Sub Temperatur_Umrechnungen()
        Assert.Equal("0077.00", Temperatur.C2F(25, 0))
        Assert.Equal("0273.15K", Temperatur.C2K(0, 1))
        Assert.Equal("0100.00°C", Temperatur.F2C(212, 1))
        Assert.Equal("0273.15K", Temperatur.F2K(32, 1))
        Assert.Equal("-0273.15", Temperatur.K2C(0, 0))
        Assert.Equal("0212.00°F", Temperatur.K2F(373.15, 1))
        Assert.Equal("", Temperatur.C2F(25, 2))
    End Sub

End Class
