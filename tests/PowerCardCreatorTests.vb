''' <summary>
''' These tests check the Power Card Creator's pieces. Each saved power is the Power Creator's XML
''' written to a temporary .4ep file. The tests run it through the tile builder, the card renderer
''' with a custom template, and the Text and PDF exporters. They look for the filled values and for
''' no leftover placeholder, and count PDF pages once more cards are added than one page holds.
''' </summary>
Public Class PowerCardCreatorTests

    Private Shared Function SavedPower(ByVal name As String, ByVal usage As String) As String
        Dim file = TempFile(".4ep")
        IO.File.WriteAllText(file, ClassCreatorTests.PowerXML(name, usage))
        Return file
    End Function

    <Fact>
    Public Sub ATileShowsTheSavedPowerColouredByUsage()
        Prepare()
        Dim file = SavedPower("Fire Burst", "Encounter")
        Dim tile = Core.PowerCardCreatorWindow.CreateFetchedPowerControl(file)
        Assert.Equal("Wizard Attack 1" & vbCr & "Fire Burst", tile.Text)
        ' Encounter and Daily tiles share one colour setting, which the Daily tile below confirms.
        Assert.Equal(Drawing.ColorTranslator.FromHtml(_4eClassCreator.My.Settings.UIEncounterAndDailyColor), tile.BackColor)
        Dim daily = Core.PowerCardCreatorWindow.CreateFetchedPowerControl(SavedPower("Brute Strike", "Daily"))
        Assert.Equal(tile.BackColor, daily.BackColor)
        ' Tag(1) keeps the file's text unchanged, and Tag(0) holds the rendered card.
        Assert.Equal(IO.File.ReadAllText(file), tile.Tag(1))
        Dim card As String = tile.Tag(0)
        Assert.Contains("Fire Burst", card)
        Assert.Contains("Intelligence(+2)", card)
        Assert.Contains("Half damage.<br />The target is slowed.", card)
        Assert.Null(Placeholder(Shown(card)))
        Assert.DoesNotContain("<!-- PR_", card)
    End Sub

    <Fact>
    Public Sub ACardTemplateTakesItsStylesheetFromBesideIt()
        Prepare()
        Dim template = TempFile(".4ect")
        IO.File.WriteAllText(template, "<p>[pg_Name] on a custom card</p>")
        ' The stylesheet is found by giving the template's path the .css extension.
        IO.File.WriteAllText(IO.Path.ChangeExtension(template, ".css"), ".custom {color: navy;}")
        Dim power = SavedPower("Fire Burst", "Encounter")
        Dim card As String = Core.PowerXMLToPowerCardHTML(power, template)
        Assert.Contains("<style>.custom {color: navy;}</style>", card)
        Assert.Contains("<p>Fire Burst on a custom card</p>", card)
        ' A template whose stylesheet is gone gives no card.
        IO.File.Delete(IO.Path.ChangeExtension(template, ".css"))
        ' Once the stylesheet is deleted, the renderer gives Nothing rather than a card without
        ' styles.
        Assert.Null(Core.PowerXMLToPowerCardHTML(power, template))
    End Sub

    <Fact>
    Public Sub AFileThatIsNoPowerGivesNoTile()
        Prepare()
        Dim file = TempFile(".4ep")
        IO.File.WriteAllText(file, "not a power")
        Assert.Null(Core.PowerCardCreatorWindow.CreateFetchedPowerControl(file))
    End Sub

    <Fact>
    Public Sub TextExportHoldsEveryPower()
        Prepare()
        Dim text As New TextHandler
        text.NewText()
        text.AddElement(ClassCreatorTests.PowerXML("Fire Burst", "Encounter"))
        text.AddElement(ClassCreatorTests.PowerXML("Magic Missile", "At-Will"))
        text.BuildText()
        Dim file = TempFile(".txt")
        text.SaveText(file)
        Dim saved = IO.File.ReadAllText(file)
        Assert.True(saved.IndexOf("Fire Burst") < saved.IndexOf("Magic Missile"))
        Assert.Contains("<b>At-Will</b> Arcane; Fire; Implement", saved)
        Assert.Null(Placeholder(Shown(saved)))
        ' The same handler starts a new document afresh.
        text.NewText()
        text.AddElement(ClassCreatorTests.PowerXML("Magic Missile", "At-Will"))
        text.BuildText()
        text.SaveText(file)
        Assert.DoesNotContain("Fire Burst", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub PDFExportStartsANewPageWhenOneIsFull()
        Prepare()
        Dim card = Core.PowerXMLToPowerCardHTML(SavedPower("Fire Burst", "Daily"))
        Dim image = Core.ImageFromHTML(card)
        ' The engine stand-in sizes the page to Mono's 100x100 browser, giving an 80x70 card: ten
        ' rows of six fit an A4 page.
        Assert.Equal(New Drawing.Size(80, 70), image.Size)
        Dim pdf As New PDFHandler
        pdf.NewPDF()
        ' Sixty cards, ten rows of six, fill one page, so the sixty-first must start a second
        ' page.
        For i As Integer = 1 To 61
            pdf.AddElement(image)
        Next
        pdf.BuildPDF()
        Dim file = TempFile(".pdf")
        pdf.SavePDF(file)
        Dim document = PdfSharp.Pdf.IO.PdfReader.Open(file, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Assert.Equal(2, document.PageCount)
    End Sub
End Class
