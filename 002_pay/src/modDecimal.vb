''' <summary>
''' Converts a numeric string into the shared sNumber field, treating a string with no decimal point
''' before its last character as cents, so "1250" and "12.50" both give 12.5.
''' </summary>
Module modDecimal
    Public sNumber As Double
    Function ImplyDecimal(ByRef Number As String)
        Dim DecimalPosition As Integer
        DecimalPosition = InStr(1, Number, ".") ' If number contains a decimal point.
        If DecimalPosition > 0 And DecimalPosition < Len(Number) Then
            sNumber = CDbl(Number)
        Else
            sNumber = CDbl(Number) / 100
        End If
    End Function
End Module
