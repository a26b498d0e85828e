' Downloads the page at the configured version-check URL and returns its text, read as UTF-8, or
' an empty string if the request fails.
Imports System.Net


Public Module VersionCheck

    Public Function CheckForNewVersion() As String
        Dim request As HttpWebRequest
Dim response As HttpWebResponse
Dim remoteStream As System.IO.Stream
Dim sr As System.IO.StreamReader

Dim webpageContent As String = ""
        request = WebRequest.Create(My.Settings.VersionCheckURL)
request.Method = "GET"
request.Credentials = CredentialCache.DefaultCredentials

request.ContentType = "text/html"

request.Timeout = 2000 'Time out after 2 seconds

'Make a connection
Try

response = request.GetResponse()

remoteStream = response.GetResponseStream()
sr = New System.IO.StreamReader(remoteStream, System.Text.Encoding.UTF8)
webpageContent = sr.ReadToEnd()

response.Close()
sr.Close()

Catch exp As Exception
' Any exception, such as a timeout, gives an empty string, which callers cannot tell apart from an
' empty page.
webpageContent = ""
End Try

        Return webpageContent
    End Function

End Module
