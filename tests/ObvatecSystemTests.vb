Imports System.IO
Imports OBVATEC

' Jobs 19 to 22: dates, extras, system information and the log file.
Public Class ObvatecSystemTests

    ' Job 19: Date_Time conversions.
    <Fact>
    Public Sub Date_Time_Umrechnungen()
        ' 3661 seconds are 1 hour (3600), 1 minute (60) and 1 second, so each field reads 01.
        Assert.Equal("01:01:01", Date_Time.Seconds2Time(3661))
        ' Leap_Year answers with text, "1" for a leap year and "2" for a common year. 2024 is
        ' divisible by 4, so it gives "1".
        Assert.Equal("1", Date_Time.Leap_Year(2024))
        Assert.Equal("2", Date_Time.Leap_Year(2023))
        ' The second argument picks the unit: 0 counts seconds and 1 counts milliseconds. One
        ' minute after the epoch is therefore 60 or 60000.
        Assert.Equal("60", Date_Time.DateTime2UNIX("01/01/1970 00:01:00", 0))
        Assert.Equal("60000", Date_Time.DateTime2UNIX("01/01/1970 00:01:00", 1))
        Assert.Equal("01.01.1970 00:01:00", Date_Time.UNIX2DateTime("60", 0))
        ' With unit 1 the input is read as milliseconds, so 1500 becomes 1 second and a ".500"
        ' fraction.
        Assert.Equal("01.01.1970 00:00:01.500", Date_Time.UNIX2DateTime("1500", 1))
        Dim jahreszeiten = {New Date(2000, 3, 20), New Date(2000, 6, 21), New Date(2000, 9, 22), New Date(2000, 12, 21)}
        ' The expected dates go through ToShortDateString, so the comparison follows the current
        ' culture's date format.
        Assert.Equal(jahreszeiten.Select(Function(d) d.ToShortDateString()).ToArray(), Date_Time.Get_Jahreszeit_Anfang(2000))
        Dim tz = TimeZone.CurrentTimeZone
        ' The expected lines come from the same TimeZone calls for 2024, the year of the date
        ' passed in.
        Assert.Equal({"Aktuelle Zeitzone: " & tz.StandardName, "Beginn der Sommerzeit: " & CStr(tz.GetDaylightChanges(2024).Start), "Ende der Sommerzeit: " & CStr(tz.GetDaylightChanges(2024).End)},
                     Date_Time.Get_Zeitumstellung(New Date(2024, 1, 15)))
    End Sub

    ' Whole days roll into the date part; century years are leap years only every 400 years.
    <Fact>
    Public Sub Date_Time_Randfaelle()
        ' 90000 seconds are 25 hours. Only the time of day is shown, so 1 hour is left.
        Assert.Equal("01:00:00", Date_Time.Seconds2Time(90000))
        ' 1900 is divisible by 100 but not by 400, so it is a common year.
        Assert.Equal("2", Date_Time.Leap_Year(1900))
        Assert.Equal("1", Date_Time.Leap_Year(2000))
    End Sub

    ' Job 20: Extras checks and string helpers.
    <Fact>
    Public Sub Extras_Pruefungen()
        Assert.Equal(24, Extras.Check_Alter(New Date(1990, 6, 15), New Date(2014, 6, 15)))
        ' A year counts only once the birthday is reached, so the day before gives 23.
        Assert.Equal(23, Extras.Check_Alter(New Date(1990, 6, 15), New Date(2014, 6, 14)))
        Assert.Equal("Groesse aepfel", Extras.Check_Umlaute("Größe Äpfel"))
        Assert.Equal("Strasse", Extras.Check_Umlaute("Strasse"))
        Assert.Equal(1, Extras.Check_Mail("max.muster@example.com"))
        Assert.Equal(0, Extras.Check_Mail("max.muster@example"))
        ' A top-level domain of six letters such as "museum" is rejected, as is a domain without a
        ' dot.
        Assert.Equal(0, Extras.Check_Mail("max@example.museum"))
        Assert.Equal("Ha", Extras.Left("Hallo", 2))
        ' A count longer than the text returns the whole text.
        Assert.Equal("Hallo", Extras.Left("Hallo", 9))
        Assert.Equal("llo", Extras.Right("Hallo", 3))
        ' The expected text is a user name, " - Code: " and a number from 544 to 552.
        Assert.Matches("^\w+ - Code: 5(4[4-9]|5[0-2])$", Extras.Check_User_Rights())
        Assert.True(Extras.Send_Ping("127.0.0.1") >= 0)
        ' With no host the result is -1 as a Long.
        Assert.Equal(-1L, Extras.Send_Ping(Nothing))
    End Sub

    ' Job 20: Check_File, Open_File and Open_Programm find the file and start it; a missing file gives 0.
    <Fact>
    Public Sub Extras_DateiUndProgramm()
        ' A GUID folder under the temp path keeps runs from meeting each other's files.
        Dim ordner = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(ordner)
        Try
            ' The script creates the file named by its first argument and does nothing without
            ' one. Its lines end in LF so the shebang line works.
            File.WriteAllText(Path.Combine(ordner, "start.sh"), "#!/bin/sh" & vbLf & "[ -n ""$1"" ] && touch ""$1""" & vbLf)
            ' The script needs the execute bit before it can be started, so the test waits for
            ' chmod to finish.
            Process.Start("chmod", "+x " & Path.Combine(ordner, "start.sh")).WaitForExit()
            Assert.Equal(1, Extras.Check_File(ordner, "start.sh"))
            Assert.Equal(0, Extras.Check_File(ordner, "fehlt.sh"))
            Assert.Equal(0, Extras.Open_File(ordner, "fehlt.sh"))
            Assert.Equal(0, Extras.Open_Programm(ordner, "fehlt.sh", "", 0))
            Dim marke = Path.Combine(ordner, "gelaufen")
            Assert.Equal(1, Extras.Open_Programm(ordner, "start.sh", marke, 0))
            ' The program starts without being waited on, so the marker is polled every 50 ms for
            ' up to 10 seconds.
            Dim bis = Date.Now.AddSeconds(10)
            While Not File.Exists(marke) AndAlso Date.Now < bis
                Threading.Thread.Sleep(50)
            End While
            Assert.True(File.Exists(marke))
            Assert.Equal(1, Extras.Open_File(ordner, "start.sh"))
        Finally
            ' The pause gives the last started script time to end before its folder is removed.
            Threading.Thread.Sleep(500)
            Directory.Delete(ordner, True)
        End Try
    End Sub

    ' Job 21: what Mono serves of Info (Get_IP needs WMI, which Mono does not implement).
    <Fact>
    Public Sub Info_Werte()
        Assert.Equal(GetType(Info).Assembly.GetName().Version.ToString(), Info.Get_DLL_Version())
        Assert.Equal(Environment.OSVersion.Version.ToString(), Info.Get_OS_Version())
        Assert.False(String.IsNullOrEmpty(Info.Get_Windows_Version()))
        ' The RAM is whole gigabytes with a comma decimal, for example "8,00 GB".
        Assert.Matches("^[1-9][0-9]*,00 GB$", Info.Get_RAM())
    End Sub

    ' Job 22: Write_Log makes the folder and appends one stamped line per call.
    <Fact>
    Public Sub Logfile_Write_Log()
        Dim ordner = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Try
            Assert.Equal(1, Logfile.Write_Log(ordner & "\LOG", "System.log", "Eintrag 1"))
            Assert.Equal(1, Logfile.Write_Log(ordner & "\LOG", "System.log", "Eintrag 2"))
            Dim zeilen = File.ReadAllLines(Path.Combine(ordner, "LOG", "System.log"))
            Assert.Equal(2, zeilen.Length)
            Assert.EndsWith(" Eintrag 1", zeilen(0))
            Assert.EndsWith(" Eintrag 2", zeilen(1))
            ' Each line is a timestamp, a space and the message. Cutting the 10 characters of "
            ' Eintrag 2" leaves the stamp, which must lie within a minute of now.
            Assert.True(Date.Now - CDate(zeilen(1).Substring(0, zeilen(1).Length - 10)) < TimeSpan.FromMinutes(1))
        Finally
            Directory.Delete(ordner, True)
        End Try
    End Sub

End Class
