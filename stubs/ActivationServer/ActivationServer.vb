' Stand-in for the licence activation server that SerialKeyForm posts to (a fixed host name that
' cannot be reached here). It listens on 127.0.0.1:<port> (first argument, default 8089) as the
' HTTP proxy that the program is started with (http_proxy=http://127.0.0.1:<port>), takes any
' request and always refuses it, in the reply format the form reads ("Error=<message>|"). It
' never sends a key.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module ActivationServer
    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8089)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Activation stand-in listening on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim requestLine As String = ReadLine(stream)
                Dim length As Integer = 0
                Dim header As String = ReadLine(stream)
                Do While header <> ""
                    If header.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = CInt(header.Substring(15).Trim())
                    header = ReadLine(stream)
                Loop
                Dim body(length - 1) As Byte
                Dim got As Integer = 0
                Do While got < length
                    Dim n As Integer = stream.Read(body, got, length - got)
                    If n <= 0 Then Exit Do
                    got += n
                Loop
                Console.WriteLine(requestLine & " " & Encoding.ASCII.GetString(body, 0, got))
                Dim reply() As Byte = Encoding.ASCII.GetBytes("Error=Activation refused: this stand-in server issues no keys|")
                Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & reply.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(reply, 0, reply.Length)
            End Using
        Loop
    End Sub

    Private Function ReadLine(ByVal stream As Stream) As String
        Dim line As New StringBuilder()
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Exit Do
            If b <> 13 Then line.Append(ChrW(b))
        Loop
        Return line.ToString()
    End Function
End Module
