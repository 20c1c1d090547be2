Option Strict Off
Option Explicit On

''' <summary>
''' Windows version test used to pick where the programs keep their path files.
''' </summary>
Module modWinVer
    ''' <summary>
    ''' True on Windows 7 (NT 6.1) or later. Any other system, Linux under Mono included, gives False.
    ''' </summary>
    Public Function Win7Ver() As Boolean
        With Environment.OSVersion
            Return .Platform = PlatformID.Win32NT AndAlso .Version >= New Version(6, 1)
        End With
    End Function
End Module
