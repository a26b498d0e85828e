' Builds and reads XML documents that hold the contents of form controls, grouped as named
' classcontrol sections under one powercontrol element beneath an entry or power root. A writer
' calls Initialise, then for each section AddClassControl or AddPowerControl, the Add... methods
' for its controls and a Commit...Control call, and finally Commit to get the text and optionally
' save a file. A reader calls Load or LoadXML, checks LoadError, and then fetches values with the
' Get... methods, which build XPath strings from the root's name and RootID. XMLData, XMLRoot,
' XMLSubRoot and RootID are the state these methods share. CompileClassUploadPackage instead
' builds a package root holding credentials, class XML, HTML content and a hash.
Imports System.Xml

Public Class XMLHandler
    ''' <summary>
    ''' The one document every method reads or writes; Commit replaces it with an empty one so the
    ''' instance can build another.
    ''' </summary>
    Private XMLData As New XmlDocument
    ''' <summary>
    ''' Root element; its name (entry, power or package) is the first step of every XPath the
    ''' getters build.
    ''' </summary>
    Private XMLRoot As XmlElement
    ''' <summary>
    ''' Target of the Add... control methods: the powercontrol element after Initialise, then the
    ''' section made by the latest AddClassControl or AddPowerControl call.
    ''' </summary>
    Private XMLSubRoot As XmlElement
    ''' <summary>
    ''' Value of the powercontrol name attribute: schemadata for entry roots, powerdata for power
    ''' roots. GetPowerFrequency and the Set... methods act only when it is powerdata.
    ''' </summary>
    Private RootID As String = ""
    ''' <summary>
    ''' Set by Load or LoadXML when parsing throws or the root is neither entry nor power; nothing
    ''' in this class sets it back to False.
    ''' </summary>
    Public LoadError As Boolean = False

    ''' <summary>
    ''' isClassFile wins when both flags are True. A caller must pass one flag as True, since only
    ''' those branches create the root that the following lines use.
    ''' </summary>
    Sub Initialise(Optional ByVal isClassFile As Boolean = False, Optional isPowerFile As Boolean = False)
        If isClassFile Then
            XMLRoot = XMLData.CreateElement("entry")
            XMLRoot.SetAttribute("generator", Core.Application.Version)
            RootID = "schemadata"
        ElseIf isPowerFile Then
            XMLRoot = XMLData.CreateElement("power")
            XMLRoot.SetAttribute("generator", Core.Application.Version)
            RootID = "powerdata"
        End If
        ' XMLVersion reads this attribute back.
        XMLRoot.SetAttribute("schema", "408")
        XMLData.AppendChild(XMLRoot)
        ' The controls' sections go into this element, where the readers look for them.
        XMLSubRoot = XMLData.CreateElement("powercontrol")
        ' Lookups match this name through their powercontrol[@name=...] step.
        XMLSubRoot.SetAttribute("name", RootID)
        XMLRoot.AppendChild(XMLSubRoot)
    End Sub

    ''' <summary>
    ''' GetPowerControlArrayData and GetTreeViewForControl branch on this value. A root with no
    ''' schema attribute makes the indexer return Nothing, and reading Value then throws.
    ''' </summary>
    Function XMLVersion() As String
        Return XMLRoot.Attributes("schema").Value.ToLower
    End Function

    ''' <summary>
    ''' Appends a package root to XMLData, so it expects an empty document, as after construction or
    ''' Commit. The root's children come in the order username, email, password, class XML, content,
    ''' hash.
    ''' </summary>
    Sub CompileClassUploadPackage(ByVal ClassXML As String, ByVal ClassHTML As String, ByVal Username As String, ByVal Email As String, ByVal Password As String)
        XMLRoot = XMLData.CreateElement("package")
        XMLRoot.SetAttribute("generator", Core.Application.Version)
        XMLRoot.SetAttribute("schema", "408")
        XMLData.AppendChild(XMLRoot)

        Dim E_Username As XmlElement
        E_Username = XMLData.CreateElement("username")
        E_Username.InnerText = Username
        XMLRoot.AppendChild(E_Username)

        Dim E_Email As XmlElement
        E_Email = XMLData.CreateElement("email")
        E_Email.InnerText = Email
        XMLRoot.AppendChild(E_Email)

        Dim E_Password As XmlElement
        E_Password = XMLData.CreateElement("password")
        E_Password.InnerText = Password
        XMLRoot.AppendChild(E_Password)

        Dim Frag_XML As XmlDocumentFragment
        Frag_XML = XMLData.CreateDocumentFragment
        ' The class XML is whitespace-collapsed once, and that same string is both inserted and
        ' hashed, so the hash is taken over the inserted markup text.
        Dim Cleaned_XML As String = CleanWhiteSpace(ClassXML, False)
        ' Setting InnerXml parses the string as a fragment, so ClassXML must be well-formed markup
        ' or this throws.
        Frag_XML.InnerXml = Cleaned_XML
        XMLRoot.AppendChild(Frag_XML)

        Dim E_Content As XmlElement
        E_Content = XMLData.CreateElement("content")
        ' The HTML goes in a CDATA section, so its markup is stored as text instead of being
        ' parsed into elements.
        E_Content.AppendChild(XMLData.CreateCDataSection(ClassHTML))
        XMLRoot.AppendChild(E_Content)

        Dim E_Hash As XmlElement
        E_Hash = XMLData.CreateElement("hash")
        E_Hash.InnerText = GetMD5Hash(Cleaned_XML)
        XMLRoot.AppendChild(E_Hash)

    End Sub

    ''' <summary>
    ''' Same body as AddClassControl: opens a classcontrol section named pcName under the root's
    ''' first child, which after Initialise is the powercontrol element, and makes it the target of
    ''' later Add... calls.
    ''' </summary>
    Sub AddPowerControl(ByVal pcName As String)
        XMLSubRoot = XMLData.CreateElement("classcontrol")
        XMLSubRoot.SetAttribute("name", pcName)
        XMLRoot.FirstChild.AppendChild(XMLSubRoot)
    End Sub

    Sub AddClassControl(ByVal pcName As String)
        XMLSubRoot = XMLData.CreateElement("classcontrol")
        XMLSubRoot.SetAttribute("name", pcName)
        XMLRoot.FirstChild.AppendChild(XMLSubRoot)
    End Sub
    ''' <summary>
    ''' The section is already in the tree, so clearing the reference is all that is needed; an
    ''' Add... call must be preceded by a new AddClassControl or AddPowerControl.
    ''' </summary>
    Sub CommitPowerControl()
        XMLSubRoot = Nothing
    End Sub

    Sub CommitClassControl()
        XMLSubRoot = Nothing
    End Sub

    ''' <summary>
    ''' Returns the outer XML of each child of the named section, in document order; the section
    ''' must exist. Documents with schema 4 to 9 keep the Paths section under the name Trails. A
    ''' file written by Initialise has schema 408, which matches none of those single-digit cases,
    ''' so its name is kept.
    ''' </summary>
    Function GetPowerControlArrayData(ByVal ccName As String) As List(Of String)

        Select Case XMLVersion

            Case "4", "5", "6", "7", "8", "9"
                If ccName = "Paths" Then ccName = "Trails"

        End Select

        Dim RefData As List(Of String) = New List(Of String)
        ' RootID is set by Initialise, Load or LoadXML.
        Dim Path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='" & ccName & "']"
        Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(Path), XmlElement)

        ' Typing the loop variable as XmlElement casts each child, so the section must hold only
        ' elements.
        For Each SubControl As XmlElement In ControlRoot.ChildNodes
            RefData.Add(SubControl.OuterXml)
        Next

        Return RefData
    End Function

    ''' <summary>
    ''' Copies the first node of a standalone XML string, with all its descendants, into the current
    ''' section. ImportNode is needed because a node owned by another XmlDocument cannot be appended
    ''' directly. The string's first node must be an element, since a leading declaration or comment
    ''' would make the cast throw.
    ''' </summary>
    Sub AddPowerControlData(ByVal InputXML As String)
        Dim T_XML As XmlDocument = New XmlDocument
        ' With no resolver, external resources such as DTDs are not fetched while parsing.
        T_XML.XmlResolver = Nothing
        T_XML.LoadXml(InputXML)
        Dim NewChild As XmlElement = CType(T_XML.FirstChild, XmlElement)
        XMLSubRoot.AppendChild(XMLData.ImportNode(NewChild, True))
    End Sub

    ''' <summary>
    ''' Stores the control's Text under an element named after the control, with line breaks as {BR}
    ''' markers that GetDataStringForControl turns back into CRLF.
    ''' </summary>
    Sub AddControlDataString(ByVal Control As Control)
        Dim NewControl As XmlElement
        NewControl = XMLData.CreateElement(Control.Name)
        NewControl.InnerText = BRMarkers(Control.Text)
        If NewControl.InnerText.Length = 0 Then
            ' An empty value is written as a self-closing element rather than a start and end tag
            ' pair.
            NewControl.IsEmpty = True
        End If
        XMLSubRoot.AppendChild(NewControl)
    End Sub

    ''' <summary>
    ''' Rebuilds two levels of tree nodes from the treenode and treesubnode elements that
    ''' AddControlTreeView writes, restoring CRLF in each tag. Returns Nothing for schema 4 to 9
    ''' documents or when no element is stored, so callers must handle Nothing as well as a list.
    ''' Each stored node needs text and tag attributes.
    ''' </summary>
    Function GetTreeViewForControl(ByVal ccName As String, ByVal control As TreeView) As List(Of TreeNode)
        Select Case XMLVersion
            Case "4", "5", "6", "7", "8", "9"
                Return Nothing
        End Select

        Dim Path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='" & ccName & "']/" & control.Name
        Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(Path), XmlElement)
        If ControlRoot Is Nothing Then
            Return Nothing
        End If
        Dim NewNodeList As List(Of TreeNode) = New List(Of TreeNode)

        For Each XTreeNode As XmlNode In ControlRoot.ChildNodes
            Dim NewTreeNode As New TreeNode
            NewTreeNode.Text = XTreeNode.Attributes("text").Value
            NewTreeNode.Tag = XTreeNode.Attributes("tag").Value.Replace("{BR}", vbCrLf)
            For Each XSubNode As XmlNode In XTreeNode.ChildNodes
                Dim NewSubNode As New TreeNode
                NewSubNode.Text = XSubNode.Attributes("text").Value
                NewSubNode.Tag = XSubNode.Attributes("tag").Value.Replace("{BR}", vbCrLf)
                NewTreeNode.Nodes.Add(NewSubNode)
            Next
            NewNodeList.Add(NewTreeNode)
        Next

        Return NewNodeList
    End Function

    ''' <summary>
    ''' Writes one treenode per top-level node and one treesubnode per child node; deeper levels are
    ''' not stored. Each node's Tag must convert to a String for BRMarkers.
    ''' </summary>
    Sub AddControlTreeView(ByVal Control As TreeView)
        Dim MainNode As XmlElement
        MainNode = XMLData.CreateElement(Control.Name)

        Dim TreeNode As TreeNode
        For Each TreeNode In Control.Nodes
            Dim XTreeNode As XmlElement
            XTreeNode = XMLData.CreateElement("treenode")
            XTreeNode.SetAttribute("text", TreeNode.Text)
            XTreeNode.SetAttribute("tag", BRMarkers(CStr(TreeNode.Tag)))
            For Each SubNode As TreeNode In TreeNode.Nodes
                Dim XSubNode As XmlElement
                XSubNode = XMLData.CreateElement("treesubnode")
                XSubNode.SetAttribute("text", SubNode.Text)
                XSubNode.SetAttribute("tag", BRMarkers(CStr(SubNode.Tag)))
                XTreeNode.AppendChild(XSubNode)
            Next
            MainNode.AppendChild(XTreeNode)
        Next
        XMLSubRoot.AppendChild(MainNode)
    End Sub

    Sub AddControlDataChecked(ByVal Control As CheckBox)
        Dim NewControl As XmlElement
        NewControl = XMLData.CreateElement(Control.Name)
        ' CStr of a Boolean gives True or False.
        NewControl.InnerText = CStr(Control.Checked)
        XMLSubRoot.AppendChild(NewControl)
    End Sub

    Sub AddControlDataValue(ByVal Control As Object)
        Dim NewControl As XmlElement
        ' The parameter is late bound, so the control must expose Name and Value, as a TrackBar
        ' or a NumericUpDown does.
        NewControl = XMLData.CreateElement(CStr(Control.Name))
        NewControl.InnerText = CStr(Control.Value)
        XMLSubRoot.AppendChild(NewControl)
    End Sub

    ''' <summary>
    ''' Stores the checked items as one string joined by a comma and a space, which
    ''' GetDataStringArrayForControl splits back. With nothing checked the element is written with
    ''' no text.
    ''' </summary>
    Sub AddControlDataArray(ByVal Control As CheckedListBox)
        Dim NewControl As XmlElement
        NewControl = XMLData.CreateElement(Control.Name)

        Dim outstring As String = ""

        Dim Item As String
        For Each Item In Control.CheckedItems
            outstring &= Item & ", "
        Next
        If outstring.Length > 0 Then
            ' The final separator is dropped. For checked items "A" and "B" the text becomes
            ' "A, B".
            NewControl.InnerText = outstring.Substring(0, outstring.Length - 2)
        End If
        XMLSubRoot.AppendChild(NewControl)
    End Sub

    ''' <summary>
    ''' Serialises the document to memory and, when a file name is given, also to that file. It then
    ''' swaps in an empty document and clears the root and section so the instance can build or load
    ''' again; RootID and LoadError are left unchanged. The text returned is the saved bytes decoded
    ''' as UTF-8.
    ''' </summary>
    Function Commit(Optional filename As String = "") As String
        Dim xmlstream As New IO.MemoryStream

        XMLData.Save(xmlstream)
        If filename.Length > 0 Then
            XMLData.Save(filename)
        End If
        XMLData = Nothing
        XMLData = New XmlDocument
        XMLRoot = Nothing
        XMLSubRoot = Nothing
        Return System.Text.Encoding.UTF8.GetString(xmlstream.ToArray)

    End Function

    ''' <summary>
    ''' Unlike Commit, this leaves XMLData as Nothing instead of an empty document, so this instance
    ''' cannot build or load another document.
    ''' </summary>
    Sub Close()
        XMLData = Nothing
        XMLRoot = Nothing
    End Sub
    ''' <summary>
    ''' Any exception during loading is caught and only sets LoadError, so callers must check that
    ''' flag. On an unknown root, RootID keeps its earlier value.
    ''' </summary>
    Sub Load(ByVal filename As String)
        Try
            XMLData.XmlResolver = Nothing
            XMLData.Load(filename)
            ' The root element, after any declaration or comment placed before it.
            XMLRoot = XMLData.DocumentElement
            If XMLRoot.Name = "entry" Then
                RootID = "schemadata"
            ElseIf XMLRoot.Name = "power" Then
                RootID = "powerdata"
            Else
                LoadError = True
            End If
        Catch
            LoadError = True
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as Load, for XML held in a string.
    ''' </summary>
    Sub LoadXML(ByVal xml As String)
        Try
            XMLData.XmlResolver = Nothing
            XMLData.LoadXml(xml)
            XMLRoot = XMLData.DocumentElement
            If XMLRoot.Name = "entry" Then
                RootID = "schemadata"
            ElseIf XMLRoot.Name = "power" Then
                RootID = "powerdata"
            Else
                LoadError = True
            End If
        Catch
            LoadError = True
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty string when the section or control element is missing.
    ''' </summary>
    Function GetDataStringForControl(ByVal pcName As String, ByVal control As Control) As String
        Dim Path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='" & pcName & "']/" & control.Name
        Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(Path), XmlElement)
        If ControlRoot Is Nothing Then
            Return ""
        Else
            Return ControlRoot.InnerText.Replace("{BR}", vbCrLf)
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when the element is missing. An element with no text gives a list holding
    ''' one empty string, because splitting an empty string yields a single item.
    ''' </summary>
    Function GetDataStringArrayForControl(ByVal pcName As String, ByVal control As Control) As List(Of String)
        Dim Path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='" & pcName & "']/" & control.Name
        Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(Path), XmlElement)
        If ControlRoot Is Nothing Then
            Return Nothing
        Else
            Dim ArrayString As String = ControlRoot.InnerText
            ' Splitting "A, B" on the separator gives "A" and "B".
            Dim Items As String() = ArrayString.Split(New String() {", "}, StringSplitOptions.None)
            Dim ReturnList As List(Of String) = New List(Of String)
            For Each Item As String In Items
                ReturnList.Add(Item)
            Next
            Return ReturnList
        End If
    End Function

    ''' <summary>
    ''' For power documents, returns the text of lbl_Usage in the Name section, which must exist;
    ''' other documents give Nothing.
    ''' </summary>
    Function GetPowerFrequency() As Object
        If RootID = "powerdata" Then
            Dim path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='Name']/lbl_Usage"
            Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(path), XmlElement)
            Return ControlRoot.InnerText
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the level into txt_Level and keeps cb_Periodical in step: level Component sets it to
    ''' Component, and any other level turns a stored Component into None. A stored value other than
    ''' Component is kept when the level is not Component. Only power documents are changed.
    ''' </summary>
    Sub SetPowerLevel(ByVal Level As String)
        If RootID = "powerdata" Then
            Dim PowerLevelControl As XmlElement
            Dim path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='Name']/txt_Level"
            PowerLevelControl = CType(XMLData.SelectSingleNode(path), XmlElement)
            PowerLevelControl.InnerText = Level

            path = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='Name']/cb_Periodical"
            Dim PeriodicalControl As XmlElement
            PeriodicalControl = CType(XMLData.SelectSingleNode(path), XmlElement)
            If Level = "Component" Then
                PeriodicalControl.InnerText = "Component"
            ElseIf PeriodicalControl.InnerText = "Component" Then
                PeriodicalControl.InnerText = "None"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Overwrites txt_ClassName in the Name section; only power documents are changed.
    ''' </summary>
    Sub SetPowerClassName(ByVal Name As String)
        If RootID = "powerdata" Then
            Dim path As String = XMLRoot.Name & "/powercontrol[@name='" & RootID & "']/classcontrol[@name='Name']/txt_ClassName"
            Dim ControlRoot As XmlElement = CType(XMLData.SelectSingleNode(path), XmlElement)
            ControlRoot.InnerText = Name
        End If
    End Sub

    ''' <summary>
    ''' Returns the current document as one string without saving or clearing it, unlike Commit.
    ''' </summary>
    Function XML() As String
        Return XMLData.OuterXml
    End Function

    ''' <summary>
    ''' Hashes the text's bytes in the system default encoding and writes each of the 16 digest
    ''' bytes as two upper-case hex digits, giving a 32-character string.
    ''' </summary>
    Private Function GetMD5Hash(ByVal input As String) As String
        Dim md5Hash As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim data As Byte() = md5Hash.ComputeHash(System.Text.Encoding.Default.GetBytes(input))
        Dim sBuilder As New System.Text.StringBuilder()
        For i As Integer = 0 To data.Length - 1
            sBuilder.Append(data(i).ToString("X2"))
        Next

        Return sBuilder.ToString()
    End Function

    ''' <summary>
    ''' Both branches collapse each run of whitespace to one space, so IsCSS decides only whether a
    ''' space after a closing angle bracket is also dropped. Example: "&lt;a&gt;" then CRLF and two
    ''' spaces then "&lt;b&gt;" becomes "&lt;a&gt; &lt;b&gt;" and then "&lt;a&gt;&lt;b&gt;".
    ''' </summary>
    Private Function CleanWhiteSpace(ByVal HTML As String, ByVal IsCSS As Boolean) As String
        Dim CleanHTML As String = ""
        If IsCSS = True Then
            CleanHTML = System.Text.RegularExpressions.Regex.Replace(HTML, "\s+", " ")
        Else
            CleanHTML = System.Text.RegularExpressions.Regex.Replace(HTML, "\s+", " ")
            CleanHTML = System.Text.RegularExpressions.Regex.Replace(CleanHTML, ">\s", ">")
        End If
        CleanHTML = CleanHTML.Replace(vbCrLf, "")
        Return CleanHTML
    End Function

    ''' <summary>
    ''' Line breaks as the file stores them: {BR} for each CRLF, or bare LF as Mono's text boxes give.
    ''' </summary>
    Private Function BRMarkers(ByVal text As String) As String
        ' CRLF is replaced before LF so that the LF of a CRLF pair does not become a second
        ' marker: "a", CRLF, "b" gives "a{BR}b".
        Return text.Replace(vbCrLf, "{BR}").Replace(vbLf, "{BR}")
    End Function
End Class
