' Stand-in for the event provider's REST API, which is outside this machine. It answers
' GET /api/v1/api-proxy-service/api/report/eventAlarm for the clients and events of a JSON data
' file: {"clients": [{"clientId", "key", "secret"}], "events": [...]}. A time written as now-N m
' (or now+N m) is taken as that many minutes from the moment the file is read.
'
' Usage: mono EventsAPI.exe <data file> [listener prefix, default http://localhost:50732/]

Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Module Program
    Private Const Route As String = "/api/v1/api-proxy-service/api/report/eventAlarm"
    Private Data As JObject

    Function Main(Args As String()) As Integer
        If Args.Length < 1 Then
            Console.Error.WriteLine("Usage: EventsAPI.exe <data file> [listener prefix]")
            Return 2
        End If
        Data = JObject.Parse(File.ReadAllText(Args(0)))
        For Each Value In Data.Descendants().OfType(Of JValue)().Where(Function(V) V.Type = JTokenType.String).ToList()
            Dim Relative = Regex.Match(CStr(Value.Value), "^now([+-]\d+)m$")
            If Relative.Success Then Value.Value = Format(Now.AddMinutes(CInt(Relative.Groups(1).Value)), "yyyy-MM-ddTHH:mm:ssZ")
        Next

        Dim Listener As New HttpListener
        Listener.Prefixes.Add(If(Args.Length > 1, Args(1), "http://localhost:50732/"))
        Listener.Start()
        Console.WriteLine("Events API stand-in on " & Listener.Prefixes.First() & " with " & Args(0))
        Do
            Dim Context = Listener.GetContext()
            Try
                Answer(Context)
            Catch ex As Exception
                Console.WriteLine("Unanswered: " & ex.Message)
            End Try
        Loop
    End Function

    Private Sub Answer(Context As HttpListenerContext)
        Dim Request = Context.Request
        Dim Status = 200
        Dim Body As String
        If Request.HttpMethod <> "GET" OrElse Request.Url.AbsolutePath <> Route Then
            Status = 404
            Body = "{""message"":""Not Found""}"
        Else
            Dim Client = Data("clients").FirstOrDefault(Function(C) CStr(C("key")) = Request.Headers("X-API-KEY") AndAlso CStr(C("secret")) = Request.Headers("X-API-SECRET"))
            If Client Is Nothing Then
                Status = 403
                Body = "{""message"":""Forbidden""}"
            Else
                Body = New JArray(Events(CStr(Client("clientId")), Request.QueryString)).ToString()
            End If
        End If
        Console.WriteLine(Status & " " & Request.Url.PathAndQuery)
        Dim Bytes = Encoding.UTF8.GetBytes(Body)
        Context.Response.StatusCode = Status
        Context.Response.ContentType = "application/json"
        Context.Response.ContentLength64 = Bytes.Length
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Context.Response.Close()
    End Sub

    ''' <summary>
    ''' The client's events for the asked clientId whose creationTime lies in the window and whose
    ''' deviceEventType (else eventType) is one of sourceNames.
    ''' </summary>
    Private Function Events(ClientId As String, Query As Specialized.NameValueCollection) As IEnumerable(Of JToken)
        Dim RangeStart = Time(Query("eventRangeStart"))
        Dim RangeEnd = Time(Query("eventRangeEnd"))
        Dim Sources = If(Query("sourceNames"), "").Split(","c)
        Return Data("events").Where(Function(E)
                                        Dim Created = Time(CStr(E("creationTime")))
                                        Dim Source = If(CStr(E("deviceEventType")), CStr(E("eventType")))
                                        Return CStr(E("clientId")) = ClientId AndAlso Query("clientId") = ClientId AndAlso
                                            Created >= RangeStart AndAlso Created <= RangeEnd AndAlso
                                            Sources.Contains(Source, StringComparer.OrdinalIgnoreCase)
                                    End Function)
    End Function

    Private Function Time(Text As String) As DateTime
        Return DateTime.Parse(Text, CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal)
    End Function
End Module
