Public Class Calc


    ''' <summary>
    ''' Prüfen ob Zahl Prim ist 0 = Fehler / 1 = Prim - Zahl 
    ''' </summary>
    ''' <param name="int_Zahl">Zahl die geprüft werden soll </param>
    Public Shared Function Check_Prime(int_Zahl As Integer) As Integer
        Dim vergl As Integer
        If int_Zahl < 2 Then
            Check_Prime = 0       'Falsche Zahl 
        Else
            vergl = Math.Sqrt(int_Zahl)

            For i = 2 To vergl
                If (int_Zahl Mod i = 0) Then
                    Check_Prime = 0       'Falsche Zahl 
                    Exit Function
                End If
            Next

            Check_Prime = 1       'Prim - Zahl 

        End If

    End Function

End Class
