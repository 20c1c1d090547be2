Option Strict Off
Option Explicit On
Imports Microsoft.Win32

''' <summary>
''' The registry calls the code makes in the style of the Win32 API (open a key to a handle,
''' query or set a value on the handle, close it), done with Microsoft.Win32.Registry. A handle is
''' a number standing for an open RegistryKey. The functions return 0 on success, as the API does.
''' </summary>
Module modUtilities
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const RegHKEYLOCALMACHINE As Integer = HKEY_LOCAL_MACHINE
    Public Const KEY_QUERY_VALUE As Integer = 1
    Public Const KEY_ALL_ACCESS As Integer = &H3F
    Public Const REG_SZ As Integer = 1
    Private Const ERROR_FILE_NOT_FOUND As Integer = 2
    Private ReadOnly OpenKeys As New Collections.Generic.Dictionary(Of Integer, RegistryKey)
    Private NextHandle As Integer = 1

    Private Function RootKey(ByVal hKey As Integer) As RegistryKey
        If OpenKeys.ContainsKey(hKey) Then Return OpenKeys(hKey)
        Return If(hKey = HKEY_CURRENT_USER, Registry.CurrentUser, Registry.LocalMachine)
    End Function

    Private Function Track(ByVal key As RegistryKey, ByRef phkResult As Integer) As Integer
        If key Is Nothing Then Return ERROR_FILE_NOT_FOUND
        phkResult = NextHandle
        OpenKeys(NextHandle) = key
        NextHandle += 1
        Return 0
    End Function

    Public Function RegOpenKeyEx(ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
        Try
            Return Track(RootKey(hKey).OpenSubKey(lpSubKey, samDesired <> KEY_QUERY_VALUE), phkResult)
        Catch ex As Exception
            Return ERROR_FILE_NOT_FOUND
        End Try
    End Function

    Public Function RegCreateKeyEx(ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
        Try
            Return Track(RootKey(hKey).CreateSubKey(lpSubKey), phkResult)
        Catch ex As Exception
            Return ERROR_FILE_NOT_FOUND
        End Try
    End Function

    Public Function QueryValueEx(ByVal hKey As Integer, ByVal szValueName As String, ByRef vValue As Object) As Integer
        If Not OpenKeys.ContainsKey(hKey) Then Return ERROR_FILE_NOT_FOUND
        Dim v As Object = OpenKeys(hKey).GetValue(szValueName)
        If v Is Nothing Then Return ERROR_FILE_NOT_FOUND
        vValue = CStr(v)
        Return 0
    End Function

    Public Function SetValueEx(ByVal hKey As Integer, ByVal sValueName As String, ByVal lType As Integer, ByVal vValue As Object) As Integer
        Try
            OpenKeys(hKey).SetValue(sValueName, CStr(vValue))
            Return 0
        Catch ex As Exception
            Return ERROR_FILE_NOT_FOUND
        End Try
    End Function

    Public Function RegCloseKey(ByVal hKey As Integer) As Integer
        If Not OpenKeys.ContainsKey(hKey) Then Return ERROR_FILE_NOT_FOUND
        OpenKeys(hKey).Close()
        OpenKeys.Remove(hKey)
        Return 0
    End Function
End Module
