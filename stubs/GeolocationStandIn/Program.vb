' Stand-in for the ipinfo.io service, which cannot be reached here. It answers every HTTP request
' (the program reaches it as its proxy, through http_proxy) as ipinfo.io does: pretty-printed
' JSON with a "loc" line, the location that locations.txt holds for the caller's address.
' Usage: GeolocationStandIn.exe <port> [locations file]
Module Program
    Sub Main(ByVal args() As String)
        Dim locations As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "locations.txt"))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Do While reader.ReadLine() <> ""
                Loop
                Dim address As String = CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString()
                Dim body As String = "{" & vbLf & "  ""ip"": """ & address & """," & vbLf & "  ""loc"": """ & Locate(locations, address) & """" & vbLf & "}"
                Dim writer As New StreamWriter(stream)
                writer.Write("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: application/json; charset=utf-8" & vbCrLf & "Content-Length: " & Text.Encoding.UTF8.GetByteCount(body) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                writer.Flush()
            End Using
        Loop
    End Sub

    Private Function Locate(ByVal locations As String, ByVal address As String) As String
        For Each line As String In File.ReadAllLines(locations)
            Dim parts() As String = line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 2 AndAlso parts(0) = address Then Return parts(1)
        Next
        Return ""
    End Function
End Module
