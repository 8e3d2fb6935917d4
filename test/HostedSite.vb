' A built web folder (001_ElroLio/src or 003_DaldeRa/src) served for the tests: copied to a temporary folder, so the
' SQL Server stand-in creates a new database under its App_Data, and served as the README starts it (fastcgi-mono-server4
' behind nginx with the repository's nginx.conf), on free loopback ports.
Public Class HostedSite
    Implements IDisposable

    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pubs-" & Guid.NewGuid().ToString("N"))
    ReadOnly server, proxy As Process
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
        ' nginx.conf with every port moved to a free one and this part's root moved to the copy.
        Dim part = Path.GetFileName(Path.GetDirectoryName(source))
        Dim config = IO.File.ReadAllText(Path.Combine(source, "..", "..", "nginx.conf"))
        Dim ours = Regex.Match(config, "listen (127\.0\.0\.1:\d+);\s+root " & part & "/src;.*?fastcgi_pass (127\.0\.0\.1:\d+);", RegexOptions.Singleline)
        Dim ports As New Dictionary(Of String, String)
        config = Regex.Replace(config, "127\.0\.0\.1:\d+", Function(m)
                                                                 If Not ports.ContainsKey(m.Value) Then ports(m.Value) = "127.0.0.1:" & FreePort()
                                                                 Return ports(m.Value)
                                                             End Function)
        IO.File.WriteAllText(Path.Combine(folder, "nginx.conf"), config.Replace("root " & part & "/src;", "root " & folder & ";"))
        Root = "http://" & ports(ours.Groups(1).Value)
        server = Start("fastcgi-mono-server4", String.Format("/applications=/:""{0}"" /socket=tcp:{1}", folder, ports(ours.Groups(2).Value)))
        proxy = Start("nginx", String.Format("-p ""{0}"" -c nginx.conf -g ""daemon off;""", folder))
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

    Shared Function FreePort() As Integer
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Shared Function Start(file As String, arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(file, arguments) With {.UseShellExecute = False})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Start("nginx", String.Format("-p ""{0}"" -c nginx.conf -s stop", folder)).WaitForExit()
        proxy.WaitForExit()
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
