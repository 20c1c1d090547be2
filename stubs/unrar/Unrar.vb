' Stands in for RARLAB's unrar.exe as the restore runs it: unrar [switches] x <archive> [<folder>\] (switches such as /o+,
' overwrite, which is what this always does). The unpacking is handed on to Debian's unar, which reads RAR archives and
' the ZIP archives that the backup stand-in (stubs/4Paybackup) writes. A Windows folder is a literal name in the current
' folder, as the programs take it: a file x unpacked into C:\A\ is the file "C:\A\x" here, and where a folder named C:\A
' exists (the programs list it with Directory.GetFiles) also a copy in it.
Imports System.IO

Module Unrar
    Function Main(args As String()) As Integer
        Dim words = args.SkipWhile(Function(a) a.StartsWith("/") OrElse a.StartsWith("-")).Skip(1).Where(Function(a) Not a.StartsWith("-")).ToList()
        Dim dest = If(words.Count > 1, words.Last(), "")
        Dim tmp = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim p = Process.Start(New ProcessStartInfo("unar", "-f -D -o '" & tmp & "' '" & words(0).Replace("'", "'\''") & "'") With {.UseShellExecute = False})
        p.WaitForExit()
        If Not Directory.Exists(tmp) Then Return p.ExitCode
        For Each f In Directory.GetFiles(tmp, "*", SearchOption.AllDirectories)
            Dim name = f.Substring(tmp.Length + 1).Replace("/", "\")
            File.Copy(f, dest & name, True)
            If dest.EndsWith("\") AndAlso Directory.Exists(dest.TrimEnd("\"c)) Then File.Copy(f, Path.Combine(dest.TrimEnd("\"c), name), True)
        Next
        Directory.Delete(tmp, True)
        Return p.ExitCode
    End Function
End Module
