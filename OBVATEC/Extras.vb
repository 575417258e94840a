' Independent shared helpers that compute an age, transliterate German umlauts, test an e-mail
' pattern, check for and launch files and programs, report the current Windows user's role, time a
' ping, and take clamped left and right substrings. No state is shared between methods, and each
' can be called on its own. Several report results as integer codes instead of exceptions: 1 for
' success, 0 when the file or pattern is absent, 2 when starting a program throws, and -1 when a
' ping fails.
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Security.Principal
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Diagnostics

''' <summary>
''' Some Extras
''' </summary>
Public Class Extras

    ''' <summary>
    ''' Returns Years
    ''' </summary>
    ''' <param name="gebTag">Start Date</param>
    ''' <param name="heute">End Date</param>
    Public Shared Function Check_Alter(ByVal gebTag As System.DateTime, ByVal heute As System.DateTime) As Integer
        ' The age is the year difference, lowered by one if this year's anniversary is still
        ' ahead. For example, gebTag 2000-06-15 and heute 2024-03-01 give 24, but 2024-06-15 is
        ' later than heute, so the result is 23.
        Dim alter As Integer = Nothing
        Dim geburtstagdiesesjahr As DateTime
        alter = heute.Year - gebTag.Year
        ' AddYears moves a 29 February birth date to 28 February in non-leap years, so that day
        ' already counts as the birthday. The comparison also includes the time of day.
        geburtstagdiesesjahr = gebTag.AddYears(alter)
        If geburtstagdiesesjahr > heute Then
            alter -= 1
        End If
        Return alter
    End Function
    ''' <summary>
    ''' Rewrite String without Umlaute
    ''' </summary>
    ''' <param name="str_String">String to check</param>
    Public Shared Function Check_Umlaute(ByVal str_String As String) As String
        ' CompareMethod.Text matches case-insensitively, so "Ä" also becomes lowercase "ae". Start
        ' 1 and count -1 replace every occurrence. "ß" is compared exactly (Binary): by text it
        ' also matches "ss", which would then grow to "sss".
        str_String = Replace(str_String, "ß", "ss", 1, -1, CompareMethod.Binary)
        ' "ß" is replaced first, so the case-insensitive passes that follow only see umlauts.
        str_String = Replace(str_String, "ä", "ae", 1, -1, CompareMethod.Text)
        str_String = Replace(str_String, "ö", "oe", 1, -1, CompareMethod.Text)
        str_String = Replace(str_String, "ü", "ue", 1, -1, CompareMethod.Text)
        Return str_String
    End Function

    ''' <summary>
    ''' Check EMail Address
    ''' </summary>
    ''' <param name="str_Email">String to check</param>
    Public Shared Function Check_Mail(ByVal str_Email As String) As Integer
        Dim testRegex As Regex = _
         New Regex("^[\w\.\-]+@([\w\-]+\.)*[\w\-]{2,63}\.[a-zA-Z]{2,4}$")
        If testRegex.IsMatch(str_Email) Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Check File
    ''' </summary>
    ''' <param name="str_Path">Path</param>
    ''' <param name="str_Filename">Filename</param>
    Public Shared Function Check_File(ByVal str_Path As String, ByVal str_Filename As String) As Integer
        ' Folder and file name are joined with a backslash, so str_Path should not end with one.
        If IO.File.Exists(str_Path & "\" & str_Filename) Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Start File with Default App
    ''' </summary>
    ''' <param name="str_Path">Path</param>
    ''' <param name="str_Filename">Filename</param>
    Public Shared Function Open_File(ByVal str_Path As String, ByVal str_Filename As String) As Integer

        If IO.File.Exists(str_Path & "\" & str_Filename) Then
            ' Exceptions from Process.Start are not caught here, unlike in Open_Programm.
            System.Diagnostics.Process.Start(IO.Path.Combine(str_Path, str_Filename))
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Start Programm
    ''' </summary>
    ''' <param name="str_Path">Path</param>
    ''' <param name="str_Filename">Filename</param>
    ''' <param name="str_Arguments">Arguments</param>
    ''' <param name="int_Start_Mode_Admin">Start with Adminrights = 1</param>
    Public Shared Function Open_Programm(ByVal str_Path As String, ByVal str_Filename As String, ByVal str_Arguments As String, ByVal int_Start_Mode_Admin As Integer) As Integer

        If IO.File.Exists(str_Path & "\" & str_Filename) Then
            Dim startInfo As New ProcessStartInfo()
            startInfo.FileName = str_Path & "\" & str_Filename
            startInfo.Arguments = str_Arguments
            ' The "runas" verb asks Windows for elevation. Any mode other than 0 or 1 leaves Verb
            ' at its default and starts the program normally.
            Select Case int_Start_Mode_Admin
                Case 0
                    startInfo.Verb = ""
                Case 1
                    startInfo.Verb = "runas"
            End Select
            ' Verbs such as "runas" only take effect through the shell, so this must stay True.
            startInfo.UseShellExecute = True
            Try
                ' If the user declines the elevation prompt or the start fails, Process.Start
                ' throws, and the method reports 2 instead of 1.
                Process.Start(startInfo)
            Catch ex As Exception
                Return 2
            End Try
            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns Userrights
    ''' </summary>
    Public Shared Function Check_User_Rights() As String
        ' Roles are tested in a fixed order and the first match wins. An administrator who is also
        ' in Users therefore gets "Administrator - Code: 544", built from the enum name and its
        ' numeric value.
        Dim adminChecker As New WindowsPrincipal(WindowsIdentity.GetCurrent())
        If adminChecker.IsInRole(WindowsBuiltInRole.Administrator) Then
            Return WindowsBuiltInRole.Administrator.ToString & " - Code: " & CInt(WindowsBuiltInRole.Administrator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.AccountOperator) Then
            Return WindowsBuiltInRole.AccountOperator.ToString & " - Code: " & CInt(WindowsBuiltInRole.AccountOperator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.BackupOperator) Then
            Return WindowsBuiltInRole.BackupOperator.ToString & " - Code: " & CInt(WindowsBuiltInRole.BackupOperator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.Guest) Then
            Return WindowsBuiltInRole.Guest.ToString & " - Code: " & CInt(WindowsBuiltInRole.Guest)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.PowerUser) Then
            Return WindowsBuiltInRole.PowerUser.ToString & " - Code: " & CInt(WindowsBuiltInRole.PowerUser)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.PrintOperator) Then
            Return WindowsBuiltInRole.PrintOperator.ToString & " - Code: " & CInt(WindowsBuiltInRole.PrintOperator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.Replicator) Then
            Return WindowsBuiltInRole.Replicator.ToString & " - Code: " & CInt(WindowsBuiltInRole.Replicator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.SystemOperator) Then
            Return WindowsBuiltInRole.SystemOperator.ToString & " - Code: " & CInt(WindowsBuiltInRole.SystemOperator)
        ElseIf adminChecker.IsInRole(WindowsBuiltInRole.User) Then
            Return WindowsBuiltInRole.User.ToString & " - Code: " & CInt(WindowsBuiltInRole.User)
        Else
            ' This is reached only when the account is in none of the nine listed built-in roles.
            Return "Error!"
        End If

    End Function

    ''' <summary>
    ''' send Ping and return ms
    ''' </summary>
    Public Shared Function Send_Ping(ByVal str_IP As String) As Long
        Dim pingSender As New Ping()
        Try
            ' The default timeout is used. -1 is returned only when Send throws, for example for
            ' an unresolvable host name, and the Finally block disposes the Ping in both paths.
            Dim reply As PingReply = pingSender.Send(str_IP)
            Return reply.RoundtripTime
        Catch ex As Exception
            Return -1
        Finally
            pingSender.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Left String
    ''' </summary>
    Public Shared Function Left(ByVal sText As String, ByVal nLen As Integer) As String
        ' Clamping makes an oversized request return the whole text, so Left("abc", 5) gives
        ' "abc". A negative length still throws from Substring.
        If nLen > sText.Length Then nLen = sText.Length
        Left = sText.Substring(0, nLen)
    End Function
    ''' <summary>
    ''' Right String
    ''' </summary>
    Public Shared Function Right(ByVal sText As String, ByVal nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        ' The start index is length minus count, so Right("abcdef", 2) takes Substring(4) and
        ' gives "ef".
        Right = sText.Substring(sText.Length - nLen)
    End Function
End Class
