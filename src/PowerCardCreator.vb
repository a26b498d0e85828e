' Builds printable power cards: power files (.4ep) become coloured tiles in a flow panel, clicking
' a tile previews its rendered card in the browser control, and the export button writes every
' tile to PDF, HTML or text. CreateFetchedPowerControl is the single path by which tiles are made,
' for both single-file and folder loading. Each tile's Tag holds its card HTML and raw power XML,
' and the preview and every export read only that Tag. The card template is read only when a tile
' is created, so tiles already loaded keep the card they were built with.
Imports System.IO

Public Class PowerCardCreator
    ''' <summary>
    ''' Path of the chosen .4ect template. It is set only after its companion .css file is found.
    ''' </summary>
    Private cardtemplate As String = ""
    Public Sub DoNew()
        ' Disposing a control also removes it from the panel, so index 0 always holds the next
        ' tile and the loop ends once the panel is empty.
        While flp_Powers.Controls.Count > 0
            flp_Powers.Controls(0).Dispose()
        End While
        cb_ExportFormat.Text = "Adobe PDF"
    End Sub
    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_LoadSinglePower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadSinglePower.Click
        Dim f As New OpenFileDialog
        Dim c As Control
        f.Filter = "4eClassCreator Power Files (*.4ep)|*.4ep"
        f.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so nothing is loaded.
        If (f.FileName.Length > 0) And (My.Computer.FileSystem.FileExists(f.FileName)) Then
            c = CreateFetchedPowerControl(f.FileName)
            If Not c Is Nothing Then
                flp_Powers.Controls.Add(c)
            Else
                MsgBox("ERROR: Load of power failed. Does the .4ep file contain an appropriate power xml?", MsgBoxStyle.Critical, Core.Application.Name)
            End If
        End If
    End Sub
    Public Function CreateFetchedPowerControl(ByVal filename As String) As Label
        Dim xmlh As XMLHandler
        Dim l As Label
        Dim name As String = ""
        Dim hovername As String = ""
        ' Create the power label
        xmlh = New XMLHandler
        xmlh.Load(filename)
        ' On a load error, or when the card template can't be read, the label is skipped and
        ' Nothing is returned. Both callers treat Nothing as a failed power.
        If xmlh.LoadError Then GoTo FETCHED_POWER_ERROR
        l = New Label
        ' The same label is renamed before each of the three lookups. The Name it carries at each
        ' call is the only thing that differs between these reads.
        l.Name = "lbl_Name"
        name = xmlh.GetDataStringForControl("Name", l)
        l.Name = "lbl_HoverName"
        hovername = xmlh.GetDataStringForControl("Name", l)
        l.Name = "lbl_Usage"
        Dim Usage As String = xmlh.GetDataStringForControl("Name", l)
        ' vbCr puts the hover name on the line above the name.
        l.Text = hovername & vbCr & name
        ' With AutoSize off, every tile stays a fixed 200 by 40 box whatever its text length.
        l.AutoSize = False
        l.TextAlign = ContentAlignment.MiddleCenter
        l.Height = 40
        l.Width = 200
        ' Index 0 is the rendered card HTML, used by preview and by PDF and HTML export. Index 1
        ' is the power XML, used by text export. The template in use now is baked in here.
        l.Tag = New String() {Core.PowerXMLToPowerCardHTML(filename, cardtemplate), Core.GetPowerXML(filename)}
        If l.Tag(0) Is Nothing Then GoTo FETCHED_POWER_ERROR
        l.ForeColor = Color.White
        l.BorderStyle = BorderStyle.FixedSingle
        l.Margin = New System.Windows.Forms.Padding(4, 0, 0, 4)
        ' Add behaviour and return
        AddHandler l.Click, AddressOf fControlClick
        ' Encounter and Daily share a colour. Any other usage keeps the label's default back colour.
        Select Case Usage
            Case "At-Will"
                l.BackColor = System.Drawing.ColorTranslator.FromHtml(My.Settings.UIAtWillColor)
            Case "Encounter", "Daily"
                l.BackColor = System.Drawing.ColorTranslator.FromHtml(My.Settings.UIEncounterAndDailyColor)
            Case "Utility"
                l.BackColor = System.Drawing.ColorTranslator.FromHtml(My.Settings.UIUtilityColor)
        End Select
        Return l
FETCHED_POWER_ERROR:
        Return Nothing
    End Function
    Private Sub fControlClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Tag is read late-bound, so this expects the string array set when the tile was made.
        wb_PowerCard.DocumentText = sender.Tag(0)
    End Sub
    Private Sub btn_LoadPowers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadPowers.Click
        Dim f As New FolderBrowserDialog
        Dim fil As IO.FileInfo
        Dim c As Control
        Dim fn As String
        Dim errs As String = ""
        f.ShowDialog()
        If f.SelectedPath.Length > 0 Then
            With New DirectoryInfo(f.SelectedPath)
                ' The search covers only the chosen folder itself, not its subfolders.
                Dim Files As FileInfo() = .GetFiles("*.4ep")
                ' Layout is suspended so the panel arranges itself once after all tiles are added,
                ' not once per tile.
                flp_Powers.SuspendLayout()
                For Each fil In Files
                    fn = fil.FullName
                    c = CreateFetchedPowerControl(fn)
                    If Not c Is Nothing Then
                        flp_Powers.Controls.Add(c)
                    Else
                        ' Failed file names are collected rather than reported one by one, so the
                        ' user sees a single message.
                        errs = errs & fil.Name & ", "
                    End If
                Next fil
                flp_Powers.ResumeLayout()
                If errs.Length > 0 Then
                    ' Drops the trailing separator. For example, "a.4ep, b.4ep, " becomes "a.4ep,
                    ' b.4ep".
                    errs = errs.Substring(0, errs.Length - 2)
                    MsgBox("The following Power(s) failed to load: " & vbCr & errs, MsgBoxStyle.Critical, Core.Application.Name)
                End If
            End With
        End If
    End Sub
    Private Sub btn_LoadCardTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadCardTemplate.Click
        Dim f As New OpenFileDialog
        f.Filter = "4eClassCreator Power Card Template Files (*.4ect)|*.4ect"
        If My.Computer.FileSystem.DirectoryExists(Core.Application.Path & "\Builtin Power Card Templates") Then f.InitialDirectory = Core.Application.Path & "\Builtin Power Card Templates"
        f.ShowDialog()
        If (f.FileName.Length > 0) And (My.Computer.FileSystem.FileExists(f.FileName)) Then
            ' A template is accepted only if the CSS file that Core.GetCSSFileName derives from it
            ' exists. Otherwise cardtemplate keeps its previous value.
            If My.Computer.FileSystem.FileExists(Core.GetCSSFileName(f.FileName)) Then
                cardtemplate = f.FileName
                MsgBox("Template successfully changed. Existing powers will remain unaffected. However, all newly or reloaded powers will display using the new template.", MsgBoxStyle.Information)
            Else
                MsgBox("ERROR: Load of template failed. Does the .4ect file have a similarly named .css in the same directory?", MsgBoxStyle.Critical, Core.Application.Name)
            End If
        End If
    End Sub
    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        ' With no tiles, no dialog is shown and nothing is written.
        If flp_Powers.Controls.Count > 0 Then
            Dim ext As String
            Dim filters As String
            ext = ""
            filters = ""
            Dim osf As New SaveFileDialog
            osf.Filter = "|"
            Select Case cb_ExportFormat.Text
                Case "Adobe PDF"
                    ext = "pdf"
                    filters = "Adobe PDF Documents (*.pdf)|*.pdf|"
                Case "HTML"
                    ext = "html"
                    filters = "HTML Documents (*.html)|*.html|"
                Case "Text"
                    ext = "txt"
                    filters = "Text Documents (*.txt)|*.txt|"
            End Select
            osf.Filter = filters & osf.Filter
            osf.ShowDialog()
            If osf.FileName.Length > 0 Then
                ' The format is read again here, so the export uses whatever the combo box shows
                ' once the dialog closes.
                Select Case cb_ExportFormat.Text
                    Case "SO NOT DONE YET"
                        MsgBox("Sorry, this is TODO...", MsgBoxStyle.OkOnly)
                    Case "Adobe PDF"
                        Dim pdff As New PDFHandler
                        pdff.NewPDF()
                        ' Cards are added in panel order, which is the order the powers were
                        ' loaded. Each card's HTML is turned into an image first.
                        For Each c As Control In flp_Powers.Controls
                            pdff.AddElement(Core.ImageFromHTML(c.Tag(0)))
                        Next c
                        pdff.BuildPDF()
                        pdff.SavePDF(osf.FileName)
                    Case "Text"
                        Dim textf As New TextHandler
                        textf.NewText()
                        For Each c As Control In flp_Powers.Controls
                            textf.AddElement(c.Tag(1))
                        Next c
                        textf.BuildText()
                        textf.SaveText(osf.FileName)
                    Case "HTML"
                        ' Each tile's card page (Tag(0)), one after the other.
                        Dim htmlf As New StreamWriter(osf.FileName, False)
                        For Each c As Control In flp_Powers.Controls
                            htmlf.Write(c.Tag(0))
                        Next c
                        htmlf.Close()
                End Select
            End If
        End If
    End Sub
End Class
