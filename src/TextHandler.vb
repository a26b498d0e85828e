''' <summary>
''' Handles the parsing and building of text documents.
''' </summary>
Public Class TextHandler
    Dim Elements As List(Of String)
    Dim TextFile As String

    ''' <summary>
    ''' Reinitialize an object.
    ''' </summary>
    Public Sub NewText()
        ' Must run before AddElement, which needs the list.
        Elements = New List(Of String)
        TextFile = ""
    End Sub

    ''' <summary>
    ''' Adds a text element to the document.
    ''' </summary>
    Public Sub AddElement(ByVal element As String)
        Elements.Add(element)
    End Sub

    ''' <summary>
    ''' Adds the hard coded text.
    ''' </summary>
    Public Sub BuildText()
        Dim PowerXML As String
        Dim Template As String
        Dim Handler As XMLHandler
        Dim PowerControl As PowerControl
        For Each PowerXML In Elements
            ' Reloaded per element so each power fills a fresh template.
            Template = My.Resources.texttemplate
            RegisterPowerControls()

            Handler = New XMLHandler
            Handler.LoadXML(PowerXML)

            ' On a load error the unfilled template is still appended.
            If Not Handler.LoadError Then
                For Each PowerControl In PowerControls
                    PowerControl.FromXML(Handler)

                    ' Each control rewrites the text the previous one returned.
                    Template = PowerControl.ToText(Template) + HTMLNewLine
                Next
                Handler.Close()
            End If
            TextFile = TextFile + Template
        Next

        'Format for POWER BLOCK and KEYWORD BLOCK
        Dim Position As Integer = TextFile.IndexOf("PB")
        While Position > 0
            Dim Letter As String = ""
            Dim Pos As Integer = Position + 2
            Letter = TextFile(Pos)
            While (Letter = "|")
                Pos = Pos + 1
                Letter = TextFile(Pos)
            End While
            ' Drops the pipes after the marker: "PB||x" becomes "PBx".
            TextFile = TextFile.Remove(Position + 2, Pos - (Position + 2))
            ' On to the next marker of either kind, so every power block is cleaned as well.
            Dim NextKeywordBlock As Integer = TextFile.IndexOf("KW", Position + 2)
            Position = TextFile.IndexOf("PB", Position + 2)
            If NextKeywordBlock > 0 And (NextKeywordBlock < Position Or Position < 0) Then Position = NextKeywordBlock
        End While

        TextFile = TextFile.Replace("<1n|>", "")
    End Sub


    ''' <summary>
    ''' Saves the completed document to a specific filename.
    ''' </summary>
    ''' <param name="filename">Name of the file.</param>
    Public Sub SaveText(ByVal filename As String)
        Dim Stream As System.IO.StreamWriter
        Stream = New System.IO.StreamWriter(filename, False)
        Stream.Write(TextFile)
        Stream.Close()
    End Sub
End Class
