Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts what the program's jobs need before a test touches them: the browser engine stand-in
''' and Core.Initialise, as Main_Load runs it.
''' </summary>
Module TestSetup
    Private Started As Boolean

    Sub Prepare()
        If Started Then Return
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Core.Initialise()
        ' The test host runs from a folder of its own: the list files go beside it, as beside the exe.
        For Each list In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.txt")
            IO.File.Copy(list, IO.Path.Combine(Core.Application.Path, IO.Path.GetFileName(list)), True)
        Next
        Started = True
    End Sub

    Function TempFile(ByVal extension As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' The page's visible text and tags: HTML comments never show.
    ''' </summary>
    Function Shown(ByVal html As String) As String
        Return Regex.Replace(html, "<!--.*?-->", "", RegexOptions.Singleline)
    End Function

    ''' <summary>
    ''' A template placeholder of any panel or section left in the text, or Nothing.
    ''' </summary>
    Function Placeholder(ByVal text As String) As String
        Dim m = Regex.Match(text, "\[(pg_\w+|pk_\w+|pc_\w+|attack\w*|attackroll:text|target|target:\w+|sustain|primary|divider|hit|miss|effect|name|alternate|classmodifier\w*)\]|\{\w+_SingleClass\}")
        Return If(m.Success, m.Value, Nothing)
    End Function
End Module
