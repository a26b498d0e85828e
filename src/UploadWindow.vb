' Packages the XML and HTML strings with the user's name, email and password, gzips the result
' into a temporary file and posts it to the upload address in the application settings. The Load
' handler creates the WebClient and wires its completion and progress events. The Send click
' builds and compresses the package, and SendClassXML starts an asynchronous upload.
' UploadComplete then reads the server's reply word, updates the UI and deletes both temporary
' files through CleanUp. A timer enables the email, password and Send controls only while the name
' has more than three characters.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Net
Imports System.Text
Imports Ionic.Zlib
Public Class UploadWindow
    ''' <summary>
    ''' XML and HTML are passed unchanged to the package builder when Send is clicked.
    ''' </summary>
    Public XML As String
    Public HTML As String
    Public oWeb As WebClient
    Public TempFile As String = ""
    ''' <summary>
    ''' Both temp paths are shared between the Send click, which creates them, and CleanUp, which
    ''' deletes them.
    ''' </summary>
    Public TempZipFile As String = ""

    Private Sub CleanUp()
        If File.Exists(TempFile) Then
            File.Delete(TempFile)
        End If
        If File.Exists(TempZipFile) Then
            File.Delete(TempZipFile)
        End If
    End Sub

    Private Sub btn_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Send.Click
        Dim XMLReader As New XMLHandler
        btn_Send.Enabled = False
        ' Take the XML and the HTML and bundle them up togehter.
        Try
            ' Save the XML and HTML to a file. We'll need this to compress
            ' the XML.

            TempFile = Path.GetTempFileName
            ' GetTempFileName creates an empty file, so it is deleted once its name has been used
            ' to derive the .zip path.
            Dim Temp As String = Path.GetTempFileName
            ' Swaps the temp name's extension for ".zip", so "tmp1A2.tmp" becomes "tmp1A2.zip".
            TempZipFile = Path.ChangeExtension(Temp, ".zip")
            File.Delete(Temp)
            lbl_ProgressText.Text = "Creating upload package"
            pb_Progress.Value = 0
            ' The compiled package is read back from XMLReader.XML below.
            XMLReader.CompileClassUploadPackage(XML, HTML, txt_Name.Text, txt_Email.Text, txt_Password.Text)
            lbl_ProgressText.Text = "Zipping File"
            pb_Progress.Value = 3
            lbl_ProgressText.Text = "Preparing to send..."
            pb_Progress.Value = 6

            ' Progress jumps 0, 3, 6 here, then 10 in SendClassXML, leaving the rest of the bar
            ' for the network transfer.
            Dim bXML() As Byte = System.Text.Encoding.UTF8.GetBytes(XMLReader.XML)

            ' Create the memory stream.
            Dim ms As New MemoryStream
            ' Create the gzip stream.
            Dim GZipStr As New GZipStream(ms, CompressionMode.Compress, CompressionLevel.BestCompression, True)
            ' Write to it.
            GZipStr.Write(bXML, 0, bXML.Length)
            ' Closing the gzip stream writes its trailer, so ms.ToArray must come after it;
            ' leaveOpen True keeps ms usable after the close.
            GZipStr.Close()

            ' Copy to a buffer.
            bXML = ms.ToArray

            ' Save file
            Dim fFile As New FileStream(TempZipFile, FileMode.Create)
            ' The file holds the single gzip stream built above.
            fFile.Write(bXML, 0, bXML.Length)
            fFile.Close()

            ms.Close()
            ms.Dispose()
            GZipStr.Dispose()
            fFile.Dispose()

            ' This only starts the upload, so an exception caught below comes from the local
            ' steps; network errors arrive in UploadComplete instead.
            SendClassXML(TempZipFile)
        Catch ex As Exception
            MessageBox.Show("An error occured and the upload could not be completed. Please check the documentation for more information.", "An Error has occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CleanUp()
            btn_Send.Enabled = True
            pb_Progress.Value = 0
            lbl_ProgressText.Text = "Upload Failed"
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Close()
    End Sub

    Private Sub UploadComplete(ByVal sender As Object, ByVal e As System.Net.UploadFileCompletedEventArgs)
        Dim Failed As String = ""
        Dim Success As Boolean = False
        If e.Error IsNot Nothing Then
            ' Each listed status picks the message shown to the user.
            Select Case DirectCast(e.Error, System.Net.WebException).Status
                Case WebExceptionStatus.NameResolutionFailure
                    Failed = "The website www.uploadhub.example couldn't be contacted. Please check your internet and try again."
                Case WebExceptionStatus.ConnectFailure, WebExceptionStatus.ReceiveFailure, WebExceptionStatus.PipelineFailure, WebExceptionStatus.RequestCanceled, WebExceptionStatus.ProtocolError, WebExceptionStatus.ConnectionClosed, WebExceptionStatus.TrustFailure, WebExceptionStatus.SecureChannelFailure, WebExceptionStatus.ServerProtocolViolation, WebExceptionStatus.KeepAliveFailure, WebExceptionStatus.Pending, WebExceptionStatus.SendFailure
                    Failed = "Could not contact the server. Please check your internet connection and try again."
                Case WebExceptionStatus.Timeout
                    Failed = "The server could not be contacted within the timeout period. Please check your internet connection and try again."
                Case Else
            End Select
        Else
            ' e.Result is the response body; trimming lets a reply such as "SUCCESS" followed by a
            ' newline still match its case.
            Dim WebString As String = System.Text.Encoding.UTF8.GetString(e.Result).Trim
            Select Case WebString
                Case "INVALID"
                    Failed = "Your username or password was incorrect."
                Case "ERROR"
                    Failed = "Could not upload. Please try again later."
                Case "LOADED"
                    Failed = "Could not upload: Your username is not activated"
                Case "UPLOAD_FAIL"
                    Failed = "The server reported that the upload failed."
                Case "SUCCESS"
                    ' A successful upload.
                    Success = True
                    lbl_ProgressText.Text = "Upload Successful"
                    pb_Progress.Value = pb_Progress.Maximum
                    btn_Send.Enabled = True
                Case Else
                    Failed = "The upload script returned an unknown value."
            End Select
        End If
        ' Every path other than SUCCESS, including HTTP errors, resets the bar and re-enables
        ' Send.
        If Success = False Then
            pb_Progress.Value = 0
            MessageBox.Show(Failed, "An Error has occured", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lbl_ProgressText.Text = "Upload Failed"
            btn_Send.Enabled = True
        End If
        ' Deletion waits until the upload has finished, because the WebClient reads TempZipFile
        ' while it is sending.
        CleanUp()
    End Sub

    Private Sub UploadProgress(ByVal sender As Object, ByVal e As System.Net.UploadProgressChangedEventArgs)
        Dim iNewVal As Integer = 10
        ' Offsetting by 10 continues from the value set in SendClassXML: 95 percent gives 105,
        ' which is clamped to Maximum.
        iNewVal += e.ProgressPercentage
        If iNewVal >= pb_Progress.Maximum Then
            iNewVal = pb_Progress.Maximum
        End If
        pb_Progress.Value = iNewVal
    End Sub

    Private Sub SendClassXML(ByVal pXML As String)
        Dim fileUri As New Uri(My.Settings.UploadURL)

        lbl_ProgressText.Text = "Contacting server..."
        pb_Progress.Value = 10

        ' WebClient allows only one operation at a time, which is why Send stays disabled until
        ' UploadComplete or the error path re-enables it.
        oWeb.UploadFileAsync(fileUri, pXML)
    End Sub

    Private Sub UploadWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The handlers are attached once here, so every upload from this window reports through
        ' the same two methods.
        oWeb = New WebClient
        AddHandler oWeb.UploadFileCompleted, AddressOf UploadComplete
        AddHandler oWeb.UploadProgressChanged, AddressOf UploadProgress
    End Sub

    Private Sub TextTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTimer.Tick
        ' A name such as "abcd" enables the fields, while "abc" disables them.
        If txt_Name.Text.Length > 3 Then
            ' The toggle keys on txt_Email's state and fires only on a change. A Send button
            ' disabled during an upload is therefore left alone while the name stays long enough.
            If txt_Email.Enabled = False Then
                txt_Email.Enabled = True
                txt_Password.Enabled = True
                btn_Send.Enabled = True
            End If
        Else
            If txt_Email.Enabled = True Then
                txt_Email.Enabled = False
                txt_Password.Enabled = False
                btn_Send.Enabled = False
            End If
        End If
    End Sub

    Private Sub btn_Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Website.Click
        Process.Start("http://www.uploadhub.example/")
    End Sub
End Class
