Imports System.Net, System.IO, System.Xml, System.Text, System.Security.Cryptography
Module Functions
    ''' <summary>
    ''' The URL is ServerAddress &amp; "/api/" &amp; FunctionName &amp; Query with no separator
    ''' before Query. For example, "pireps" and "?page=2" give "&lt;server&gt;/api/pireps?page=2".
    ''' </summary>
    Public Function GetPageAsStringByFunction(ServerAddress, ApiKey, FunctionName, Query) As String
        'this is the basic function to process API requests. Handles server connection and actual processing
        'handles server connection
        Dim req As HttpWebRequest = WebRequest.Create((ServerAddress & "/api/" & FunctionName & Query))
        req.UseDefaultCredentials = False
        req.Accept = "*/*"
        req.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
        req.Headers("Accept-Encoding") = "application/json"
        req.ContentLength = 0

        req.Method = "GET"
        req.ContentType = "application/json"
        req.Headers("X-API-Key") = ApiKey
        ' GetResponse throws WebException on 4xx or 5xx statuses, so the Else branch only sees
        ' other non-OK codes.
        Dim webResponse As HttpWebResponse = req.GetResponse

        'Handles server response and processes into a useable form
        If webResponse.StatusCode = HttpStatusCode.OK Then
            'handles response
            Dim stream As Stream = webResponse.GetResponseStream()
            Dim reader As New StreamReader(stream)
            Dim DataRead As String = reader.ReadToEnd()
            ' Closing hands the connection back; Mono keeps it, and at two per server the third request times out.
            reader.Close()

            Return DataRead
        Else
            webResponse.GetResponseStream().Close()
            Throw New Exception("Could not retrieve document from the URL, response code: " & webResponse.StatusCode)
        End If
    End Function
    Public Function SendRequest(ServerAddress As String, ApiKey As String, FunctionName As String, ByVal jsonDataBytes() As Byte) As String
        Dim request As WebRequest = WebRequest.Create(ServerAddress & "/api/" & FunctionName)
        request.Headers("Accept-Encoding") = "application/json"
        ' ContentLength must be set before GetRequestStream and must equal the bytes written, or
        ' the request fails.
        request.ContentLength = jsonDataBytes.Length
        request.Method = "POST"
        request.ContentType = "application/json"

        request.Headers("X-API-Key") = ApiKey

        Dim dataStream As Stream = request.GetRequestStream()
        dataStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
        dataStream.Close()

        ' No status check here, because error statuses throw from GetResponse.
        Dim response As WebResponse = request.GetResponse()
        Dim responseStream As Stream = response.GetResponseStream()
        Dim reader As StreamReader = New StreamReader(responseStream)
        Dim responseData As String = reader.ReadToEnd()
        ' Touches a form control, so this must run on the UI thread.
        FrmMain.RichTextBox1.Text = responseData
        reader.Close()
        responseStream.Close()

        Return responseData
    End Function
End Module
