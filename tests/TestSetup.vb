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

    ''' <summary>
    ''' What a user set in a field, or Nothing for a control that holds no value.
    ''' </summary>
    Function FieldValue(ByVal c As Control) As String
        If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then Return c.Text
        If TypeOf c Is CheckBox Then Return CType(c, CheckBox).Checked.ToString
        If TypeOf c Is TrackBar Then Return CType(c, TrackBar).Value.ToString
        If TypeOf c Is NumericUpDown Then Return CType(c, NumericUpDown).Value.ToString
        If TypeOf c Is CheckedListBox Then Return String.Join(",", CType(c, CheckedListBox).CheckedItems.Cast(Of String))
        If TypeOf c Is TreeView Then Return String.Join("|", CType(c, TreeView).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & ":" & n.Tag & ":" & String.Join("/", n.Nodes.Cast(Of TreeNode).Select(Function(s) s.Text & ":" & s.Tag))))
        If TypeOf c Is FlowLayoutPanel Then Return String.Join(",", c.Controls.Cast(Of ccPowers_PowerControl).Select(Function(p) p.XML))
        Return Nothing
    End Function
End Module
