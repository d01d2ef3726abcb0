' Stand-in web server for the web APIs the program calls, since no machine here reaches the
' internet. It listens on $STUB_WEB (http://127.0.0.1:port) and takes each https call that Redirect
' sends it as /<original host>/<original path>; every answer is computed from the request and the
' small tables in data.json.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

''' <summary>
''' Main reads STUB_WEB and data.json once, then serves requests one at a time in an endless loop.
''' Answer picks a reply by the first path segment, which is the original host, and falls back to
''' the profile tables for hosts that have no case of their own. A Nothing from Answer becomes a 404
''' with a JSON error, and any exception becomes a 500 whose body is the exception message. The
''' content type is JSON when the body starts with { or [, and plain text otherwise.
''' </summary>
Module Server
    Private data As JObject
    Private baseUrl As String

    Sub Main()
        baseUrl = Environment.GetEnvironmentVariable("STUB_WEB")
        data = JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.json")))
        Dim listener As New HttpListener()
        listener.Prefixes.Add(baseUrl & "/")
        listener.Start()
        Console.WriteLine("Web stand-in listening on " & baseUrl)
        Do
            Dim context = listener.GetContext()
            Dim status = 200, body As String
            Try
                body = Answer(context.Request, status)
            Catch ex As Exception
                status = 500
                body = ex.Message
            End Try
            If body Is Nothing Then status = 404 : body = "{""error"": ""not found""}"
            Dim bytes = Encoding.UTF8.GetBytes(body)
            context.Response.StatusCode = status
            context.Response.ContentType = If(body.StartsWith("{") OrElse body.StartsWith("["), "application/json", "text/plain") & "; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>Returns the reply body, or Nothing for 404.</summary>
    Private Function Answer(request As HttpListenerRequest, ByRef status As Integer) As String
        Dim parts = request.Url.AbsolutePath.TrimStart("/"c).Split({"/"c}, 2)
        Dim host = parts(0), rest = If(parts.Length > 1, parts(1), "")
        Dim query = request.QueryString
        Select Case host
            Case "rdap.verisign.com"
                Dim domain = rest.Substring(rest.LastIndexOf("/"c) + 1)
                Dim record = CType(data("rdap")(domain.ToLowerInvariant())?.DeepClone(), JObject)
                If record Is Nothing Then Return Nothing
                Dim self = "https://rdap.verisign.com/com/v1/domain/" & domain.ToUpperInvariant()
                record("ldhName") = domain.ToUpperInvariant()
                CType(record("links"), JArray).Insert(0, New JObject From {{"value", self}, {"rel", "self"}, {"href", self}, {"type", "application/rdap+json"}})
                Return record.ToString()
            Case "ipinfo.info"
                Dim ip = query("ip")
                Dim record = CType(data("ip")(If(ip, ""))?.DeepClone(), JObject)
                If record Is Nothing Then Return Nothing
                record.AddFirst(New JProperty("ip", ip))
                Dim offset = CInt(record("time_zone")("gmt_offset"))
                record("time_zone")("current_time") = Date.UtcNow.AddSeconds(offset).ToString("yyyy-MM-ddTHH:mm:ss") & TimeSpan.FromSeconds(offset).ToString("\+hh\:mm")
                Return record.ToString()
            Case "kelpom-imei-checker1.p.rapidapi.com"
                Dim imei = If(query("imei"), "")
                Dim reply As New JObject From {{"imei", imei}, {"valid", Luhn(imei)}}
                Dim model = data("tac")(If(imei.Length >= 8, imei.Substring(0, 8), imei))
                If model IsNot Nothing Then reply("model") = model
                Return reply.ToString()
            Case "raw.githubusercontent.com"
                Return If(rest.EndsWith("/mcc-mnc-list.json"), data("mccmnc").ToString(), Nothing)
            Case "updates.example"
                Return data("contextmenu").ToString().Replace("{base}", baseUrl)
            Case "api"
                Dim text = query("text")
                If request.HttpMethod = "POST" Then
                    text = New StreamReader(request.InputStream, Encoding.UTF8).ReadToEnd()
                    If text.TrimStart().StartsWith("{") Then text = CStr(JObject.Parse(text)("text"))
                End If
                If text Is Nothing Then status = 400 : Return "{""error"": ""no text""}"
                Return New JObject From {
                    {"text", text}, {"length", text.Length}, {"upper", text.ToUpperInvariant()},
                    {"words", text.Split({" "c, ChrW(9), ChrW(10), ChrW(13)}, StringSplitOptions.RemoveEmptyEntries).Length}
                }.ToString()
            Case "api.macvendors.com"
                Dim oui = New String(rest.ToUpperInvariant().Where(AddressOf Uri.IsHexDigit).Take(6).ToArray())
                Return data("macvendors")(oui)?.ToString()
            Case "api.proxynova.com"
                Dim search = If(query("query"), "")
                Dim lines = data("comb").Where(Function(l) l.ToString().IndexOf(search, StringComparison.OrdinalIgnoreCase) >= 0).ToArray()
                Return New JObject From {{"count", lines.Length}, {"lines", New JArray(lines)}}.ToString()
            Case "registration-lookup.p.rapidapi.com"
                Dim value = If(query("number"), query("address"))
                Return New JObject From {{"query", value}, {"registered", If(data("registrations")(If(value, "")), New JArray())}}.ToString()
        End Select
        ' Profile pages: the last part of the path, without "@", is the username.
        Dim users = data("profiles")(host)
        If users IsNot Nothing Then
            Dim user = rest.TrimEnd("/"c).Split("/"c).Last().TrimStart("@"c)
            Return If(users.Values(Of String)().Contains(user), $"<html><body>Profil {user}</body></html>", Nothing)
        End If
        Return Nothing
    End Function

    ''' <summary>True for 15 digits whose Luhn check sum ends in 0.</summary>
    Private Function Luhn(number As String) As Boolean
        If number.Length <> 15 OrElse Not number.All(AddressOf Char.IsDigit) Then Return False
        Dim sum = 0
        For i = 0 To 14
            Dim digit = AscW(number(14 - i)) - 48
            If i Mod 2 = 1 Then digit = If(digit * 2 > 9, digit * 2 - 9, digit * 2)
            sum += digit
        Next
        Return sum Mod 10 = 0
    End Function
End Module
