' Stands in for Windows' command interpreter, cmd.exe, as the programs run it: cmd.exe /c <program> <arguments> [> <file>].
' The program is found as Windows finds one: in the current folder, then on PATH, regardless of case, with or without ".exe";
' a Windows path is a file of that literal name in the current folder, as the programs take such paths. .exe files run on Mono.
Imports System.IO
Imports System.Text.RegularExpressions

Module Cmd
    Function Main(args As String()) As Integer
        Dim line = String.Join(" ", args.SkipWhile(Function(a) a.ToLower() <> "/c").Skip(1))
        Dim m = Regex.Match(line, "^(.*?)(?:>\s*(""[^""]*""|\S+))?\s*$")
        Dim words = Regex.Matches(m.Groups(1).Value, "(?:""[^""]*""|[^\s""])+").Cast(Of Match).Select(Function(w) "'" & w.Value.Replace("""", "").Replace("'", "'\''") & "'").ToList()
        Dim prog = words(0).Trim("'"c)
        Dim found = Environment.GetEnvironmentVariable("PATH").Split(":"c).Prepend(".").Where(AddressOf Directory.Exists).SelectMany(AddressOf Directory.GetFiles).FirstOrDefault(Function(f) {prog, prog & ".exe"}.Contains(Path.GetFileName(f), StringComparer.OrdinalIgnoreCase))
        If found?.EndsWith(".exe") Then words(0) = "'" & Path.GetFullPath(found) & "'" : prog = "mono" Else words.RemoveAt(0)
        Dim p = Process.Start(New ProcessStartInfo(prog, String.Join(" ", words)) With {.UseShellExecute = False, .RedirectStandardOutput = m.Groups(2).Success})
        If m.Groups(2).Success Then
            Using f = File.Create(m.Groups(2).Value.Replace("""", "")) : p.StandardOutput.BaseStream.CopyTo(f) : End Using
        End If
        p.WaitForExit()
        Return p.ExitCode
    End Function
End Module
