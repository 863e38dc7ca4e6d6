' Stand-in for the web host that Main.IsInternetConnAvailable requests (http://www.microsoft.com/),
' which no machine here reaches. It serves as the HTTP proxy that Mono's WebRequest uses when
' http_proxy names it, and answers each request with a short page that names the requested URL.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module WebStandIn

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Serve(listener)
    End Sub

    ''' <summary>
    ''' <para>Answers the connections on a started listener, one at a time, until it is stopped.</para>
    ''' </summary>
    Public Sub Serve(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Do
            End Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim requestLine As String = reader.ReadLine()
                Dim header As String = requestLine
                Do Until String.IsNullOrEmpty(header)
                    header = reader.ReadLine()
                Loop
                If requestLine Is Nothing Then Continue Do

                Dim url As String = requestLine.Split(" "c)(1)
                Dim body As Byte() = Encoding.UTF8.GetBytes("<html><body>" & WebUtility.HtmlEncode(url) & "</body></html>")
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & _
                                                             "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
