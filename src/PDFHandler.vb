' Lays images out in a grid across PDF pages and saves the result to a file. NewPDF must run
' first: it creates the document and the image list and works out the printable area, which every
' later call reads. AddElement queues images in order, and BuildPDF turns them into PNG streams
' and places them in rows, adding pages as rows run out. WinFormToXForm draws the Labels of a
' control onto a form and tiles it on its own page. SavePDF writes the file and then closes the
' document.
Imports PdfSharp
Imports PdfSharp.Pdf
Imports System.Drawing
Imports PdfSharp.Drawing

Public Class PDFHandler
    Private PageSize As Size
    Private PageSizeWithMargin As Size

    Private Margins As Size
    Private Gap As Integer
    Private PDF As PdfDocument
    Private Elements As List(Of Image)
    Private Function GetElementsPerPage(element As Image) As System.Drawing.Size
        ' The result is the last column and row index, not a count, because BuildPDF wraps only
        ' when its counter goes past it. With a usable width of 539 and images 100 wide: 539 / 108
        ' = 4.99, floor 4, minus 1 gives 3, so columns 0 to 3 hold four images.
        Return New Size With {.Width = (Math.Floor(PageSizeWithMargin.Width / (element.Width + Gap)) - 1), .Height = (Math.Floor(PageSizeWithMargin.Height / (element.Height + Gap)) - 1)}
    End Function
    Private Function GetElementSpacing(element As Image) As System.Drawing.Size
        Return New Size(element.Width + Gap, element.Height + Gap)
    End Function
    Public Sub AddElement(img As Image)
        Elements.Add(img)
    End Sub
    Public Sub NewPDF()
        PDF = New PdfDocument()
        Elements = New List(Of Image)()
        ' The layout follows the page that AddPage makes, in points; each card takes as many points
        ' as it has pixels.
        Dim DefaultPage As New PdfPage
        PageSize = New Size(DefaultPage.Width.Point, DefaultPage.Height.Point)
        ' 28 points of margin on every side; both sides are taken off the usable area below.
        Margins = New Size(28, 28)
        Gap = 8
        PageSizeWithMargin = New Size(PageSize.Width - Margins.Width * 2, PageSize.Height - Margins.Height * 2)
    End Sub
    Public Function WinFormToXForm(WinForm As Control) As XForm
        'Copy every relevent element from the WinForm to the XForm
        'XForm intializertion:
        Dim CapturedForm As New XForm(PDF, New XSize(XUnit.FromMillimeter(PageSizeWithMargin.Width / 8.7), XUnit.FromMillimeter(PageSizeWithMargin.Height / 8.7)))

        Dim gfx As XGraphics = XGraphics.FromForm(CapturedForm)
        ' Each call adds its own page, which holds only the tiled copies of this form.
        Dim page As PdfPage = PDF.AddPage()
        Dim actualgfx As XGraphics = XGraphics.FromPdfPage(page)


        'Background
        Dim col As Color = ColorTranslator.FromHtml("#F3F4F9")
        gfx.DrawRectangle(New XSolidBrush(XColor.FromArgb(col.ToArgb())), New XRect(0, 0, CapturedForm.PixelWidth, CapturedForm.PixelHeight))

        'Box close
        Dim Origin As Integer = 8
        ' A white box inset 8 points on every side sits over the tinted background, leaving a
        ' tinted border.
        gfx.DrawRectangle(XBrushes.White, New XRect(Origin, Origin, CapturedForm.PixelWidth - Origin * 2, CapturedForm.PixelHeight - Origin * 2))

        Dim element As Control
        For Each element In WinForm.Controls
            ' The namespace is stripped from the type name, so only controls of exactly type Label
            ' match; subclasses and every other control are skipped.
            Dim ctrltxt As String = element.GetType.ToString
            ctrltxt = ctrltxt.Replace("System.Windows.Forms.", "")

            Select Case ctrltxt
                Case "Label"
                    Dim typedelement As Label
                    typedelement = CType(element, Label)
                    Dim fnt As New XFont(typedelement.Font.Name, typedelement.Font.SizeInPoints)
                    Dim txt As String = typedelement.Text
                    ' The label's pixel position is used directly as a point position on the form.
                    Dim loc As New XPoint(typedelement.Location.X, typedelement.Location.Y)
                    Dim c As Color = typedelement.ForeColor
                    Dim xc As XColor = XColor.FromArgb(c.ToArgb())
                    Dim brush As New XSolidBrush(xc)
                    gfx.DrawString(txt, fnt, brush, loc)
            End Select
        Next
        ' Disposing the form's graphics finishes the form, so it can be drawn onto the page.
        gfx.Dispose()

        Dim copy As Integer = 0
        Dim x As Integer
        Dim y As Integer

        ' Nine copies: x wraps after column 2, giving a 3 by 3 grid with 2 points between copies.
        ' x and y start at 0 by default.
        For copy = 0 To 8
            actualgfx.DrawImage(CapturedForm, Margins.Width + x * (CapturedForm.Width + 2), Margins.Height + y * (CapturedForm.Height + 2))
            x += 1
            If (x > 2) Then
                x = 0
                y += 1
            End If
        Next
        actualgfx.Dispose()
        Return CapturedForm
    End Function
    Public Sub BuildPDF()
        Dim page As PdfPage = PDF.AddPage
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        gfx.SmoothingMode = XSmoothingMode.None
        ' The grid is worked out from the first image only, so all images are expected to share
        ' its size. An empty list fails here.
        Dim ElementsPerPage As System.Drawing.Size = GetElementsPerPage(Elements(0))
        Dim spacing As System.Drawing.Size = GetElementSpacing(Elements(0))
        Dim ElementCount As Integer = 0
        Dim currX, currY As Integer
        For Each element As System.Drawing.Image In Elements
            Dim ImageStream As New System.IO.MemoryStream
            ' Each image is written to a PNG stream so that XImage can load it.
            element.Save(ImageStream, Imaging.ImageFormat.Png)
            Dim actualimage As XImage = XImage.FromStream(ImageStream)
            actualimage.Interpolate = True
            gfx.DrawImage(actualimage, Margins.Width + currX * spacing.Width, Margins.Height + currY * spacing.Height)
            ElementCount += 1
            currX += 1
            If (currX > ElementsPerPage.Width) Then
                currX = 0
                currY += 1
            End If
            ' Stopping after the last image keeps an empty page from being added when the final
            ' row fills a page exactly.
            If (ElementCount = Elements.Count) Then
                Return
            End If
            If (currY > ElementsPerPage.Height) Then
                'Add a new page
                page = PDF.AddPage
                gfx = XGraphics.FromPdfPage(page)
                gfx.SmoothingMode = XSmoothingMode.None
                currX = 0
                currY = 0
            End If

        Next
    End Sub
    Public Sub SavePDF(filename As String)
        PDF.Save(filename)
        ' After closing, NewPDF must run again before the handler can be reused.
        PDF.Close()
    End Sub


End Class
