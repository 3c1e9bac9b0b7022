Imports System.IO

''' <summary>
''' Started by RestoreForm once it has unpacked a backup to tempDb.mdb and ended the program: waits
''' until the program has ended, moves the current SMGS.mdb into BackUp\ under a dated name, puts
''' tempDb.mdb in its place and starts the program again.
''' </summary>
Module RestoreFile
    Sub Main()
        ' RestoreForm starts this as StartupPath & "\RestoreFile.exe"; under Mono that backslash is
        ' part of the path, so it is turned into a separator before the folder is taken.
        Dim folder As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\", "/"))
        Dim db As String = Path.Combine(folder, "SMGS.mdb")
        Dim tempDb As String = Path.Combine(folder, "tempDb.mdb")

        Do While ProgramRunning()
            Threading.Thread.Sleep(500)
        Loop

        If Not File.Exists(tempDb) Then Return
        Directory.CreateDirectory(Path.Combine(folder, "BackUp"))
        If File.Exists(db) Then
            File.Move(db, Path.Combine(folder, "BackUp", "SMGS_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".mdb"))
        End If
        File.Move(tempDb, db)
        Process.Start(Path.Combine(folder, "STUDENTMANAGEMENTSYSTEM.exe"))
    End Sub

    ' Under Mono every .NET program shows as "mono", so there the command lines in /proc are read.
    Private Function ProgramRunning() As Boolean
        If Not Directory.Exists("/proc") Then Return Process.GetProcessesByName("STUDENTMANAGEMENTSYSTEM").Length > 0
        For Each dir As String In Directory.GetDirectories("/proc")
            Try
                If File.ReadAllText(Path.Combine(dir, "cmdline")).Contains("STUDENTMANAGEMENTSYSTEM.exe") Then Return True
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        Next
        Return False
    End Function
End Module
