Imports System.Runtime.InteropServices

''' <summary>
''' Converter
''' </summary>
Public Class Converter
    ''' <summary>
    ''' Converter Dezimal to Hex
    ''' </summary>
    ''' <param name="str_Dez">Dec</param>
    ''' <param name="int_Stellen">Often bytes</param>
    ''' <param name="bl_PRE">Prefix 0x = True</param>
    ''' <returns>String in Hex</returns>
    Public Shared Function Dez2Hex(ByVal str_Dez As String, ByVal int_Stellen As Integer, ByVal bl_PRE As Boolean) As String

        Dim str_Return As String = Nothing
        ' Negative values give two's-complement digits, for example -1 gives "FFFFFFFF".
        str_Return = Hex(str_Dez)
        If int_Stellen > 0 Then
            ' int_Stellen counts characters, not bytes. Shorter results get leading zeros and
            ' longer ones are not cut. The "0x" prefix is added after padding, so "255", 4, True
            ' gives "0x00FF".
            For i As Integer = str_Return.Length To int_Stellen - 1
                str_Return = "0" + str_Return
            Next
        End If
        If bl_PRE Then
            str_Return = "0x" & str_Return
        End If
        Return str_Return

    End Function

    ''' <summary>
    ''' Convert Dezimal to Binary
    ''' </summary>
    ''' <param name="int_Dez">Dezimal</param>
    ''' <param name="int_Stellen">How many Bytes</param>
    ''' <returns>String in Binary</returns>
    Public Shared Function Dez2Bin(ByVal int_Dez As Integer, ByVal int_Stellen As Integer) As String

        Dim str_Return As String = Nothing
        ' Negative input gives 32 two's-complement bits. For example 5 with 8 gives "00000101".
        str_Return = Convert.ToString(int_Dez, 2)
        If int_Stellen > 0 Then
            For i As Integer = str_Return.Length To int_Stellen - 1
                str_Return = "0" + str_Return
            Next
        End If
        Return str_Return

    End Function

    ''' <summary>
    ''' Converter Hex to Decimal
    ''' </summary>
    ''' <param name="str_Hex">String in Hex</param>
    ''' <param name="int_Stellen">how many digits</param>
    ''' <returns>Decimal</returns>
    Public Shared Function Hex2Dez(ByVal str_Hex As String, ByVal int_Stellen As Integer) As String

        Dim str_Return As String = Nothing
        ' Only the lowercase "0x" prefix is removed.
        If str_Hex.StartsWith("0x") Then
            str_Hex = str_Hex.Remove(0, 2)
        End If

        str_Return = CLng("&H" & str_Hex)

        ' The padding counts decimal digits of the result.
        If int_Stellen > 0 Then
            For i As Integer = str_Return.Length To int_Stellen - 1
                str_Return = "0" + str_Return
            Next
        End If

        Return str_Return

    End Function

    ''' <summary>
    ''' Converter Hex to Binary
    ''' </summary>
    ''' <param name="str_Hex">String in Hex</param>
    ''' <param name="int_Stellen">how many digits</param>
    ''' <returns>String in Binary</returns>
    Public Shared Function Hex2Bin(ByVal str_Hex As String, ByVal int_Stellen As Integer) As String

        Dim str_DEZ As String = Nothing
        ' int_Stellen also pads the decimal step. The leading zeros do not change the value, so
        ' "0xA", 8 goes "00000010" to 10 to "00001010". The value must fit an Integer for Dez2Bin.
        str_DEZ = Hex2Dez(str_Hex, int_Stellen)
        Return Dez2Bin(str_DEZ, int_Stellen)

    End Function

    ''' <summary>
    ''' Converter Binary to Decimal
    ''' </summary>
    ''' <param name="str_Bin">Binary</param>
    ''' <param name="int_Stellen">how many digits</param>
    ''' <returns>String in Decimal</returns>
    Public Shared Function Bin2Dez(ByVal str_Bin As String, ByVal int_Stellen As Integer) As String

        Dim str_Return As String = Nothing

        For i As Integer = 0 To str_Bin.Length - 1
            ' Shift and add: "1011" goes 1, 2, 5, 11. CInt(Nothing) is 0 on the first pass. Empty
            ' input leaves str_Return Nothing, and the Length call below then throws when
            ' int_Stellen > 0.
            str_Return = (CInt(str_Return) << 1) + Integer.Parse(str_Bin.Substring(i, 1))
        Next

        If int_Stellen > 0 Then
            For i As Integer = str_Return.Length To int_Stellen - 1
                str_Return = "0" + str_Return
            Next
        End If

        Return str_Return

    End Function

    ''' <summary>
    ''' Converter Binary to Hex
    ''' </summary>
    ''' <param name="str_Bin">String in Binary</param>
    ''' <param name="int_Stellen">how many digits</param>
    ''' <returns>String in Hex</returns>
    Public Shared Function Bin2Hex(ByVal str_Bin As String, ByVal int_Stellen As Integer) As String

        Dim str_DEZ As String = Nothing
        ' int_Stellen pads both the decimal step and the hex result.
        str_DEZ = Bin2Dez(str_Bin, int_Stellen)
        Return Dez2Hex(str_DEZ, int_Stellen, False)


    End Function

    ''' <summary>
    ''' Converter Decimal to Percent
    ''' </summary>
    ''' <param name="int_Wert">Value</param>
    ''' <param name="int_Referenz">Reference</param>
    ''' <returns>String in Percent</returns>
    Public Shared Function Dez2Percent(ByVal int_Wert As Integer, ByVal int_Referenz As Integer) As String


        Dim str_Return As String = Nothing
        ' The Double goes through a String before Convert.ToDecimal, so both steps use
        ' current-culture formatting. 25 of 200 gives "12.50 %". With int_Referenz 0 the division
        ' gives infinity.
        str_Return = 100 / int_Referenz * int_Wert
        str_Return = Convert.ToDecimal(str_Return).ToString("0.00") + " %"
        Return str_Return
    End Function

    ''' <summary>
    ''' Converter ADC to Volt
    ''' </summary>
    ''' <param name="int_Wert">ADC-Value</param>
    ''' <param name="int_Bereich">ADC-Resolution</param>
    ''' <param name="dbl_Spannung">Refenrence: 2.5, 3.3, 5 (double *)</param>
    ''' <returns>String in Volt</returns>
    Public Shared Function ADC2Volt(ByVal int_Wert As Integer, ByVal int_Bereich As Integer, ByVal dbl_Spannung As Double) As String

        ' Only exact references 2.5, 3.3 and 5 are scaled. Any other value is formatted unscaled.
        ' 512 of 1024 at 5 gives "2.50 Volt".
        Select Case dbl_Spannung
            Case 2.5
                dbl_Spannung = dbl_Spannung / int_Bereich * int_Wert
            Case 3.3
                dbl_Spannung = dbl_Spannung / int_Bereich * int_Wert
            Case 5
                dbl_Spannung = dbl_Spannung / int_Bereich * int_Wert
        End Select
        Return dbl_Spannung.ToString("0.00") + " Volt"

    End Function

    ''' <summary>
    ''' Converter ADC to Unit
    ''' </summary>
    ''' <param name="int_Wert">ADC-Wert</param>
    ''' <param name="int_Bereich">ADC-Resohution (1024)</param>
    ''' <param name="int_Referenz">Reference in Unit</param>
    ''' <returns>String in Unit</returns>
    Public Shared Function ADC2Unit(ByVal int_Wert As Integer, ByVal int_Bereich As Integer, ByVal int_Referenz As Integer, ByVal str_Unit As String) As String


        Dim str_Return As String = Nothing
        ' "/" divides as Double: 512, 1024, 100, "°C" gives "50.00 °C".
        str_Return = (int_Referenz / int_Bereich) * int_Wert
        str_Unit = CDbl(str_Return).ToString("0.00") + " " + str_Unit
        Return str_Unit

    End Function

    ''' <summary>
    ''' Checks whether a number is even
    ''' </summary>
    ''' <param name="int_Zahl">Number</param>
    ''' <returns>1 = even, 0 = odd, 2 = zero</returns>
    Public Shared Function Number_Even(ByVal int_Zahl As Integer) As Integer

        Dim int_Return As Integer = Nothing
        ' Zero is reported as 2, not as even.
        If int_Zahl = 0 Then
            int_Return = 2
        Else
            ' CInt(True) is -1 in Visual Basic, hence the mapping to 1. "And 1" also works on
            ' negative numbers, for example -4 gives even.
            int_Return = CInt((int_Zahl And 1) = 0)

            If int_Return = -1 Then
                int_Return = 1
            End If
        End If


        Return int_Return

    End Function

    ''' <summary>
    ''' Checks whether a number is odd
    ''' </summary>
    ''' <param name="int_Zahl">Number</param>
    ''' <returns>1 = odd, 0 = even, 2 = zero</returns>
    Public Shared Function Number_Odd(ByVal int_Zahl As Integer) As Integer

        Dim int_Return As Integer = Nothing
        If int_Zahl = 0 Then
            int_Return = 2
        Else
            int_Return = CInt((int_Zahl And 1) = 1)
            If int_Return = -1 Then
                int_Return = 1
            End If
        End If

        Return int_Return
    End Function

    ''' <summary>
    ''' Reverse String
    ''' </summary>
    ''' <param name="str_String">String to reverse</param>
    Public Shared Function Reverse_String(ByVal str_String As String) As String

        Dim reverse() As Char
        'Split items
        reverse = str_String.ToCharArray()
        'Get reversed array
        Array.Reverse(reverse)
        'Pass in new char array
        Return New String(reverse)

    End Function

    ''' <summary>
    ''' Swaps the order of two-character groups, so "A1B2C3" gives "C3B2A1". Odd length returns "3"
    ''' and empty returns "2", both as text.
    ''' </summary>
    Public Shared Function Reverse_Byte(ByVal str_String As String) As String

        Dim str_Return As String = Nothing
        Dim str_Reversed As String = Nothing
        Select Case Number_Even(str_String.Length)
            Case 0
                Return 3
            Case 1
                Dim int_Length As Integer = Len(str_String)
                For int_i As Integer = 1 To int_Length Step 2
                    str_Return = str_Return & Mid$(str_String, int_i, 2) & " "
                Next
                ' The trailing space gives an empty last element. After reversing it comes first
                ' and adds nothing to the join.
                Dim arr_Bytes() As String = str_Return.Split(" "c)
                Array.Reverse(arr_Bytes)
                str_Reversed = String.Join("", arr_Bytes)
            Case 2
                Return 2
        End Select
        Return str_Reversed
    End Function
End Class
