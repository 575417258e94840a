''' <summary>
''' Converter for Date Time
''' </summary>
Public Class Date_Time

    ''' <summary>
    ''' Converter Seconds to Time
    ''' </summary>
    ''' <param name="nSeconds">Seconds</param>
    ''' <param name="sFormat">Output Format; see https://msdn.microsoft.com/en-us/library/8kb3ddd4.aspx for further information</param>
    ''' <returns>String in Time</returns>
    Public Shared Function Seconds2Time(ByVal nSeconds As Long, Optional sFormat As String = "HH:mm:ss") As String
        Dim dDate As Date
        ' A time-only CDate gives midnight of day one, so whole days roll into the date part. With
        ' "HH:mm:ss", 90000 seconds shows "01:00:00". Negative seconds throw.
        dDate = CDate("00:00:00")
        dDate = dDate.AddSeconds(nSeconds)
        Return dDate.ToString(sFormat)
    End Function

    ''' <summary>
    ''' Returns Leap Year
    ''' </summary>
    ''' <param name="int_Jahr">Year</param>
    ''' <returns>1 = Leap Year; 2 = No Leap Year</returns>
    Public Shared Function Leap_Year(ByVal int_Jahr As Integer) As String
        ' The function returns String, so the 1 and 2 come back as "1" and "2". Years outside 1 to
        ' 9999 throw.
        If (DateTime.IsLeapYear(int_Jahr) = True) Then
            Return 1
        Else
            Return 2
        End If

    End Function

    ''' <summary>
    ''' Returns Date-Time as UNIX-Timestamp
    ''' </summary>
    ''' <param name="str_DateTime">DateTimeString</param>
    ''' <param name="int_MS">With milliseconds: 1 = Yes; 0 = No</param>
    Public Shared Function DateTime2UNIX(ByVal str_DateTime As String, ByVal int_MS As Integer) As String
        Dim str_Timestamp As String = Nothing
        If int_MS = 1 Then
            ' Both strings are parsed by current-culture rules. No time-zone conversion is done.
            ' Milliseconds are whole seconds times 1000, so "01/01/1970 00:01:00" gives 60 or
            ' 60000.
            str_Timestamp = DateDiff("s", "01/01/1970 00:00:00", str_DateTime) * 1000
        Else
            str_Timestamp = DateDiff("s", "01/01/1970 00:00:00", str_DateTime)
        End If
        Return str_Timestamp
    End Function

    ''' <summary>
    ''' Returns UNIX-Timestamp as Date-TIme
    ''' </summary>
    ''' <param name="str_UnixTime">UnixTimeString</param>
    ''' <param name="int_MS">With milliseconds: 1 = Yes; 0 = No</param>
    Public Shared Function UNIX2DateTime(ByVal str_UnixTime As String, ByVal int_MS As Integer) As String
        Dim date_DateTime As DateTime = Nothing
        Dim dbl_UnixTime As Double = Nothing
        Dim str_Return As String = Nothing
        ' CDbl uses the current culture's decimal separator.
        dbl_UnixTime = CDbl(str_UnixTime)
        If int_MS = 1 Then
            ' The epoch has an unspecified Kind, so the result is not shifted to local time. "yyy"
            ' prints at least three year digits.
            date_DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0).AddMilliseconds(dbl_UnixTime)
            str_Return = date_DateTime.ToString("dd.MM.yyy HH:mm:ss.fff")
        Else
            date_DateTime = New DateTime(1970, 1, 1, 0, 0, 0).AddSeconds(dbl_UnixTime)
            str_Return = date_DateTime.ToString("dd.MM.yyy HH:mm:ss")
        End If
        Return str_Return
    End Function
    ''' <summary>
    ''' Returns Start of Seasons - Format dd.mm.yyyy 
    ''' </summary>
    ''' <param name="int_Jahr">Year</param>
    ''' <returns>Array with Spring, Summer, Herbst, Winter</returns>
    Public Shared Function Get_Jahreszeit_Anfang(int_Jahr As Integer) As Array

        ' int_Basisjahr is always 2000. Each season is the base value plus (year - 2000) * 365.24 days
        ' plus a fixed offset. 0.0416... is 1/24 day (one hour) and 0.0833... is two hours.
        Dim int_Basisjahr As Integer = DateSerial(2000, 3, 20).Year
        Dim Date_Frühling As Date = Date.FromOADate(36605.319 + ((int_Jahr - int_Basisjahr) * 365.24) + 0.041666666666666664).Date
        ' ShortDate follows the current culture, so the text is not always dd.mm.yyyy.
        Dim str_Frühling As String = FormatDateTime(Date_Frühling, DateFormat.ShortDate)
        ' CInt rounds half to even, so the small correction changes in steps of 12 years from
        ' 2000.
        Dim Date_Sommer As Date = Date.FromOADate(36605.319 + ((int_Jahr - int_Basisjahr) * 365.24) + 92.76 + 0.083333333333333329 + (CInt((int_Jahr - int_Basisjahr) / 12) * 0.1)).Date
        Dim str_Sommer As String = FormatDateTime(Date_Sommer, DateFormat.ShortDate)
        Dim Date_Herbst As Date = Date.FromOADate(36605.319 + ((int_Jahr - int_Basisjahr) * 365.24) + 186.41 + 0.083333333333333329 + (CInt((int_Jahr - int_Basisjahr) / 12) * 0.02)).Date
        Dim str_Herbst As String = FormatDateTime(Date_Herbst, DateFormat.ShortDate)
        Dim Date_Winter As Date = Date.FromOADate(36605.319 + ((int_Jahr - int_Basisjahr) * 365.24) + 276.26 + 0.041666666666666664 + (CInt((int_Jahr - int_Basisjahr) / 12) * 0.2)).Date
        Dim str_Winter As String = FormatDateTime(Date_Winter, DateFormat.ShortDate)
        Return {str_Frühling, str_Sommer, str_Herbst, str_Winter}

    End Function

    ''' <summary>
    ''' Returns Sommer- and Wintertime
    ''' </summary>
    ''' <param name="dt_Datum">Date_TIme in Syntax DateTime.Now or similar</param>
    ''' <returns>Array with actual Time, Start of Daylight Saving Time, End of Daylight Saving Time - in String</returns>
    Public Shared Function Get_Zeitumstellung(ByVal dt_Datum As DateTime) As Array
        Dim str_Zone As String, str_Sommerstart As String, str_Sommerende As String
        Dim tz As TimeZone = TimeZone.CurrentTimeZone
        If tz.IsDaylightSavingTime(dt_Datum) Then
            str_Zone = "Aktuelle Zeitzone: " & tz.DaylightName
        Else
            str_Zone = "Aktuelle Zeitzone: " & tz.StandardName
        End If
        ' Start and End come from the local machine's time zone for the year of dt_Datum and are
        ' formatted by the current culture.
        str_Sommerstart = "Beginn der Sommerzeit: " & tz.GetDaylightChanges(Year(dt_Datum)).Start
        str_Sommerende = "Ende der Sommerzeit: " & tz.GetDaylightChanges(Year(dt_Datum)).End
        tz = Nothing
        Return {str_Zone, str_Sommerstart, str_Sommerende}
    End Function
End Class
