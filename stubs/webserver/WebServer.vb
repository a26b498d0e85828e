' Stand-in for the program's website, which can't be reached from here: the version check
' (VersionCheck.CheckForNewVersion) and the class upload (UploadWindow.SendClassXML). The README's
' start command points the settings VersionCheckURL and UploadURL at it.
'   webserver.exe <port> <version file> <users file> <store folder>
' A GET answers the text of the version file: "<version> <notes>" on its first line, then the
' changelog. A POST takes the file that WebClient.UploadFileAsync sends: the gzipped package that
' XMLHandler.CompileClassUploadPackage builds. It checks the package's hash as that code computes
' it and the user against the users file (a line "<user> <password>", or "<user> <password>
' pending" for a user not yet activated), stores the class in the store folder as
' "<user> - <class name>.xml", and answers SUCCESS, INVALID, LOADED, UPLOAD_FAIL or ERROR.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Text
Imports System.Xml

Public Class StandInServer
    Private ReadOnly Listener As New HttpListener
    Private ReadOnly VersionFile, UsersFile, StoreFolder As String

    Public Sub New(ByVal port As Integer, ByVal versionFile As String, ByVal usersFile As String, ByVal storeFolder As String)
        Me.VersionFile = versionFile
        Me.UsersFile = usersFile
        Me.StoreFolder = storeFolder
        Listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    ''' <summary>
    ''' Answers requests on a thread of its own until Close.
    ''' </summary>
    Public Sub Start()
        Listener.Start()
        Dim serving As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public Sub Close()
        Listener.Close()
    End Sub

    Private Sub Serve()
        While Listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = Listener.GetContext()
            Catch ex As HttpListenerException
                Return
            End Try
            Dim answer As String
            If context.Request.HttpMethod = "POST" Then
                answer = Upload(context.Request)
            Else
                answer = File.ReadAllText(VersionFile)
            End If
            Dim bytes = Encoding.UTF8.GetBytes(answer)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End While
    End Sub

    Private Function Upload(ByVal request As HttpListenerRequest) As String
        Dim package As New XmlDocument
        Try
            ' The form's one file part: after its headers, up to the closing boundary. Latin-1 keeps
            ' each byte as one character.
            Dim body As New MemoryStream
            request.InputStream.CopyTo(body)
            Dim latin1 = Encoding.GetEncoding(28591)
            Dim form = latin1.GetString(body.ToArray())
            Dim boundary = vbCrLf & "--" & request.ContentType.Substring(request.ContentType.IndexOf("boundary=") + 9)
            Dim start = form.IndexOf(vbCrLf & vbCrLf) + 4
            Dim zipped = latin1.GetBytes(form.Substring(start, form.IndexOf(boundary, start) - start))
            Using unzip As New StreamReader(New GZipStream(New MemoryStream(zipped), CompressionMode.Decompress), Encoding.UTF8)
                package.LoadXml(unzip.ReadToEnd())
            End Using
        Catch ex As Exception
            Return "ERROR"
        End Try

        Dim user = package.SelectSingleNode("package/username").InnerText
        Dim password = package.SelectSingleNode("package/password")
        Dim account = File.ReadAllLines(UsersFile).Select(Function(line) line.Split(" "c)).FirstOrDefault(Function(words) words(0) = user)
        If account Is Nothing OrElse password Is Nothing OrElse account(1) <> password.InnerText Then Return "INVALID"
        If account.Length > 2 AndAlso account(2) = "pending" Then Return "LOADED"

        ' The hash is the upper-case hex MD5 of the class XML as the package holds it.
        Dim entry = package.SelectSingleNode("package/entry")
        Dim hash = String.Concat(System.Security.Cryptography.MD5.Create().ComputeHash(Encoding.Default.GetBytes(entry.OuterXml)).Select(Function(b) b.ToString("X2")))
        If hash <> package.SelectSingleNode("package/hash").InnerText Then Return "UPLOAD_FAIL"
        Dim name = entry.SelectSingleNode("powercontrol/classcontrol[@name='General']/txt_Name").InnerText
        File.WriteAllText(Path.Combine(StoreFolder, user & " - " & name & ".xml"), entry.OuterXml)
        Return "SUCCESS"
    End Function
End Class

Module WebServer
    Sub Main(ByVal args As String())
        Dim server As New StandInServer(CInt(args(0)), args(1), args(2), args(3))
        server.Start()
        Console.WriteLine("Serving on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
