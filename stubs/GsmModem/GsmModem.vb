' Stand-in for a GSM modem on a serial port, for running the program's SMS forms where no modem
' is to be had. It reads AT commands on stdin and answers on stdout as a modem does (echo, OK,
' ERROR, +CMS ERROR, the "> " prompt after AT+CMGS, +CMGS: n on a send) and appends each message
' it accepts (number and text) to the file named by the first argument or GSM_MODEM_LOG
' (default ./gsm_messages.txt). socat joins it to a pseudo-terminal that the program opens as its
' COM port:
'   socat PTY,link=/tmp/gsm0,raw,echo=0 EXEC:"mono stubs/GsmModem/bin/Debug/net48/GsmModem.exe"
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module GsmModem
    Private output As Stream = Console.OpenStandardOutput()
    Private latin1 As Encoding = Encoding.GetEncoding(28591)
    Private echoOn As Boolean = True
    Private textMode As Boolean = False
    Private messageRef As Integer = 0

    Sub Main(ByVal args() As String)
        Dim logFile As String = If(args.Length > 0, args(0), Environment.GetEnvironmentVariable("GSM_MODEM_LOG"))
        If String.IsNullOrEmpty(logFile) Then logFile = "gsm_messages.txt"
        Dim input As Stream = Console.OpenStandardInput()
        Dim line As New StringBuilder()
        Dim number As String = Nothing ' set while the message text after AT+CMGS is being read
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            Dim c As Char = ChrW(b)
            If number IsNot Nothing Then
                If b = 26 Then ' Ctrl-Z sends
                    If echoOn Then Send(c)
                    messageRef = (messageRef + 1) Mod 256
                    File.AppendAllText(logFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & number & vbTab & line.ToString().Replace(vbCr, "\r").Replace(vbLf, "\n") & vbLf, New UTF8Encoding(False))
                    Send(vbCrLf & "+CMGS: " & messageRef & vbCrLf & vbCrLf & "OK" & vbCrLf)
                    number = Nothing
                    line.Clear()
                ElseIf b = 27 Then ' Esc cancels
                    Send(vbCrLf & "OK" & vbCrLf)
                    number = Nothing
                    line.Clear()
                Else
                    If echoOn Then Send(c)
                    line.Append(c)
                    If c = vbCr Then Send(vbLf & "> ")
                End If
            ElseIf c = vbCr Then
                If echoOn Then Send(c)
                number = Answer(line.ToString().Trim())
                line.Clear()
            ElseIf c <> vbLf Then
                If echoOn Then Send(c)
                line.Append(c)
            End If
        Loop
    End Sub

    ' Answers one command line. Returns the number when the modem now waits for message text.
    Private Function Answer(ByVal cmd As String) As String
        Dim u As String = cmd.ToUpperInvariant()
        If u = "" Then Return Nothing
        If u = "AT" Then
            Send(vbCrLf & "OK" & vbCrLf)
        ElseIf u = "ATE0" OrElse u = "ATE1" Then
            echoOn = (u = "ATE1")
            Send(vbCrLf & "OK" & vbCrLf)
        ElseIf u = "AT+CMGF=0" OrElse u = "AT+CMGF=1" Then
            textMode = (u = "AT+CMGF=1")
            Send(vbCrLf & "OK" & vbCrLf)
        ElseIf u = "AT+CMGF?" Then
            Send(vbCrLf & "+CMGF: " & If(textMode, "1", "0") & vbCrLf & vbCrLf & "OK" & vbCrLf)
        ElseIf u.StartsWith("AT+CMGS=") Then
            If Not textMode Then
                ' only text mode is spoken here; a PDU would be refused as malformed
                Send(vbCrLf & "+CMS ERROR: 304" & vbCrLf)
                Return Nothing
            End If
            Dim m As Match = Regex.Match(cmd.Substring(8), "^""(\+?[0-9]{3,15})""(,(129|145))?$")
            If Not m.Success Then
                Send(vbCrLf & "+CMS ERROR: 305" & vbCrLf) ' invalid text mode parameter
                Return Nothing
            End If
            Send(vbCrLf & "> ")
            Return m.Groups(1).Value
        Else
            Send(vbCrLf & "ERROR" & vbCrLf)
        End If
        Return Nothing
    End Function

    Private Sub Send(ByVal s As String)
        Dim bytes() As Byte = latin1.GetBytes(s)
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub
End Module
