Imports System.IO
Imports OBVATEC

' INI_Datei keeps its file name in a Shared field: tests that use it share one collection.
<Collection("INI_Datei")>
Public Class INI_DateiTests

    Private ReadOnly Sektionen As String() = {"IP", "Subnet", "Router", "Gateway", "DNS", "Server"}

    ' Job 12 (issue 4): the network fields are saved as frm_Main does and load back from the file.
    <Fact>
    Public Sub Netzwerk_RundreiseDurchDatei()
        Dim datei = Path.GetTempFileName()
        File.Delete(datei)
        Try
            Dim cfgini As New INI_Datei(datei)
            For s As Integer = 0 To Sektionen.Length - 1
                For k As Integer = 0 To 3
                    INI_Datei.Wert_Schreiben(Sektionen(s), CStr(k), CStr(10 * s + k))
                Next
            Next
            INI_Datei.Wert_Schreiben("Port", "L", "144")
            INI_Datei.Wert_Schreiben("Port", "H", "31")

            Dim neu As New INI_Datei(datei)
            For s As Integer = 0 To Sektionen.Length - 1
                For k As Integer = 0 To 3
                    Assert.Equal(CStr(10 * s + k), INI_Datei.Wert_Lesen(Sektionen(s), CStr(k), "", 1024))
                Next
            Next
            Assert.Equal("144", INI_Datei.Wert_Lesen("Port", "L", "", 1024))
            Assert.Equal("31", INI_Datei.Wert_Lesen("Port", "H", "", 1024))
            Dim zeilen = File.ReadAllLines(datei)
            Assert.Equal({"[IP]", "0=0", "1=1", "2=2", "3=3", "[Subnet]"}, zeilen.Take(6).ToArray())
            Assert.Equal(7 + 26, zeilen.Length)
        Finally
            File.Delete(datei)
        End Try
    End Sub

    ' A missing file, section or key gives the default, cut to size - 1 like the Windows call; values are cut too.
    <Fact>
    Public Sub Fehlend_GibtStandardGekuerzt()
        Dim datei = Path.GetTempFileName()
        File.Delete(datei)
        Try
            Dim cfgini As New INI_Datei(datei)
            Assert.Equal("abc", INI_Datei.Wert_Lesen("IP", "0", "abcdef", 4))
            File.WriteAllLines(datei, {"[IP]", "0 = 192", "[Port]", "L=123456"})
            Assert.Equal("192", INI_Datei.Wert_Lesen("ip", "0", "x", 1024))
            Assert.Equal("x", INI_Datei.Wert_Lesen("IP", "1", "x", 1024))
            Assert.Equal("x", INI_Datei.Wert_Lesen("DNS", "0", "x", 1024))
            Assert.Equal("x", INI_Datei.Wert_Lesen("Port", "0", "x", 1024))
            Assert.Equal("12", INI_Datei.Wert_Lesen("Port", "L", "", 3))
        Finally
            File.Delete(datei)
        End Try
    End Sub

    ' Writing one key replaces only its value, adds a new key at the end of its section and a new section at the end.
    <Fact>
    Public Sub Schreiben_LaesstAndereStehen()
        Dim datei = Path.GetTempFileName()
        Try
            File.WriteAllLines(datei, {"; Kommentar", "[IP]", "0=192", "1=168", "", "[Port]", "L=144"})
            Dim cfgini As New INI_Datei(datei)
            INI_Datei.Wert_Schreiben("IP", "1", "10")
            INI_Datei.Wert_Schreiben("IP", "2", "7")
            INI_Datei.Wert_Schreiben("DNS", "0", "8")
            Assert.Equal({"; Kommentar", "[IP]", "0=192", "1=10", "2=7", "", "[Port]", "L=144", "[DNS]", "0=8"}, File.ReadAllLines(datei))
        Finally
            File.Delete(datei)
        End Try
    End Sub

End Class
