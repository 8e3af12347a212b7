Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Answers the program's update and licence URLs as the update server does: "GET /" with 200,
''' checkversionv10.php with the given reply, cm_license.php always with "0". It listens on
''' 127.0.0.1 only and is made the web requests' proxy.
''' </summary>
Friend Class UpdateServer
    Implements IDisposable

    ''' <summary>
    ''' Each request's target, in the order served. Serve adds to it on its own thread while tests
    ''' read it, so both sides lock on the list.
    ''' </summary>
    Friend ReadOnly Requests As New List(Of String)
    ''' <summary>
    ''' Port 0 lets the system pick a free port; LocalEndpoint reports the chosen one once Start has
    ''' run.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly reply As Func(Of String, String)

    Friend Sub New(ByVal checkVersionReply As Func(Of String, String))
        reply = checkVersionReply
        listener.Start()
        ' Replacing the process-wide default proxy sends every later web request here. Dispose
        ' does not put the old proxy back; UsersTests does that itself.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
        ' A background thread, so a listener that is still blocked in accept cannot keep the
        ' process alive.
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        ' Dispose stops the listener, and the blocked accept then fails with one of the caught
        ' exceptions, which quietly ends the loop.
        Try
            Do
                ' One request per connection; the reply's "Connection: close" tells the client not
                ' to reuse it.
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim url As String = reader.ReadLine().Split(" "c)(1)
                    ' Skips the header lines up to the blank line that ends them. A closed stream
                    ' gives Nothing, which also ends the loop.
                    Do Until String.IsNullOrEmpty(reader.ReadLine())
                    Loop
                    SyncLock Requests
                        Requests.Add(url)
                    End SyncLock
                    Dim text As String = "OK"
                    If url.Contains("/cm_license.php") Then text = "0"
                    ' Checked last, so a version-check URL gets the test's reply even if it also
                    ' matched an earlier test; any other URL gets "OK".
                    If url.Contains("/checkversionv10.php") Then text = reply(url)
                    ' Content-Length is the UTF-8 byte count of the body, not its character count.
                    Dim body As Byte() = Encoding.UTF8.GetBytes(text)
                    Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                End Using
            Loop
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Stopping the listener makes the serving thread's pending accept throw, which ends that
    ''' thread.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub
End Class
