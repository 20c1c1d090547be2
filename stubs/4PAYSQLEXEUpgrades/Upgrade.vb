' Stands in for 4PAYSQLEXEUpgrades.exe, the 4PAY upgrade installer (a program of the host machine, not part of the project)
' that Help, Download Latest 4PAY Upgrade downloads to C:\4PAYUpgrade\ and runs once the payroll has ended. It installs
' nothing: it writes one line to 4PAYSQLEXEUpgrades.log in the current folder.
Module Upgrade
    Sub Main()
        IO.File.AppendAllText("4PAYSQLEXEUpgrades.log", Now.ToString("s") & " 4PAYSQLEXEUpgrades: the 4PAY upgrade installer stand-in ran (nothing installed)" & vbLf)
    End Sub
End Module
