' A built web folder (001_ElroLio/src or 003_DaldeRa/src) served for the tests: copied to a temporary folder, so the
' SQL Server stand-in creates a new database under its App_Data, and served by the xsp4 stand-in on a free loopback port.
Public Class HostedSite
    Implements IDisposable

    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pubs-" & Guid.NewGuid().ToString("N"))
    ReadOnly server As Process
    Public ReadOnly Root As String

    ' probe: a page that answers 200 once the site runs.
    Public Sub New(probe As String)
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim source = Path.GetFullPath(Path.Combine(here, "..", "..", "..", "..", "src"))
        For Each file In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            Dim relative = file.Substring(source.Length + 1)
            If relative.StartsWith("obj") OrElse relative.StartsWith("App_Data") OrElse relative.EndsWith(".vb") Then Continue For
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, relative)))
            IO.File.Copy(file, Path.Combine(folder, relative))
        Next
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Root = "http://127.0.0.1:" & port
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --address 127.0.0.1 --port {1} --root ""{2}"" --nonstop",
            Path.Combine(here, "Xsp4StandIn.exe"), port, folder)) With {.UseShellExecute = False})
        For attempt = 1 To 150
            Try
                If Send(CType(WebRequest.Create(Root & probe), HttpWebRequest)).Status = 200 Then Return
            Catch e As WebException
            End Try
            Threading.Thread.Sleep(200)
        Next
        Dispose()
        Throw New TimeoutException("the site did not start")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        Directory.Delete(folder, True)
    End Sub

    ' The response, whatever its status, without following a redirect.
    Public Shared Function Send(request As HttpWebRequest) As (Status As Integer, Text As String, Location As String)
        request.AllowAutoRedirect = False
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch e As WebException When e.Response IsNot Nothing
            response = CType(e.Response, HttpWebResponse)
        End Try
        Using reader As New StreamReader(response.GetResponseStream())
            Return (CInt(response.StatusCode), reader.ReadToEnd(), response.Headers("Location"))
        End Using
    End Function
End Class
