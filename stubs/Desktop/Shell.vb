' Stand-in for cmd.exe running the batch file that Mod_Main.PrintCom writes ("Dos" print type) and
' hands to VB's Shell. Under Mono, Shell of a .bat fails (there is no cmd.exe). Declared in the root
' namespace, so the program's Shell binds here before Microsoft.VisualBasic's. It knows only the
' one line that PrintCom writes, "type FILE > prn" (copy FILE to the printer), and hands FILE to the
' default printer with lp (CUPS). Any other program is passed on to Microsoft.VisualBasic's Shell.
Module DosShell
    Public Function Shell(ByVal PathName As String, ByVal Style As AppWinStyle, ByVal Wait As Boolean) As Integer
        If Not PathName.EndsWith(".bat", StringComparison.OrdinalIgnoreCase) Then Return Interaction.Shell(PathName, Style, Wait)
        Dim id As Integer
        For Each line As String In IO.File.ReadAllLines(PathName.Replace("\", "/"))
            line = line.Trim()
            If line.StartsWith("type ", StringComparison.OrdinalIgnoreCase) AndAlso line.EndsWith("> prn", StringComparison.OrdinalIgnoreCase) Then
                id = Process.Run("lp", line.Substring(5, line.Length - 10).Trim().Replace("\", "/")).Id
            End If
        Next
        Return id
    End Function
End Module
