' Stand-in for the program's update and licence server (the update.mellevio hosts that
' frmUsers and HTTPGet call). The program reaches it through http_proxy=http://127.0.0.1:PORT,
' so its URLs stay as they are. It listens on 127.0.0.1 only.
'   mono UpdateServer.exe PORT [VERSIONS_FILE]   (PORT 0 takes a free port; VERSIONS_FILE defaults
'                                                to versions.txt beside it)
'   It prints "listening on 127.0.0.1:PORT" once it accepts requests.
'   GET /                    200 "OK": the connection check.
'   GET /checkversionv10.php ?enginetype=&engineversion=&productid=&productversion=
'                            "The following updates are available:" and a line for the engine
'                            and for the product when the settings file names a newer version,
'                            else "There are no updates available."
'   GET /cm_license.php      always "0": the licence server refuses every key.
' A TcpListener, not HttpListener: Mono's HttpListener on 127.0.0.1 answers a proxied request,
' whose host is the update host, with 400 Invalid host.
Imports System.Net.Sockets
Imports System.Text

Module Program

    Private strVersionsFile As String

    Sub Main(ByVal args() As String)
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: UpdateServer.exe PORT [VERSIONS_FILE]")
            Environment.Exit(2)
        End If
        strVersionsFile = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "versions.txt"))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream())
                Catch ex As Exception
                    Console.Error.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ' Reads one request (a proxied request names the whole URL) and writes the reply.
    Private Sub Answer(ByVal stream As NetworkStream)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        Do
            Dim header As String = reader.ReadLine()
            If header Is Nothing OrElse header = "" Then Exit Do
        Loop
        If requestLine Is Nothing Then Exit Sub
        Dim target As String = requestLine.Split(" "c)(1)
        If target.StartsWith("/") Then target = "http://127.0.0.1" & target
        Dim url As New Uri(target)
        Dim query As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(url.Query)
        Console.WriteLine(requestLine)

        Dim status As String = "200 OK"
        Dim body As String
        Select Case url.AbsolutePath.ToLowerInvariant()
            Case "/"
                body = "OK"
            Case "/checkversionv10.php"
                body = Updates(query("enginetype"), query("engineversion")) & Updates(query("productid"), query("productversion"))
                If body = "" Then
                    body = "There are no updates available."
                Else
                    body = "The following updates are available:<br>" & body
                End If
            Case "/cm_license.php"
                body = "0"
            Case Else
                status = "404 Not Found"
                body = "Not found"
        End Select

        Dim bytes() As Byte = Encoding.UTF8.GetBytes(body)
        Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(bytes, 0, bytes.Length)
        stream.Flush()
    End Sub

    ' The settings file's line for this name ("name version [download link]") when its version is
    ' above the one asked about; a blank or unreadable version asked about counts as older.
    Private Function Updates(ByVal strName As String, ByVal strAsked As String) As String
        If String.IsNullOrEmpty(strName) Then Return ""
        For Each strLine As String In File.ReadAllLines(strVersionsFile)
            Dim parts() As String = strLine.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length < 2 OrElse parts(0).StartsWith("#") OrElse parts(0) <> strName Then Continue For
            Dim newest As Version = Nothing, asked As Version = Nothing
            If Not Version.TryParse(parts(1), newest) Then Return ""
            If Not Version.TryParse(strAsked, asked) Then asked = New Version(0, 0)
            If newest <= asked Then Return ""
            If parts.Length > 2 Then
                Return "<a href=""" & parts(2) & """>" & strName & " version " & parts(1) & "</a><br>"
            End If
            Return strName & " version " & parts(1) & "<br>"
        Next
        Return ""
    End Function
End Module
