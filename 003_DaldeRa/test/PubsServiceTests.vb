' The data service through its running host: a copy of the built site (003_DaldeRa/src) in a temporary folder, so the
' SQL Server stand-in creates a new database under its App_Data, served by the xsp4 stand-in on a free loopback port.
Public Class ServiceHost
    Implements IDisposable

    ReadOnly site As String = Path.Combine(Path.GetTempPath(), "pubsservice-" & Guid.NewGuid().ToString("N"))
    ReadOnly server As Process
    Public ReadOnly Root As String

    Public Sub New()
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim source = Path.GetFullPath(Path.Combine(here, "..", "..", "..", "..", "src"))
        Directory.CreateDirectory(Path.Combine(site, "bin"))
        For Each name In {"PubsService.svc", "Web.config"}
            File.Copy(Path.Combine(source, name), Path.Combine(site, name))
        Next
        For Each file In Directory.GetFiles(Path.Combine(source, "bin"))
            IO.File.Copy(file, Path.Combine(site, "bin", Path.GetFileName(file)))
        Next
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Root = "http://127.0.0.1:" & port & "/PubsService.svc/"
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --address 127.0.0.1 --port {1} --root ""{2}"" --nonstop",
            Path.Combine(here, "Xsp4StandIn.exe"), port, site)) With {.UseShellExecute = False})
        For attempt = 1 To 100
            Try
                If Send(Me, "GET", "").Status = 200 Then Return
            Catch e As WebException
            End Try
            Threading.Thread.Sleep(200)
        Next
        Dispose()
        Throw New TimeoutException("the service did not start")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        Directory.Delete(site, True)
    End Sub
End Class

Public Module Http
    Public Function Send(host As ServiceHost, method As String, path As String, Optional body As String = Nothing) As (Status As Integer, Text As String)
        Dim request = CType(WebRequest.Create(host.Root & path), HttpWebRequest)
        request.Method = method
        If body IsNot Nothing Then
            request.ContentType = "application/json"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(body)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch e As WebException When e.Response IsNot Nothing
            response = CType(e.Response, HttpWebResponse)
        End Try
        Using reader As New StreamReader(response.GetResponseStream())
            Return (CInt(response.StatusCode), reader.ReadToEnd())
        End Using
    End Function

    Public Function Json(text As String) As Object
        Return New JavaScriptSerializer().DeserializeObject(text)
    End Function
End Module

Public Class PubsServiceTests
    Implements IClassFixture(Of ServiceHost)

    ReadOnly host As ServiceHost

    Public Sub New(host As ServiceHost)
        Me.host = host
    End Sub

    <Fact>
    Public Sub ReadsCreatesUpdatesAndDeletesThroughTheContext()
        Dim created = Send(host, "POST", "jobs", "{""job_desc"":""Proofreader"",""min_lvl"":10,""max_lvl"":40}")
        Assert.Equal(201, created.Status)
        Dim id = CStr(CType(Json(created.Text), Dictionary(Of String, Object))("job_id"))
        Assert.Contains("Proofreader", Send(host, "GET", "jobs").Text)

        Assert.Equal(204, Send(host, "MERGE", "jobs(" & id & ")", "{""max_lvl"":60}").Status)
        Dim job = CType(Json(Send(host, "GET", "jobs(" & id & ")").Text), Dictionary(Of String, Object))
        Assert.Equal(60, job("max_lvl"))
        Assert.Equal("Proofreader", job("job_desc"))

        Assert.Equal(204, Send(host, "DELETE", "jobs(" & id & ")").Status)
        Assert.Equal(404, Send(host, "GET", "jobs(" & id & ")").Status)
        Assert.Equal(404, Send(host, "GET", "nosuchset").Status)
    End Sub

    <Fact>
    Public Sub CompositeKeysAreReadByNameInAnyOrderAndTheirReferencesFollowFromThem()
        Assert.Equal(201, Send(host, "POST", "stores", "{""stor_id"":""7700"",""stor_name"":""Dock Books""}").Status)
        Assert.Equal(201, Send(host, "POST", "titles", "{""title_id"":""QQ1001"",""title"":""Knots"",""type"":""hobby"",""pubdate"":""2003-04-01T00:00:00""}").Status)
        Assert.Equal(201, Send(host, "POST", "sales", "{""ord_num"":""Q-1"",""stor_id"":""7700"",""title_id"":""QQ1001"",""ord_date"":""2024-03-05T00:00:00"",""qty"":5,""payterms"":""Net 30""}").Status)

        Dim sale = Send(host, "GET", "sales(title_id='QQ1001',ord_num='Q-1',stor_id='7700')")
        Assert.Equal(200, sale.Status)
        Assert.Equal(5, CType(Json(sale.Text), Dictionary(Of String, Object))("qty"))
        Assert.Equal(400, Send(host, "GET", "sales(ord_num='Q-1',stor_id='7700')").Status)
    End Sub

    <Fact>
    Public Sub ANewEntityBindsItsReferencesByUri()
        Dim job = CType(Json(Send(host, "POST", "jobs", "{""job_desc"":""Editor"",""min_lvl"":10,""max_lvl"":100}").Text), Dictionary(Of String, Object))
        Assert.Equal(201, Send(host, "POST", "publishers", "{""pub_id"":""9911"",""pub_name"":""Harbor""}").Status)
        Dim employee = "{""emp_id"":""PMA42628M"",""fname"":""Ann"",""lname"":""Lee"",""hire_date"":""2020-01-01T00:00:00"","
        Dim links = """jobs"":{""__metadata"":{""uri"":""jobs(" & CStr(job("job_id")) & ")""}},""publishers"":{""__metadata"":{""uri"":""publishers('9911')""}}}"
        Assert.Equal(201, Send(host, "POST", "employee", employee & links).Status)
    End Sub

    <Fact>
    Public Sub ABodyNamingNoPropertyIsABadRequest()
        Assert.Equal(400, Send(host, "POST", "jobs", "{""job_title"":""Editor""}").Status)
    End Sub

    <Fact>
    Public Sub PostingToAnEntityIsNotAllowed()
        Assert.Equal(405, Send(host, "POST", "jobs(1)", "{}").Status)
    End Sub
End Class
