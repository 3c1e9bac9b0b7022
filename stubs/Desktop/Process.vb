' Stand-in for the members of System.Diagnostics.Process that the program calls, declared in source
' so that its Process and System.Diagnostics.Process bind here. Under Mono on Linux, Process.Start of
' a document fails with "Access denied" (Mono never reaches a viewer) and the "print" and "Printto"
' verbs are not known, so this does the desktop's part: Start(file) opens a document with xdg-open
' (a .exe is run, as before), and Start() with a print verb hands the file to the default printer
' with lp (CUPS). Paths are the program's backslash paths, which native programs need as slashes.
' The work is handed on to the real Process type of the framework, reached by reflection.
' GetProcessesByName gives the real processes, with MainWindowTitle and Kill.
Imports System.ComponentModel

Namespace Global.System.Diagnostics
    Public Class Process
        Private Shared ReadOnly RealType As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
        Private Real As Object
        Private myStartInfo As ProcessStartInfo

        Public Sub New()
        End Sub

        Private Sub New(ByVal real As Object)
            Me.Real = real
        End Sub

        Public ReadOnly Property StartInfo() As ProcessStartInfo
            Get
                If myStartInfo Is Nothing Then myStartInfo = New ProcessStartInfo()
                Return myStartInfo
            End Get
        End Property

        Public Property SynchronizingObject() As ISynchronizeInvoke

        Public ReadOnly Property MainWindowTitle() As String
            Get
                Return Real.MainWindowTitle
            End Get
        End Property

        Public Sub Kill()
            Real.Kill()
        End Sub

        Public Shared Function GetProcessesByName(ByVal processName As String) As Process()
            Dim all() As Object = RealType.GetMethod("GetProcessesByName", New Type() {GetType(String)}).Invoke(Nothing, New Object() {processName})
            Return Array.ConvertAll(all, Function(p) New Process(p))
        End Function

        ''' <summary>Opens a document with xdg-open, or runs a .exe.</summary>
        Public Shared Function Start(ByVal fileName As String) As Process
            Dim path As String = fileName.Replace("\", "/")
            If path.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then Return Run(New ProcessStartInfo(path))
            Return Run("xdg-open", path)
        End Function

        ''' <summary>Prints StartInfo.FileName on the default printer for the "print" and "Printto" verbs; opens it otherwise.</summary>
        Public Function Start() As Boolean
            If StartInfo.Verb.Equals("print", StringComparison.OrdinalIgnoreCase) OrElse StartInfo.Verb.Equals("printto", StringComparison.OrdinalIgnoreCase) Then
                Real = Run("lp", StartInfo.FileName.Replace("\", "/")).Real
            Else
                Real = Start(StartInfo.FileName).Real
            End If
            Return True
        End Function

        ''' <summary>
        ''' Starts program with the one file argument, as it is (no shell). The file is named as on
        ''' disk: the program's names ignore case (PrintCom("report.txt")), as Windows' file names do.
        ''' </summary>
        Friend Shared Function Run(ByVal program As String, ByVal file As String) As Process
            Dim folder As String = IO.Path.GetDirectoryName(file)
            If IO.Directory.Exists(folder) Then
                Dim onDisk As String = IO.Directory.GetFiles(folder).FirstOrDefault(Function(f) String.Equals(IO.Path.GetFileName(f), IO.Path.GetFileName(file), StringComparison.OrdinalIgnoreCase))
                If onDisk IsNot Nothing Then file = onDisk
            End If
            Dim info As New ProcessStartInfo(program, """" & file.Replace("""", "\""") & """")
            info.UseShellExecute = False
            Return Run(info)
        End Function

        Private Shared Function Run(ByVal info As ProcessStartInfo) As Process
            Dim p As Object = Activator.CreateInstance(RealType)
            p.StartInfo = info
            p.Start()
            Return New Process(p)
        End Function

        Friend ReadOnly Property Id() As Integer
            Get
                Return Real.Id
            End Get
        End Property
    End Class
End Namespace
