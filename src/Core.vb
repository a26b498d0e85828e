' Holds the program's shared state (application info, data-file paths, the registered power and
' class panels and the creator windows) and the helpers the forms call. Initialise must run first:
' it sets Application, builds each data-file path from Application.Path, then builds both panel
' lists. Each power conversion rebuilds PowerControls and loads a power's XML through XMLHandler.
' It then passes a template through every panel's FromXML and then ToHTML or ToPowerCardHTML, in
' list order, so each panel's output is the next panel's input. Other helpers fill combo and
' checked list boxes, look up panels by name, strip characters from file names and render HTML to
' a bitmap.
Imports System.IO

''' <summary>
''' Core data variables and routines to set up the program
''' </summary>
Module Core
    ''' <summary>
    ''' povides Name and Version information for the current build of the app
    ''' </summary>
    Public Class ApplicationInfo
        Public Name As String
        Public Version As String
        Public Path As String
        Public Function NameAndVersion() As String
            Return Name & " v" & Version
        End Function
    End Class
    ''' <summary>
    ''' Which parts the class sections build and write: their controls, and every defense bonus.
    ''' </summary>
    Public Class WhatToShow
        Public Const GUI As Boolean = True
        Public Const HideControl As Boolean = False
    End Class
    ''' <summary>
    ''' Off in the program; on, the powers sections build no panel and neither sort nor export.
    ''' </summary>
    Public Const Debug As Boolean = False
    ''' <summary>
    ''' The preview's stylesheet tag; every export puts the plain tag in its place.
    ''' </summary>
    Public Const PowerHTMLCSSEmbeddedPath As String = "<style type=""text/css"" media=""screen"">"
    Public Const PowerHTMLCSSInlinePath As String = "<style type=""text/css"">"
    ''' <summary>
    ''' Written after each panel's text in the text export.
    ''' </summary>
    Public Const HTMLNewLine As String = "<br />"
    ''' <summary>
    ''' The proficiency placeholders of the class template.
    ''' </summary>
    Public Const stmpl_ClassArmourProficiencies As String = "<!-- ArmourProficiencies -->"
    Public Const stmpl_ClassWeaponProficiencies As String = "<!-- WeaponProficiencies -->"
    Public Const stmpl_ClassImplements As String = "<!-- Implements -->"
    ''' <summary>
    ''' Each data-file path stays unset until Initialise joins Application.Path, a backslash and a
    ''' fixed file name.
    ''' </summary>
    Public PowerSourcesFile As String
    Public DamageTypesFile As String
    Public EffectTypesFile As String
    Public AccessoriesFile As String
    Public SkillsFile As String
    Public ArmoursFile As String
    Public WeaponsFile As String
    Public ImplementsFile As String
    Public NewVersion As String
    Public TheVersion As String
    Public Application As ApplicationInfo
    ''' <summary>
    ''' RegisterPowerControls replaces this list with new panels each time it is called, and every
    ''' power conversion calls it, so a reference held from before a conversion still points at the
    ''' old panels.
    ''' </summary>
    Public PowerControls As List(Of PowerControl)
    Public ClassControls As List(Of ClassControl)
    ''' <summary>
    ''' The three windows are created by the module's field initialisers, before Initialise runs.
    ''' </summary>
    Public PowerCreatorWindow As New PowerCreator
    Public ClassCreatorWindow As New ClassCreator
    Public PowerCardCreatorWindow As New PowerCardCreator

    ''' <summary>
    ''' Application must be assigned before the path lines, because they read Application.Path.
    ''' Calling this again replaces both panel lists.
    ''' </summary>
    Sub Initialise()
        Application = New ApplicationInfo
        Application.Name = "4th Edition Character Document Creator"
        Application.Version = "1.0.0.0"
        Application.Path = My.Application.Info.DirectoryPath
        PowerSourcesFile = Application.Path & "\powersources.txt"
        AccessoriesFile = Application.Path & "\accessories.txt"
        DamageTypesFile = Application.Path & "\damagetypes.txt"
        EffectTypesFile = Application.Path & "\effecttypes.txt"
        SkillsFile = Application.Path & "\skills.txt"
        WeaponsFile = Application.Path & "\weapons.txt"
        ArmoursFile = Application.Path & "\armours.txt"
        ImplementsFile = Application.Path & "\implements.txt"
        RegisterPowerControls()
        RegisterClassControls()
    End Sub
    ''' <summary>
    ''' A CRLF, a bare CR and a bare LF each become one break, so "a" &amp; vbCrLf &amp; "b" gives
    ''' "a&lt;br /&gt;b".
    ''' </summary>
    Public Function CRtoBR(ByVal text As String) As String
        ' CRLF has to be replaced before the lone CR and LF, otherwise one Windows line end would
        ' become two breaks.
        text = text.Replace(vbCrLf, "<br />")
        text = text.Replace(vbCr, "<br />")
        text = text.Replace(vbLf, "<br />")
        Return text
    End Function
    ''' <summary>
    ''' A missing file gives Nothing, while an empty file gives an empty list. Only lines that begin
    ''' with "//" at the very first character are skipped, so indented "//" lines and blank lines
    ''' are kept.
    ''' </summary>
    Public Function GetListFromTextFile(ByVal filename As String) As List(Of String)
        Dim ss As New List(Of String)
        If My.Computer.FileSystem.FileExists(filename) Then
            Dim fs As New FileStream(filename, FileMode.Open)
            Dim s As New StreamReader(fs)
            While Not s.EndOfStream
                Dim line As String = s.ReadLine
                If Not line.StartsWith("//") Then
                    ss.Add(line)
                End If
            End While
            s.Close()
            fs.Close()
            Return ss
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Blank and whitespace-only entries are dropped and a Nothing list adds nothing. Setting
    ''' Sorted after the adds still sorts the items, and then the first item is selected. For
    ''' example {" ", "b", "a"} gives items a, b with "a" selected. The same control that was passed
    ''' in is returned.
    ''' </summary>
    Public Function ListToComboBox(ByVal cb As ComboBox, ByVal list As List(Of String)) As ComboBox
        If Not list Is Nothing Then
            For Each s As String In list
                If s.TrimStart.Length > 0 Then
                    cb.Items.Add(s)
                End If
            Next
        End If
        cb.Sorted = True
        If cb.Items.Count > 0 Then cb.SelectedIndex = 0
        Return cb
    End Function
    ''' <summary>
    ''' Follows the same rules as ListToComboBox; the first item is selected, not checked.
    ''' </summary>
    Public Function ListToCheckedListBox(ByVal clb As CheckedListBox, ByVal list As List(Of String)) As CheckedListBox
        If Not list Is Nothing Then
            For Each s As String In list
                If s.TrimStart.Length > 0 Then
                    clb.Items.Add(s)
                End If
            Next
        End If
        clb.Sorted = True
        If clb.Items.Count > 0 Then clb.SelectedIndex = 0
        Return clb
    End Function
    ''' <summary>
    ''' The order of these adds is the order in which the conversion functions apply the panels to a
    ''' template.
    ''' </summary>
    Public Sub RegisterPowerControls()
        PowerControls = New List(Of PowerControl)
        PowerControls.Add(New pcGeneral)
        PowerControls.Add(New pcKeywords)
        PowerControls.Add(New pcAction)
        PowerControls.Add(New pcPreReqSpec)
        PowerControls.Add(New pcAttackPrimary)
        PowerControls.Add(New pcAttackSecondary)
        PowerControls.Add(New pcAttackTertiary)
        ' Each panel gets its title bar once its constructor has set its final name.
        For Each pc As PowerControl In PowerControls
            pc.Configure()
        Next
    End Sub
    Public Sub RegisterClassControls()
        ClassControls = New List(Of ClassControl)
        ClassControls.Add(New ccGeneral)
        ClassControls.Add(New ccRole)
        ClassControls.Add(New ccPowerSource)
        ClassControls.Add(New ccKeyAbilities)
        ClassControls.Add(New ccArmourWeaponsImplements)
        ClassControls.Add(New ccDefenseBonus)
        ClassControls.Add(New ccHealth)
        ClassControls.Add(New ccSkills)
        ClassControls.Add(New ccClassFeatures)
        ' Adds 31 power sections: "Class Powers", then "Level 1" through "Level 30", whose second
        ' word is the level the section gives its powers.
        For i As Integer = 0 To 30
            Dim pc As New ccPowers
            If i = 0 Then
                pc.ccName = "Class Powers"
            Else
                pc.ccName = "Level " & i
            End If
            ClassControls.Add(pc)
        Next
    End Sub
    ''' <summary>
    ''' The first panel whose ccName matches wins, and no match gives "".
    ''' </summary>
    Public Function GetGlobalStringOfClassControl(ByVal ccName As String) As String
        For Each cc As ClassControl In ClassControls
            If cc.ccName = ccName Then
                Return cc.GlobalString
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Unlike the class lookup, a matching panel whose GlobalString is Nothing also gives "". The
    ''' search stops at the first match either way.
    ''' </summary>
    Public Function GetGlobalStringOfPowerControl(ByVal pcName As String) As String
        For Each pc As PowerControl In PowerControls
            If pc.pcName = pcName Then
                If Not pc.GlobalString Is Nothing Then
                    Return pc.GlobalString
                End If
                Exit For
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Each entry checks every item whose display text equals it. Items already checked stay
    ''' checked, and entries with no matching item are ignored. cList must not be Nothing.
    ''' </summary>
    Public Sub StuffCheckedListBox(ByVal clb As CheckedListBox, ByVal cList As List(Of String))
        For Each item As String In cList
            For i As Integer = 0 To clb.Items.Count - 1
                Dim text As String = clb.GetItemText(clb.Items(i))
                If text = item Then
                    clb.SetItemChecked(i, True)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Strips path and wildcard characters, plus . ' - ( ) , and ~. Spaces are kept, so "My Power
    ''' (v2).xml" becomes "My Power v2xml". Any extension must be added afterwards. Nothing, or a
    ''' name that is emptied by the stripping, gives "unnamed_file".
    ''' </summary>
    Public Function CreateValidFileName(ByVal filename As String) As String
        If Not filename Is Nothing Then
            filename = filename.Replace("/", "")
            filename = filename.Replace("\", "")
            filename = filename.Replace(":", "")
            filename = filename.Replace("*", "")
            filename = filename.Replace("""", "")
            filename = filename.Replace("?", "")
            filename = filename.Replace("<", "")
            filename = filename.Replace(">", "")
            filename = filename.Replace("|", "")
            filename = filename.Replace(".", "")
            filename = filename.Replace("'", "")
            filename = filename.Replace("-", "")
            filename = filename.Replace("(", "")
            filename = filename.Replace(")", "")
            filename = filename.Replace(",", "")
            filename = filename.Replace("~", "")
        Else
            filename = ""
        End If
        If filename.Length = 0 Then filename = "unnamed_file"
        Return filename
    End Function
    Public Function ImageFromHTML(ByVal tHTML As String) As Image
        'First turn the HTML into something beautiful
        Dim browser As New WebBrowser
        Dim bm As Bitmap
        ' The document is given the HTML both ways before ScrollRectangle is read, and that
        ' rectangle sizes the browser at 24 pixels over the content in each direction.
        browser.DocumentText = tHTML
        browser.Document.Write(tHTML)
        Dim total As Rectangle = browser.Document.Body.ScrollRectangle
        browser.Height = total.Height + 24
        browser.Width = total.Width + 24
        bm = New Bitmap(browser.Width, browser.Height)
        bm.SetResolution(72, 72)
        browser.DrawToBitmap(bm, New Rectangle(0, 0, browser.Width, browser.Height))
        'Then copy it onto a smaller bitmap to get rid of the surrounding whitespace
        Dim bmRes As New Bitmap(browser.Width - 44, browser.Height - 54)
        bmRes.SetResolution(72, 72)
        Dim g As Graphics = Graphics.FromImage(bmRes)
        g.DrawImageUnscaled(bm, New Point(-10, -15))
        ' The intermediate bitmap and the browser are disposed here; the returned bitmap belongs
        ' to the caller.
        g.Dispose()
        bm.Dispose()
        browser.Dispose()
        Return bmRes
    End Function
    ''' <summary>
    ''' Keeps only the part of the name before its first dot, so "C:\t\card.v2.html" gives
    ''' "C:\t\card.css". An empty name, or one with no dot, gives Nothing. The name must not be
    ''' Nothing, because Length is read first.
    ''' </summary>
    Public Function GetCSSFileName(ByVal filename As String) As String
        If filename.Length > 0 And filename.Contains(".") Then
            Dim sp As String() = My.Computer.FileSystem.GetName(filename).Split("."c)
            Dim path As String = My.Computer.FileSystem.GetParentPath(filename)
            Return path & "\" & sp(0) & ".css"
        End If
        Return Nothing
    End Function
    Public Function PowerXMLToPowerCardHTML(ByVal filename As String, Optional ByVal templatename As String = "")
        Dim theHTML As String = ""
        Dim theCSS As String = ""
        ' An empty template name uses the built-in card template and CSS. Otherwise the named file
        ' and its sibling .css are read, and if either cannot be read the result is Nothing.
        If templatename.Length = 0 Then
            theHTML = My.Resources.powercardtemplate_html
            theCSS = My.Resources.powercardtemplate_css
        Else
            theHTML = GrabTextFromFile(templatename)
            theCSS = GrabTextFromFile(GetCSSFileName(templatename))
        End If
        ' The filled template goes after two breaks inside a fixed 60mm by 50.5mm table cell, with
        ' the CSS embedded in the head.
        Dim html_start As String = "<html><head><style>" & theCSS & "</style></head><body><table  style='width:60mm;height:50.5mm; table-layout:fixed;padding:2pt; border:1px solid #eeeeee; ' border='0px solid black' cellspacing='0' cellpadding='0' width=""66px"" ><tr><td>"
        ' Re-registering gives new panels, so values from an earlier load cannot leak into this
        ' card.
        RegisterPowerControls()
        Dim s As New XMLHandler
        s.Load(filename)
        'Then load the html up and replace the keywords withthe loaded values
        If Not (s.LoadError Or theHTML Is Nothing Or theCSS Is Nothing) Then
            For Each pc As PowerControl In PowerControls
                ' Each panel reads its values before rewriting the template, so the substitutions
                ' follow PowerControls order.
                pc.FromXML(s)
                theHTML = pc.ToPowerCardHTML(theHTML)
            Next
            s.Close()
            theHTML = html_start & "<br /><br />" & theHTML
            Return theHTML
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Any failure, including a missing file or a Nothing name, gives Nothing instead of an
    ''' exception. An empty file gives "".
    ''' </summary>
    Private Function GrabTextFromFile(ByVal filename As String) As String
        Dim html As String = ""
        Try
            Dim a As New StreamReader(filename)
            html = a.ReadToEnd
            a.Close()
            Return html

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Works like PowerXMLToPowerHTML but parses XML text instead of a file. NoCSS drops the
    ''' power_css prefix from the template.
    ''' </summary>
    Public Function PowerXMLToPowerHTML_NoFile(ByVal XML As String, Optional ByVal NoCSS As Boolean = False)
        Dim html As String = My.Resources.power_css & My.Resources.powertemplate_html
        If NoCSS = True Then html = My.Resources.powertemplate_html
        RegisterPowerControls()
        Dim s As New XMLHandler
        s.LoadXML(XML)
        'Then load the html up and replace the keywords withthe loaded values
        If Not s.LoadError Then
            For Each pc As PowerControl In PowerControls
                pc.FromXML(s)
                html = pc.ToHTML(html)
            Next
            s.Close()
            Return html
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the power template with the power CSS in front and every panel applied, or Nothing
    ''' when the XML fails to load.
    ''' </summary>
    Public Function PowerXMLToPowerHTML(ByVal filename As String)
        Dim html As String = My.Resources.power_css & My.Resources.powertemplate_html
        RegisterPowerControls()
        Dim s As New XMLHandler
        s.Load(filename)
        'Then load the html up and replace the keywords with the loaded values
        If Not s.LoadError Then
            For Each pc As PowerControl In PowerControls
                pc.FromXML(s)
                html = pc.ToHTML(html)
            Next
            s.Close()
            Return html
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' A missing file gives "" rather than Nothing, unlike GetListFromTextFile.
    ''' </summary>
    Public Function GetPowerXML(ByVal filename As String)
        Dim html As String = ""
        If My.Computer.FileSystem.FileExists(filename) Then
            Dim fs As New StreamReader(filename)
            html = fs.ReadToEnd
            fs.Close()
        End If
        Return html
    End Function
    ''' <summary>
    ''' The return type is Object: a match returns the panel, but no match returns the Boolean True,
    ''' so callers must check the type before casting.
    ''' </summary>
    Public Function GetRegisteredPowerControl(ByVal pcTitle As String)
        For Each pc As PowerControl In PowerControls
            If pc.pcName = pcTitle Then
                Return pc
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' A title that no registered panel has counts as enabled, so a requirement on an unknown panel
    ''' never blocks.
    ''' </summary>
    Public Function RequiredControlIsEnabled(ByVal pcTitle As String) As Boolean
        For Each pc As PowerControl In PowerControls
            If pc.pcName = pcTitle Then
                Return Not pc.isDisabled
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Calls ToggleEnable on every panel whose RequiresControl equals the title. Nothing here
    ''' checks a panel's current state, so the outcome depends on what ToggleEnable does with it.
    ''' </summary>
    Public Sub DisableDependentControls(ByVal pcTitle As String)
        For Each pc As PowerControl In PowerControls
            If pc.RequiresControl = pcTitle Then
                pc.ToggleEnable()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins the checked items with "; " and then cuts the trailing separator, so checked "a" and
    ''' "b" give "a; b" and no checked items give "".
    ''' </summary>
    Public Function GatherWordsFromCheckedListBox(ByVal clb As CheckedListBox) As String
        Dim r As String = ""
        For Each item As String In clb.CheckedItems
            r &= item & "; "
        Next
        If r.Length > 0 Then Return r.Substring(0, r.Length - 2)
        Return ""
    End Function
End Module
