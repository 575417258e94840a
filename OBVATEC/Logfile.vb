' Appends one timestamped line to a log file, creating the folder and the file first when they are
' missing. The method always returns 1, and failures surface as exceptions.
Imports System
Imports System.IO

''' <summary>
''' Logfile
''' </summary>
Public Class Logfile

    ''' <summary>
    ''' Write Log to Logfile
    ''' </summary>
    ''' <param name="str_Pfad">Path to Logfile</param>
    ''' <param name="str_Datei">Logfilename</param>
    ''' <param name="str_Eintrag">Content</param>
    ''' <returns>1 = Success</returns>
    Public Shared Function Write_Log(ByVal str_Pfad As String, ByVal str_Datei As String, ByVal str_Eintrag As String) As Integer


        If Not System.IO.Directory.Exists(str_Pfad) Then
            System.IO.Directory.CreateDirectory(str_Pfad)
        End If

        ' OpenOrCreate creates the file if it is absent and keeps any existing content. Nothing is
        ' written before both streams close.
        Dim fs As FileStream = New FileStream(str_Pfad & "\" & str_Datei, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim sr As StreamWriter = New StreamWriter(fs)
        sr.Close()
        fs.Close()

        Dim fs1 As FileStream = New FileStream(str_Pfad & "\" & str_Datei, FileMode.Append, FileAccess.Write)
        Dim sr1 As StreamWriter = New StreamWriter(fs1)
        ' The timestamp uses the current culture's format, and each entry ends with CRLF.
        sr1.Write(System.DateTime.Now.ToString & " " & str_Eintrag & vbCrLf)
        sr1.Close()
        fs1.Close()

        Return 1

    End Function

End Class
