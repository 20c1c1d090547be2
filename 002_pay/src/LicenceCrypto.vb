Option Strict Off
Option Explicit On
Imports System.Security.Cryptography
Imports System.Text

' The classes that hide the licence values (trial date, POS code, verification date, company
' key). The product's cipher and its key are not part of this code, so nothing here decodes:
' values are sealed one way (a keyed SHA-256 hash) and every decode gives back nothing. Each
' licence check that needs a decoded value therefore refuses, as it must.

''' <summary>Seals and unseals the trial date, the POS code and the database version.</summary>
Public Class EncodingByteArray
    ''' <summary>A one-way seal of strPlain under strKey, as Base64 text.</summary>
    Public Function Encrypt(ByVal strPlain As String, ByVal strKey As String) As String
        Using h As New HMACSHA256(Encoding.UTF8.GetBytes(strKey & ""))
            Return Convert.ToBase64String(h.ComputeHash(Encoding.UTF8.GetBytes(strPlain & "")))
        End Using
    End Function

    ''' <summary>Nothing can be unsealed without the product's cipher: the result is empty.</summary>
    Public Function Decrypt(ByVal strSealed As String, ByVal strKey As String) As Byte()
        Return New Byte() {}
    End Function
End Class

''' <summary>Seals and unseals the licence verification date.</summary>
Public Class Encryption64
    Public Shared Function encryptString(ByVal strPlain As String) As String
        Using h As SHA256 = SHA256.Create()
            Return Convert.ToBase64String(h.ComputeHash(Encoding.UTF8.GetBytes(strPlain & "")))
        End Using
    End Function

    ''' <summary>Nothing can be unsealed without the product's cipher: the result is empty.</summary>
    Public Shared Function decryptString(ByVal strSealed As String) As String
        Return ""
    End Function
End Class

''' <summary>The CryptoAPI wrapper that read the company key (Company_Prams).</summary>
Public Class clsCryptoAPI
    Public PassWord() As Byte
    Public InputData() As Byte
    Public OutputData() As Byte = New Byte() {}

    ''' <summary>Hex digits to the characters they stand for ("414243" gives "ABC").</summary>
    Public Function ConvertStringFromHex(ByVal strHex As String) As String
        Dim sb As New StringBuilder
        For i As Integer = 0 To Len(strHex) - 2 Step 2
            sb.Append(ChrW(Convert.ToInt32(Mid(strHex, i + 1, 2), 16)))
        Next
        Return sb.ToString()
    End Function

    Public Function StringToByteArray(ByVal strText As String) As Byte()
        Return Encoding.Default.GetBytes(strText & "")
    End Function

    Public Function ByteArrayToString(ByVal bytData() As Byte) As String
        Return Encoding.Default.GetString(bytData)
    End Function

    ''' <summary>The key's cipher is not part of this code: nothing is decrypted, False.</summary>
    Public Function Decrypt(ByVal intAlgorithm As Integer, ByVal intMode As Integer) As Boolean
        OutputData = New Byte() {}
        Return False
    End Function
End Class
