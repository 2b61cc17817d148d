Imports System.Net
Imports System.Net.Sockets

Friend Module ServiceStandIn

    Private baseUrl As String

    ''' <summary>The rates file the stand-in reads on each request; a test may write its own rates there.</summary>
    Friend ReadOnly RatesFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "rates-" & Guid.NewGuid().ToString("N") & ".txt")

    ''' <summary>
    ''' Starts stubs/WebServices (copied beside the tests with its rates.txt and quotes.txt) once, on a
    ''' free port, on a background thread of the test process (so it ends with it); returns its base URL.
    ''' </summary>
    Friend Function StartServiceStandIn() As String
        If baseUrl IsNot Nothing Then Return baseUrl
        Dim port = FreePort()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "rates.txt"), RatesFile)
        Dim entry = Reflection.Assembly.LoadFrom(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebServices.exe")).EntryPoint
        Dim server As New Threading.Thread(Sub() entry.Invoke(Nothing, New Object() {New String() {port.ToString(), RatesFile}})) With {.IsBackground = True}
        server.Start()
        For tries = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                baseUrl = "http://127.0.0.1:" & port & "/"
                Return baseUrl
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New InvalidOperationException("The service stand-in did not start.")
    End Function

    Friend Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

End Module
