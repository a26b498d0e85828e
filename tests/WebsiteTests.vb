''' <summary>
''' The version check and the upload, against the website stand-in that each test starts.
''' </summary>
Public Class WebsiteTests
    ''' <summary>
    ''' Each call makes a new, uniquely named temp folder holding the version text and one user
    ''' line, starts a server on the fixed port 8766 and points both settings at it. The folder is
    ''' returned through store so the test can read uploaded files. The fixed port is why the
    ''' assembly turns off test parallelization.
    ''' </summary>
    Private Shared Function Site(ByVal version As String, ByRef store As String) As WebServer.StandInServer
        Prepare()
        Dim folder = TempFile("")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "version.txt"), version)
        ' The user "tester" with password "secret" matches what UploadSendsTheClassToTheSite types
        ' into the window.
        IO.File.WriteAllText(IO.Path.Combine(folder, "users.txt"), "tester secret" & vbLf)
        store = folder
        Dim server As New WebServer.StandInServer(8766, IO.Path.Combine(folder, "version.txt"), IO.Path.Combine(folder, "users.txt"), folder)
        server.Start()
        _4eClassCreator.My.MySettings.Default("VersionCheckURL") = "http://127.0.0.1:8766/4evercheck.php"
        _4eClassCreator.My.MySettings.Default("UploadURL") = "http://127.0.0.1:8766/Upload2.php"
        Return server
    End Function

    <Fact>
    Public Sub VersionCheckReadsTheSiteAndNothingWhenItIsDown()
        Dim store As String = Nothing
        Dim server = Site("2.0.0.0 Newer" & vbLf & "A change", store)
        Assert.Equal("2.0.0.0 Newer" & vbLf & "A change", VersionCheck.CheckForNewVersion())
        server.Close()
        ' With the server closed, the check returns an empty string rather than throwing.
        Assert.Equal("", VersionCheck.CheckForNewVersion())
    End Sub

    <Fact>
    Public Sub UploadSendsTheClassToTheSite()
        Dim store As String = Nothing
        Dim server = Site("1.0.0.0", store)
        Dim editor = Core.ClassCreatorWindow
        editor.DoNew()
        ClassCreatorTests.Section(Of ccGeneral)(editor).txt_Name.Text = "Warlord"
        ' The window as File > Upload fills it, shown modeless so that the test can type.
        Dim UW As New UploadWindow
        Dim XML As New XMLHandler
        XML.Initialise(True, False)
        ' Each ClassControl appends its own section to the same handler, building the class XML
        ' that the upload sends.
        For Each CC As ClassControl In editor.flp_ClassControls.Controls
            XML = CC.ToXML(XML)
        Next
        UW.XML = XML.XML
        UW.HTML = "<html />"
        UW.Show()
        UW.txt_Name.Text = "tester"
        UW.txt_Email.Text = "tester@example.org"
        UW.txt_Password.Text = "secret"
        ' A failure would show a message box: it is closed after a while so the test ends.
        Dim watchdog As New Timer With {.Interval = 20000}
        AddHandler watchdog.Tick, Sub() Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot UW AndAlso f.Modal).ToList().ForEach(Sub(f) f.Close())
        watchdog.Start()
        Dim started = DateTime.Now
        ' Polls for up to 30 seconds. Send is clicked only while it is enabled and the label reads
        ' "Waiting", and DoEvents lets the window update its progress label between polls.
        While UW.lbl_ProgressText.Text <> "Upload Successful" AndAlso DateTime.Now - started < TimeSpan.FromSeconds(30)
            If UW.btn_Send.Enabled AndAlso UW.lbl_ProgressText.Text = "Waiting" Then UW.btn_Send.PerformClick()
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        watchdog.Stop()
        UW.Close()
        server.Close()
        Assert.Equal("Upload Successful", UW.lbl_ProgressText.Text)
        ' The server stores the upload under the user name and the class name, so "tester" and
        ' "Warlord" give "tester - Warlord.xml".
        Assert.Contains("<txt_Name>Warlord</txt_Name>", IO.File.ReadAllText(IO.Path.Combine(store, "tester - Warlord.xml")))
        ' The package carries the class page as character data.
        Dim package As New XMLHandler
        package.CompileClassUploadPackage(UW.XML, "<p>A & B</p>", "tester", "tester@example.org", "secret")
        ' Inside CDATA the ampersand stays unescaped, so the page reaches the site exactly as
        ' written.
        Assert.Contains("<content><![CDATA[<p>A & B</p>]]></content>", package.XML)
    End Sub
End Class
