' Stand-in for the virtual airline's web API (<website>/api/...) and the METAR service, which can't
' be had here. It serves the pilots, flights and METARs of a JSON data file, keeps the PIREPs it is
' sent in memory, and prints each request it gets. Start: VaServer.exe <port> <data file>.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Public Class VaServer
    Private ReadOnly listener As New HttpListener
    Private ReadOnly data As JObject
    ''' <summary>The PIREPs sent so far, by id: the prefile's fields, positions, events and state.</summary>
    Public ReadOnly Pireps As New Dictionary(Of String, JObject)

    Public Sub New(port As Integer, dataFile As String)
        data = JObject.Parse(File.ReadAllText(dataFile))
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim body = New StreamReader(context.Request.InputStream).ReadToEnd()
            Console.WriteLine(context.Request.HttpMethod & " " & context.Request.Url.PathAndQuery & " " & body)
            Dim status = 200
            Dim answer As String
            SyncLock Pireps
                answer = Handle(context.Request, body, status)
            End SyncLock
            context.Response.StatusCode = status
            Dim bytes = Encoding.UTF8.GetBytes(answer)
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End While
    End Sub

    Private Function Handle(request As HttpListenerRequest, body As String, ByRef status As Integer) As String
        Dim path = request.Url.AbsolutePath
        If path = "/metar.php" Then
            Dim metar = data("metars")(If(request.QueryString("id"), "").ToUpperInvariant())
            If metar Is Nothing Then status = 404 : Return ""
            Return metar.ToString()
        End If
        Dim pilot = data("pilots").FirstOrDefault(Function(p) CStr(p("api_key")) = request.Headers("X-API-Key"))
        If pilot Is Nothing Then status = 401 : Return Failure("Unauthorized")
        Dim m As Match
        If request.HttpMethod = "GET" AndAlso path = "/api/user" Then
            Dim user = CType(pilot.DeepClone(), JObject)
            user.Remove("api_key")
            Return Answer(user)
        End If
        m = Regex.Match(path, "^/api/flights/([^/]+)$")
        If request.HttpMethod = "GET" AndAlso m.Success Then
            Dim flight = data("flights").FirstOrDefault(Function(f) CStr(f("id")) = m.Groups(1).Value)
            If flight Is Nothing Then status = 404 : Return Failure("Flight not found")
            Return Answer(flight)
        End If
        If request.HttpMethod <> "POST" Then status = 404 : Return Failure("Not found")
        If path = "/api/pireps/prefile" Then
            Dim pirep = JObject.Parse(body)
            pirep("id") = "pirep" & (Pireps.Count + 1)
            pirep("user_id") = pilot("id")
            pirep("state") = "in progress"
            pirep("positions") = New JArray
            pirep("events") = New JArray
            Pireps(CStr(pirep("id"))) = pirep
            Return Answer(Summary(pirep))
        End If
        m = Regex.Match(path, "^/api/pireps/([^/]+)/(acars/position|acars/events|file)$")
        If Not m.Success Then status = 404 : Return Failure("Not found")
        If Not Pireps.ContainsKey(m.Groups(1).Value) Then status = 404 : Return Failure("PIREP not found")
        Dim filed = Pireps(m.Groups(1).Value)
        Dim sent = If(body.Trim() = "", New JObject, JObject.Parse(body))
        Select Case m.Groups(2).Value
            Case "acars/position"
                CType(filed("positions"), JArray).Merge(sent("positions"))
            Case "acars/events"
                CType(filed("events"), JArray).Merge(sent("events"))
            Case "file"
                filed("state") = "filed"
                filed("distance") = sent("distance")
                filed("flight_time") = sent("flight_time")
                filed("fuel_used") = sent("fuel_used")
        End Select
        Return Answer(Summary(filed))
    End Function

    Private Shared Function Summary(pirep As JObject) As JObject
        Return New JObject From {{"id", pirep("id")}, {"flight_id", pirep("flight_id")},
            {"dpt_airport_id", pirep("dpt_airport_id")}, {"arr_airport_id", pirep("arr_airport_id")}}
    End Function

    Private Shared Function Answer(value As JToken) As String
        Return New JObject From {{"data", value}}.ToString()
    End Function

    Private Shared Function Failure(message As String) As String
        Return New JObject From {{"error", New JObject From {{"message", message}}}}.ToString()
    End Function
End Class

Module Program
    Sub Main(args As String())
        If args.Length < 2 Then
            Console.WriteLine("usage: VaServer.exe <port> <data file>")
            Environment.Exit(2)
        End If
        Dim server As New VaServer(CInt(args(0)), args(1))
        server.Start()
        Console.WriteLine("VaServer listening on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
