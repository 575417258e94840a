Imports System.IO

''' <summary>
''' INI-Datei lesen und schreiben ([Sektion] / Schlüssel=Wert)
''' </summary>
Public Class INI_Datei

    Private Shared str_Datei As String

    ''' <summary>
    ''' INI-Datei festlegen, die Wert_Schreiben und Wert_Lesen benutzen
    ''' </summary>
    ''' <param name="str_Dateiname">Pfad der INI-Datei</param>
    Public Sub New(ByVal str_Dateiname As String)
        str_Datei = str_Dateiname
    End Sub

    ''' <summary>
    ''' Wert schreiben: ersetzt den Schlüssel oder fügt ihn (und die Sektion) hinzu, der Rest der Datei bleibt
    ''' </summary>
    Public Shared Sub Wert_Schreiben(ByVal str_Sektion As String, ByVal str_Schluessel As String, ByVal str_Wert As String)
        Dim zeilen As New List(Of String)
        If File.Exists(str_Datei) Then zeilen.AddRange(File.ReadAllLines(str_Datei))

        Dim int_Letzte As Integer = -1      'letzte belegte Zeile der Sektion
        For i As Integer = 0 To zeilen.Count - 1
            Dim zeile As String = zeilen(i).Trim()
            If zeile.StartsWith("[") AndAlso zeile.EndsWith("]") Then
                If int_Letzte >= 0 Then Exit For
                If String.Equals(zeile.Substring(1, zeile.Length - 2).Trim(), str_Sektion, StringComparison.OrdinalIgnoreCase) Then int_Letzte = i
            ElseIf int_Letzte >= 0 AndAlso zeile <> "" Then
                int_Letzte = i
                If zeile.Contains("=") AndAlso String.Equals(zeile.Substring(0, zeile.IndexOf("=")).Trim(), str_Schluessel, StringComparison.OrdinalIgnoreCase) Then
                    zeilen(i) = str_Schluessel & "=" & str_Wert
                    File.WriteAllLines(str_Datei, zeilen)
                    Exit Sub
                End If
            End If
        Next

        If int_Letzte < 0 Then
            zeilen.Add("[" & str_Sektion & "]")
            int_Letzte = zeilen.Count - 1
        End If
        zeilen.Insert(int_Letzte + 1, str_Schluessel & "=" & str_Wert)
        File.WriteAllLines(str_Datei, zeilen)
    End Sub

    ''' <summary>
    ''' Wert lesen: fehlt Datei, Sektion oder Schlüssel, kommt str_Standard; gekürzt auf int_Groesse - 1 Zeichen
    ''' </summary>
    Public Shared Function Wert_Lesen(ByVal str_Sektion As String, ByVal str_Schluessel As String, ByVal str_Standard As String, ByVal int_Groesse As Integer) As String
        Dim str_Wert As String = str_Standard
        If File.Exists(str_Datei) Then
            Dim bol_Sektion As Boolean = False
            For Each z As String In File.ReadAllLines(str_Datei)
                Dim zeile As String = z.Trim()
                If zeile.StartsWith("[") AndAlso zeile.EndsWith("]") Then
                    bol_Sektion = String.Equals(zeile.Substring(1, zeile.Length - 2).Trim(), str_Sektion, StringComparison.OrdinalIgnoreCase)
                ElseIf bol_Sektion AndAlso zeile.Contains("=") AndAlso String.Equals(zeile.Substring(0, zeile.IndexOf("=")).Trim(), str_Schluessel, StringComparison.OrdinalIgnoreCase) Then
                    str_Wert = zeile.Substring(zeile.IndexOf("=") + 1).Trim()
                    Exit For
                End If
            Next
        End If
        If str_Wert.Length > int_Groesse - 1 Then str_Wert = str_Wert.Substring(0, Math.Max(int_Groesse - 1, 0))
        Return str_Wert
    End Function

End Class
