' The data service (003_DaldeRa/src) through its running host (test/HostedSite.vb).
Public Class ServiceHost
    Inherits HostedSite

    Public Sub New()
        ' The service root is the probe that must answer 200 first.
        MyBase.New("/PubsService.svc/")
    End Sub
End Class

Public Module Http
    ''' <summary>
    ''' Every path is relative to the service root, e.g. "jobs(5)" becomes /PubsService.svc/jobs(5).
    ''' </summary>
    Public Function Send(host As ServiceHost, method As String, path As String, Optional body As String = Nothing) As (Status As Integer, Text As String, Location As String)
        Dim request = CType(WebRequest.Create(host.Root & "/PubsService.svc/" & path), HttpWebRequest)
        request.Method = method
        ' A JSON content type is set only when there is a body; GET and DELETE send none.
        If body IsNot Nothing Then
            request.ContentType = "application/json"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(body)
            End Using
        End If
        ' Error statuses are returned, not thrown, so tests can assert 400, 404 or 405.
        Return HostedSite.Send(request)
    End Function

    Public Function Json(text As String) As Object
        ' A JSON object comes back as Dictionary(Of String, Object), and small whole numbers as
        ' Integer, which is why the tests compare max_lvl and qty with integer literals.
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
        ' The key is left out of the body; the 201 response carries the generated job_id, read
        ' next.
        Dim created = Send(host, "POST", "jobs", "{""job_desc"":""Proofreader"",""min_lvl"":10,""max_lvl"":40}")
        Assert.Equal(201, created.Status)
        Dim id = CStr(CType(Json(created.Text), Dictionary(Of String, Object))("job_id"))
        Assert.Contains("Proofreader", Send(host, "GET", "jobs").Text)

        ' MERGE changes only the named property, so job_desc must still be "Proofreader" after it.
        Assert.Equal(204, Send(host, "MERGE", "jobs(" & id & ")", "{""max_lvl"":60}").Status)
        Dim job = CType(Json(Send(host, "GET", "jobs(" & id & ")").Text), Dictionary(Of String, Object))
        Assert.Equal(60, job("max_lvl"))
        Assert.Equal("Proofreader", job("job_desc"))

        Assert.Equal(204, Send(host, "DELETE", "jobs(" & id & ")").Status)
        ' After the delete the entity is gone (404), the same status as an unknown set.
        Assert.Equal(404, Send(host, "GET", "jobs(" & id & ")").Status)
        Assert.Equal(404, Send(host, "GET", "nosuchset").Status)
    End Sub

    <Fact>
    Public Sub CompositeKeysAreReadByNameInAnyOrderAndTheirReferencesFollowFromThem()
        Assert.Equal(201, Send(host, "POST", "stores", "{""stor_id"":""7700"",""stor_name"":""Dock Books""}").Status)
        Assert.Equal(201, Send(host, "POST", "titles", "{""title_id"":""QQ1001"",""title"":""Knots"",""type"":""hobby"",""pubdate"":""2003-04-01T00:00:00""}").Status)
        Assert.Equal(201, Send(host, "POST", "sales", "{""ord_num"":""Q-1"",""stor_id"":""7700"",""title_id"":""QQ1001"",""ord_date"":""2024-03-05T00:00:00"",""qty"":5,""payterms"":""Net 30""}").Status)

        ' The three key parts are given in an order different from their order in the body.
        Dim sale = Send(host, "GET", "sales(title_id='QQ1001',ord_num='Q-1',stor_id='7700')")
        Assert.Equal(200, sale.Status)
        Assert.Equal(5, CType(Json(sale.Text), Dictionary(Of String, Object))("qty"))
        ' Leaving out title_id, one part of the key, is a bad request, not a miss.
        Assert.Equal(400, Send(host, "GET", "sales(ord_num='Q-1',stor_id='7700')").Status)
    End Sub

    <Fact>
    Public Sub ANewEntityBindsItsReferencesByUri()
        Dim job = CType(Json(Send(host, "POST", "jobs", "{""job_desc"":""Editor"",""min_lvl"":10,""max_lvl"":100}").Text), Dictionary(Of String, Object))
        Assert.Equal(201, Send(host, "POST", "publishers", "{""pub_id"":""9911"",""pub_name"":""Harbor""}").Status)
        Dim employee = "{""emp_id"":""PMA42628M"",""fname"":""Ann"",""lname"":""Lee"",""hire_date"":""2020-01-01T00:00:00"","
        ' The references go by __metadata uri, e.g. jobs(5) and publishers('9911'), instead of by
        ' key columns.
        Dim links = """jobs"":{""__metadata"":{""uri"":""jobs(" & CStr(job("job_id")) & ")""}},""publishers"":{""__metadata"":{""uri"":""publishers('9911')""}}}"
        Assert.Equal(201, Send(host, "POST", "employee", employee & links).Status)
    End Sub

    <Fact>
    Public Sub ABodyNamingNoPropertyIsABadRequest()
        ' job_title is not a jobs property, so the body is refused.
        Assert.Equal(400, Send(host, "POST", "jobs", "{""job_title"":""Editor""}").Status)
    End Sub

    <Fact>
    Public Sub PostingToAnEntityIsNotAllowed()
        ' POST may create in a set, but not at a single entity's address.
        Assert.Equal(405, Send(host, "POST", "jobs(1)", "{}").Status)
    End Sub
End Class
