Imports System.IO
Imports System.IO.Ports
Namespace Global.SMS_ClassLibrary
    ''' <summary>
    ''' What sits on the COM port: a GSM modem or a mobile phone on a data cable. Both speak the
    ''' text-mode SMS commands; a phone is given longer to answer.
    ''' </summary>
    Public Enum PhoneType
        GSM
        Mobile
    End Enum

    ''' <summary>
    ''' Sends SMS through a GSM modem or phone on a serial port with AT commands (text mode).
    ''' </summary>
    Public Class SMSClass
        Private myPort As SerialPort
        Private myInput As Stream
        Private myOutput As Stream

        Public Sub New(ByVal comPort As String, ByVal type As PhoneType)
            myPort = New SerialPort(comPort, 9600, Parity.None, 8, StopBits.One)
            myPort.ReadTimeout = If(type = PhoneType.Mobile, 20000, 10000)
            Try
                myPort.Open()
                myInput = myPort.BaseStream
                myOutput = myPort.BaseStream
            Catch ex As IOException When File.Exists(comPort)
                ' A pseudo-terminal (a modem stand-in joined by socat) has no modem-control lines,
                ' so Mono's SerialPort will not open it; it is then opened as a plain file, once
                ' for reading and once for writing (Mono's FileStream shares one buffer for both).
                myPort = Nothing
                myInput = New FileStream(comPort, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                myOutput = New FileStream(comPort, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            End Try
        End Sub

        ''' <summary>
        ''' Sends one message. Returns "Sent" when the modem confirms it (+CMGS), otherwise the
        ''' modem's error line (e.g. "+CMS ERROR: 305"). SecPassword is taken for the callers' sake
        ''' and not used.
        ''' </summary>
        Public Function SendSMS(ByVal text As String, ByVal mobile As Object, ByVal SecPassword As String) As String
            Dim reply As String
            If myPort IsNot Nothing Then myPort.DiscardInBuffer()
            reply = Command("AT" & vbCr, False)
            If LastLine(reply) <> "OK" Then Return LastLine(reply)
            reply = Command("AT+CMGF=1" & vbCr, False)
            If LastLine(reply) <> "OK" Then Return LastLine(reply)
            reply = Command("AT+CMGS=""" & mobile.ToString().Trim() & """" & vbCr, True)
            If Not reply.EndsWith("> ") Then Return LastLine(reply)
            ' Ctrl-Z ends the text; the modem answers +CMGS: and OK once the network took it.
            reply = Command(text & Chr(26), False)
            If reply.Contains("+CMGS:") AndAlso LastLine(reply) = "OK" Then Return "Sent"
            Return LastLine(reply)
        End Function

        Public Sub Close()
            If myPort IsNot Nothing Then
                myPort.Close()
            Else
                myInput.Close()
                myOutput.Close()
            End If
        End Sub

        ' Writes a command and reads until a final result line (OK, ERROR, +CMS/+CME ERROR) or,
        ' when asked, the "> " prompt for the message text. Echoed input is read over.
        Private Function Command(ByVal line As String, ByVal prompt As Boolean) As String
            Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(line)
            Dim reply As String = ""
            myOutput.Write(bytes, 0, bytes.Length)
            myOutput.Flush()
            Do
                Dim b As Integer = myInput.ReadByte()
                If b < 0 Then Throw New IOException("The modem closed the port.")
                reply &= ChrW(b)
                If prompt AndAlso reply.EndsWith("> ") Then Return reply
                If reply.EndsWith(vbLf) Then
                    Dim last As String = LastLine(reply)
                    If last = "OK" OrElse last = "ERROR" OrElse last.StartsWith("+CMS ERROR") OrElse last.StartsWith("+CME ERROR") Then Return reply
                End If
            Loop
        End Function

        Private Shared Function LastLine(ByVal reply As String) As String
            Dim lines() As String = reply.Split(New Char() {ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            If lines.Length = 0 Then Return ""
            Return lines(lines.Length - 1).Trim()
        End Function
    End Class
End Namespace
