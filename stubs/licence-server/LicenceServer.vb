' Stand-in for the licence server: an HTTP server on a loopback port that refuses every request
' and never hands out a licence. The program reaches it as its HTTP proxy (the http_proxy setting).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Server

    Private ReadOnly Listener As TcpListener
    ''' <summary>
    ''' The request line, headers and body of the last request, as received.
    ''' </summary>
    Public LastRequest As String = ""
    Public Const Refusal As String = "LISENS AVVIST"

    Public Sub New(ByVal port As Integer)
        Listener = New TcpListener(IPAddress.Loopback, port)
        Listener.Start()
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        While True
            Using client As TcpClient = Listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim request As New StringBuilder
                Dim reader As New StreamReader(stream, Encoding.UTF8)
                Dim length As Integer = 0
                Dim line As String = reader.ReadLine()
                While Not String.IsNullOrEmpty(line)
                    request.AppendLine(line)
                    If line.ToLower.StartsWith("content-length:") Then length = Integer.Parse(line.Substring(15).Trim)
                    line = reader.ReadLine()
                End While
                Dim body(length - 1) As Char
                Dim read As Integer = 0
                While read < length
                    Dim count As Integer = reader.Read(body, read, length - read)
                    If count <= 0 Then Exit While
                    read += count
                End While
                request.AppendLine().Append(body, 0, read)
                LastRequest = request.ToString
                Dim answer() As Byte = Encoding.UTF8.GetBytes(Refusal)
                Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf &
                                                             "Content-Length: " & answer.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(answer, 0, answer.Length)
            End Using
        End While
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim server As New Server(If(args.Length > 0, Integer.Parse(args(0)), 8765))
        Console.WriteLine("licence server stand-in on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Class
