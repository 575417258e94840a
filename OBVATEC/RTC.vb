Option Compare Text

''' <summary>
''' Maps weekdays between DayOfWeek, German day names and chip numbering. "MCP794XX" and "DS1337"
''' use 1 = Sunday to 7 = Saturday. "PCF8583" uses 0 = Sunday to 6 = Saturday.
''' </summary>
Public Class RTC

    ''' <summary>
    ''' An unknown chip type or an out-of-range number returns Nothing.
    ''' </summary>
    Public Shared Function RTC2Weekday(ByVal str_RTC_Typ As String, ByVal int_Wochentag As Integer) As String
        ' str_Day stays Nothing unless both the chip type and the number hit a Case. No branch has
        ' a Case Else, so every miss falls through to the Return. The three tables here must stay
        ' the inverse of those in Weekday2RTC and System2RTC, or round trips between them break.
        Dim str_Day As String = Nothing
        ' Option Compare Text makes these Select Case string matches case-insensitive, so "ds1337"
        ' or "montag" also match.
        Select Case str_RTC_Typ
            ' The match is on the whole text with case ignored. "mcp794xx" matches, but a longer
            ' part name that only starts with "MCP794" does not.
            Case "MCP794XX"
                ' Valid numbers are 1 to 7, starting at Sunday. "MCP794XX" with 2 gives "Montag".
                ' A 0 or an 8 matches nothing and returns Nothing.
                Select Case int_Wochentag
                    Case 1
                        str_Day = "Sonntag"
                    Case 2
                        str_Day = "Montag"
                    Case 3
                        str_Day = "Dienstag"
                    Case 4
                        str_Day = "Mittwoch"
                    Case 5
                        str_Day = "Donnerstag"
                    Case 6
                        str_Day = "Freitag"
                    Case 7
                        str_Day = "Samstag"
                End Select
            ' This table is identical to the "MCP794XX" one, so both chips give the same name for
            ' the same number.
            Case "DS1337"
                Select Case int_Wochentag
                    Case 1
                        str_Day = "Sonntag"
                    Case 2
                        str_Day = "Montag"
                    Case 3
                        str_Day = "Dienstag"
                    Case 4
                        str_Day = "Mittwoch"
                    Case 5
                        str_Day = "Donnerstag"
                    Case 6
                        str_Day = "Freitag"
                    Case 7
                        str_Day = "Samstag"
                End Select
            ' This numbering is one lower than the other two chips. 0 is Sunday here, and 7
            ' matches nothing, so "PCF8583" with 7 returns Nothing.
            Case "PCF8583"
                Select Case int_Wochentag
                    Case 0
                        str_Day = "Sonntag"
                    Case 1
                        str_Day = "Montag"
                    Case 2
                        str_Day = "Dienstag"
                    Case 3
                        str_Day = "Mittwoch"
                    Case 4
                        str_Day = "Donnerstag"
                    Case 5
                        str_Day = "Freitag"
                    Case 6
                        str_Day = "Samstag"
                End Select
        End Select
        ' For every valid number n, Weekday2RTC with the same type and this name gives n back. For
        ' example "DS1337" with 5 gives "Donnerstag", which maps back to 5.
        Return str_Day
    End Function

    ''' <summary>
    ''' Returns today's weekday in the numbering of the given chip, which is the value RTC2Weekday
    ''' expects for that type. On a Wednesday, "MCP794XX" and "DS1337" give 4 and "PCF8583" gives 3.
    ''' </summary>
    Public Shared Function System2RTC(ByVal str_RTC_Typ As String) As Integer
        ' Uses the local clock, not UTC.
        Dim dt_now As DateTime = System.DateTime.Now

        ' An unknown chip type leaves the default 0, which for "PCF8583" also means Sunday.
        Dim int_Day As Integer
        ' Option Compare Text applies here too, so the chip type is matched without regard to
        ' case, as in RTC2Weekday.
        Select Case str_RTC_Typ
            Case "MCP794XX"
                ' All seven DayOfWeek values have a Case, so int_Day is always set once the chip
                ' type is known.
                Select Case dt_now.DayOfWeek
                    Case DayOfWeek.Sunday
                        int_Day = 1
                    Case DayOfWeek.Monday
                        int_Day = 2
                    Case DayOfWeek.Tuesday
                        int_Day = 3
                    Case DayOfWeek.Wednesday
                        int_Day = 4
                    Case DayOfWeek.Thursday
                        int_Day = 5
                    Case DayOfWeek.Friday
                        int_Day = 6
                    Case DayOfWeek.Saturday
                        int_Day = 7
                End Select
            Case "DS1337"
                Select Case dt_now.DayOfWeek
                    Case DayOfWeek.Sunday
                        int_Day = 1
                    Case DayOfWeek.Monday
                        int_Day = 2
                    Case DayOfWeek.Tuesday
                        int_Day = 3
                    Case DayOfWeek.Wednesday
                        int_Day = 4
                    Case DayOfWeek.Thursday
                        int_Day = 5
                    Case DayOfWeek.Friday
                        int_Day = 6
                    Case DayOfWeek.Saturday
                        int_Day = 7
                End Select
            Case "PCF8583"
                ' For "PCF8583" the result equals CInt(DayOfWeek). For the other two it is that
                ' value plus one.
                Select Case dt_now.DayOfWeek
                    Case DayOfWeek.Sunday
                        int_Day = 0
                    Case DayOfWeek.Monday
                        int_Day = 1
                    Case DayOfWeek.Tuesday
                        int_Day = 2
                    Case DayOfWeek.Wednesday
                        int_Day = 3
                    Case DayOfWeek.Thursday
                        int_Day = 4
                    Case DayOfWeek.Friday
                        int_Day = 5
                    Case DayOfWeek.Saturday
                        int_Day = 6
                End Select
        End Select
        ' Passing this result to RTC2Weekday with the same type gives today's German day name. An
        ' unknown type returns 0, and RTC2Weekday turns that into Nothing for "MCP794XX" and
        ' "DS1337".
        Return int_Day

    End Function

    ''' <summary>
    ''' Day names must be German. An unknown type or name returns 0, the same as Sunday on
    ''' "PCF8583".
    ''' </summary>
    Public Shared Function Weekday2RTC(ByVal str_RTC_Typ As String, ByVal str_Wochentag As String) As Integer
        ' The 0 also marks no match. For "MCP794XX" and "DS1337" a 0 is outside 1 to 7, so it
        ' cannot be mistaken for a day.
        Dim int_Wochentag As Integer = 0
        Select Case str_RTC_Typ
            Case "MCP794XX"
                ' The names are exactly the strings RTC2Weekday returns, so its output can be
                ' passed straight back in. "Freitag" gives 6 here, but 5 under "PCF8583".
                Select Case str_Wochentag
                    Case "Sonntag"
                        int_Wochentag = 1
                    Case "Montag"
                        int_Wochentag = 2
                    Case "Dienstag"
                        int_Wochentag = 3
                    Case "Mittwoch"
                        int_Wochentag = 4
                    Case "Donnerstag"
                        int_Wochentag = 5
                    Case "Freitag"
                        int_Wochentag = 6
                    Case "Samstag"
                        int_Wochentag = 7
                End Select
            Case "DS1337"
                Select Case str_Wochentag
                    Case "Sonntag"
                        int_Wochentag = 1
                    Case "Montag"
                        int_Wochentag = 2
                    Case "Dienstag"
                        int_Wochentag = 3
                    Case "Mittwoch"
                        int_Wochentag = 4
                    Case "Donnerstag"
                        int_Wochentag = 5
                    Case "Freitag"
                        int_Wochentag = 6
                    Case "Samstag"
                        int_Wochentag = 7
                End Select
            ' Each value is one lower than in the other two tables. "Sonntag" gives 0, which
            ' cannot be told apart from a failed match for this chip.
            Case "PCF8583"
                Select Case str_Wochentag
                    Case "Sonntag"
                        int_Wochentag = 0
                    Case "Montag"
                        int_Wochentag = 1
                    Case "Dienstag"
                        int_Wochentag = 2
                    Case "Mittwoch"
                        int_Wochentag = 3
                    Case "Donnerstag"
                        int_Wochentag = 4
                    Case "Freitag"
                        int_Wochentag = 5
                    Case "Samstag"
                        int_Wochentag = 6
                End Select
        End Select
        ' Only names that match a Case under a known chip type change the result. Any English name
        ' or misspelling returns 0.
        Return int_Wochentag
    End Function


End Class
