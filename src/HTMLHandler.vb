Imports Microsoft.VisualBasic
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System

Public Class HTMLHandler

#Region "Private Variables"
    Private BaseHTML As String = ""
    Private Styles As New System.Collections.Generic.List(Of _structStyle)
    Private Structure _structStyle
        Public Name As String
        Public Style As String
    End Structure
#End Region

    Public Sub New()
    End Sub

    Public Sub New(ByVal HTML As String)
        SetHTML(HTML)
    End Sub

    ''' <summary>
    ''' Sets the HTML to be modified.
    ''' </summary>
    ''' <param name="HTML">HTML code to be processed.</param>
    Public Sub SetHTML(ByVal HTML As String)
        BaseHTML = HTML
        ProcessStyles()
    End Sub

    ''' <summary>
    ''' Returns the HTML stored in the class.
    ''' </summary>
    Public Function GetHTML() As String
        Return BaseHTML
    End Function

    ''' <summary>
    ''' Returns the InnerText of the given start and end tags.
    ''' </summary>
    Private Function GetInnerText(ByVal startTag As String, ByVal endTag As String) As String
        Dim ret As String = ""
        Dim startIndex As Long = BaseHTML.IndexOf(startTag)
        Dim endIndex As Long
        If endTag.Length > 0 Then
            endIndex = BaseHTML.IndexOf(endTag) - startIndex
        Else
            endIndex = BaseHTML.Length - startIndex
        End If
        ' endIndex is measured from startIndex, so the tag length is subtracted to get the content
        ' length. For "ab<b>x</b>": start 2, endIndex 4, Substring(5, 1) gives "x".
        ret = BaseHTML.Substring(startIndex + startTag.Length, endIndex - startTag.Length).Trim
        Return ret
    End Function

    ''' <summary>
    ''' Takes the given HTML code and removes the whitespace.
    ''' </summary>
    ''' <param name="HTML">The html code to be processed.</param>
    ''' <param name="IsCSS">Is then HTML code a CSS block.</param>
    Private Function CleanWhiteSpace(ByVal HTML As String, ByVal IsCSS As Boolean) As String
        Dim ret As String = ""

        If IsCSS Then
            ' Each tab, CR, LF or run of two or more spaces becomes one space, so two adjacent
            ' tabs still leave two spaces.
            ret = Regex.Replace(HTML, "(\t|\r|\n| {2,})", " ")
        Else
            ' Only whitespace between a ">" and the next "<" is removed; spaces inside text stay.
            ret = Regex.Replace(HTML, "(>\s+<)", "><")
        End If
        ret = ret.Replace(ControlChars.NullChar, "")
        Return ret
    End Function

    ''' <summary>
    ''' Moves the styles to the array of styles
    ''' </summary>
    Private Sub ProcessStyles()
        Try
            Styles.Clear()
            Dim InnerStyle = GetInnerText("<style", "</style>")
            ' Take it line by line and prepare a style structure for each result.
            Dim regEx As New Regex("^(.+?)\s+?{(.+?)}", RegexOptions.Multiline)
            Dim m As Match = regEx.Match(InnerStyle)
            While m.Success
                Dim style As New _structStyle
                style.Name = m.Groups(1).Value.Trim
                ' The dot is dropped so the name can be compared with the bare class attribute
                ' value.
                If style.Name.StartsWith(".") Then style.Name = style.Name.Remove(0, 1)
                style.Style = CleanWhiteSpace(m.Groups(2).Value.Trim, True)
                Styles.Add(style)
                m = m.NextMatch
            End While
        Catch ex As Exception
            MessageBox.Show("Error processing styles into structures." & ControlChars.NewLine & ex.Message, "Style Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function StyleToInlineStyle(ByVal style As _structStyle) As String
        Return "style=" & ControlChars.Quote & style.Style & ControlChars.Quote
    End Function

    ''' <summary>
    ''' Returns the HTML processed with inline CSS.
    ''' </summary>
    Public Function GetInlineCSSHTML() As String
        Dim FinalHTML As String = ""
        Try
            FinalHTML = GetInnerText("<body>", "</body>")
            Dim i As Integer
            i = FinalHTML.IndexOf("class=")
            While i >= 0
                Dim styleName As String = ""
                ' i + 7 skips "class=" and its opening quote, so the value must be in double
                ' quotes; t is the closing quote.
                Dim t As Integer = FinalHTML.IndexOf(ControlChars.Quote, i + 7)
                styleName = FinalHTML.Substring(i + 7, t - (i + 7))
                Dim newStyle As String = ""
                Dim styleParts() As String = styleName.Split(" "c)
                ' If style is one name only, just grab the style and insert it.
                ' otherwise loop through each of the items and build a new style from them.
                If styleParts.Length = 1 Then
                    ' An unknown single name leaves newStyle empty, so the class attribute is
                    ' dropped with nothing put in its place.
                    For Each style As _structStyle In Styles
                        If style.Name = styleParts(0) Then
                            newStyle = StyleToInlineStyle(style)
                            Exit For
                        End If
                    Next
                Else
                    For Each part As String In styleParts
                        For Each style As _structStyle In Styles
                            If part = style.Name Then
                                ' Each rule's declarations end with one semicolon, so the next
                                ' rule's follow on. The first rule with a matching name wins, and
                                ' unknown names add nothing.
                                newStyle &= style.Style.TrimEnd(";"c) & ";"
                                Exit For
                            End If
                        Next
                    Next
                    Dim combinedStyle As New _structStyle
                    combinedStyle.Style = newStyle
                    newStyle = StyleToInlineStyle(combinedStyle)
                End If
                ' This removes the whole attribute. For class="a b" at i=3, t=13, so 11 characters
                ' go, including the closing quote.
                FinalHTML = FinalHTML.Remove(i, t - i + 1)
                FinalHTML = FinalHTML.Insert(i, newStyle)

                ' find out if there is another class attribute.
                i = FinalHTML.IndexOf("class=")
            End While
            ' Whitespace is stripped only after every class has been replaced, so the flag must be
            ' set before this call.
            If RemoveWhiteSpace Then FinalHTML = CleanWhiteSpace(FinalHTML, False)

        Catch ex As Exception
            MessageBox.Show("Error while creating inline CSS version of the HTML." & ControlChars.NewLine & ex.Message, "InlineCSS Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return FinalHTML
    End Function

    Public RemoveWhiteSpace As Boolean = False
End Class
