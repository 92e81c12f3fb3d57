' Stand-in for the two outside servers of IkedaMonitor, the live cameras and the forecast site:
' a small HTTP proxy on 127.0.0.1. With http_proxy pointing at it, the program's own URLs reach it
' unchanged (the request line carries the full URL). It serves the camera pictures, the forecast
' page rendered from a plain-text forecast file, and the images that page names; anything else
' gets 404.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Program
    ''' <summary>
    ''' mono StandIn.exe PORT FORECAST-FILE
    ''' </summary>
    Public Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: mono StandIn.exe PORT FORECAST-FILE")
            Return 2
        End If
        Console.WriteLine("stand-in proxy on 127.0.0.1:" & Server.Start(Integer.Parse(args(0)), args(1)))
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function
End Module

Public Module Server
    Public Const CameraUrl As String = "http://livecamera.example/camera/"
    Private forecastFile As String
    ' Mono's GDI+ draws text on one thread at a time only: answers are made one at a time.
    Private ReadOnly answering As New Object()

    ''' <summary>
    ''' Listens on 127.0.0.1 at port (0 takes a free one) and answers on background threads.
    ''' Returns the port it listens on.
    ''' </summary>
    Public Function Start(ByVal port As Integer, ByVal forecast As String) As Integer
        forecastFile = forecast
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(Sub()
                                        Do
                                            Dim client = listener.AcceptTcpClient()
                                            Dim serving As New Thread(Sub() Serve(client))
                                            serving.IsBackground = True
                                            serving.Start()
                                        Loop
                                    End Sub)
        accepting.IsBackground = True
        accepting.Start()
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine = reader.ReadLine()
            Dim host = ""
            Dim header = reader.ReadLine()
            Do While Not String.IsNullOrEmpty(header)
                If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim()
                header = reader.ReadLine()
            Loop
            If requestLine Is Nothing Then Return
            Dim target = requestLine.Split(" "c)(1)
            Dim contentType As String = "text/plain"
            Dim body As Byte() = Nothing
            Try
                SyncLock answering
                    body = Answer(If(target.StartsWith("/"), New Uri("http://" & host & target), New Uri(target)), contentType)
                End SyncLock
            Catch ex As Exception
                Console.Error.WriteLine(requestLine & ": " & ex.Message)
            End Try
            Dim status = "200 OK"
            If body Is Nothing Then
                status = "404 Not Found"
                contentType = "text/plain"
                body = Encoding.ASCII.GetBytes("not served by the stand-in" & vbLf)
            End If
            Console.WriteLine(requestLine & " -> " & status)
            Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf &
                                               "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub

    ''' <summary>
    ''' The body for url and its content type, or Nothing when the stand-in does not serve it.
    ''' </summary>
    Private Function Answer(ByVal url As Uri, ByRef contentType As String) As Byte()
        Dim path = url.GetLeftPart(UriPartial.Path)
        Dim query = Uri.UnescapeDataString(url.Query.Substring(url.Query.IndexOf("=") + 1))
        contentType = "image/png"
        Select Case path
            Case CameraUrl & "TO.jpg", CameraUrl & "LD.jpg"
                contentType = "image/jpeg"
                Return Pictures.Camera(url.Segments(2).Substring(0, 2))
            Case Forecast.PageUrl
                contentType = "text/html; charset=utf-8"
                Return Encoding.UTF8.GetBytes(Forecast.Page(File.ReadAllLines(forecastFile, Encoding.UTF8), Date.Today))
            Case Forecast.ImageUrl & "gms.png"
                Return Pictures.Satellite()
            Case Forecast.ImageUrl & "tenki.png"
                Return Pictures.Weather(query)
            Case Forecast.ImageUrl & "kaze.png"
                Return Pictures.Wind(query)
        End Select
        Return Nothing
    End Function
End Module
