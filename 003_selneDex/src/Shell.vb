' Stands in for Microsoft.VisualBasic's Interaction.Shell, which throws NotImplementedException on Mono: runs a Windows
' command line through System.Diagnostics.Process. The program is found as Windows finds one: in the current folder, then
' on PATH (cmd.exe: stubs/cmd), with or without ".exe"; a Windows path is a file of that literal name in the current folder,
' as the code's other Windows paths are. .exe files run on Mono. The window style is not used.
Imports System.IO
Imports System.Text.RegularExpressions

Module modShell
    Function Shell(PathName As String, Optional Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional Wait As Boolean = False, Optional Timeout As Integer = -1) As Integer
        ' Windows splits the words at spaces outside quotes; Mono's Process reads its arguments as a POSIX shell does.
        Dim words = Regex.Matches(PathName, "(?:""[^""]*""|[^\s""])+").Cast(Of Match).Select(Function(w) "'" & w.Value.Replace("""", "").Replace("'", "'\''") & "'").ToList()
        Dim prog = words(0).Trim("'"c)
        Dim found = Environment.GetEnvironmentVariable("PATH").Split(":"c).Prepend(".").Where(AddressOf Directory.Exists).SelectMany(AddressOf Directory.GetFiles).FirstOrDefault(Function(f) {prog, prog & ".exe"}.Contains(Path.GetFileName(f), StringComparer.OrdinalIgnoreCase))
        If found?.EndsWith(".exe") Then words(0) = "'" & Path.GetFullPath(found) & "'" : prog = "mono" Else words.RemoveAt(0)
        Dim p = Process.Start(New ProcessStartInfo(prog, String.Join(" ", words)) With {.UseShellExecute = False})
        If Wait AndAlso p.WaitForExit(Timeout) Then Return 0
        Return p.Id
    End Function
End Module
