''' <summary>
''' Edits one power as a stack of PowerControl editors in a flow panel and shows a live HTML preview
''' of it. A timer rebuilds the preview on every tick by passing a CSS-plus-template string through
''' each control's ToHTML in panel order. Saving, loading and GetPowerXML pass one XMLHandler
''' through each control's ToXML or FromXML in that same order, after DoNew has rebuilt the panel.
''' The HTML, text and image exports all work from the preview's DocumentText after replacing
''' PowerHTMLCSSEmbeddedPath with PowerHTMLCSSInlinePath. UseEditPowerMenu swaps the menu bar for
''' Commit/Discard/Save, and callers tell those two outcomes apart by the form's Enabled state.
''' </summary>
Public Class PowerCreator

    Private EditPowerFileMenu As New ToolStripMenuItem("Edit Power File")

#Region "Timer Key Press Monitor"

    Private Sub timer_CheckHTML_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_CheckHTML.Tick

        Dim strHTML As String = ""
        ' Starts from the stylesheet followed by the template, so each tick renders from a fresh
        ' copy and not from the last output.
        strHTML = My.Resources.power_css
        strHTML &= My.Resources.powertemplate_html

        'Update HTML
        For Each pwr As PowerControl In flp_PowerControls.Controls
            ' Each control returns the string with its own part filled in, so a control sees what
            ' the earlier controls produced.
            strHTML = pwr.ToHTML(strHTML)
        Next
        ' Setting DocumentText reloads the browser, so it is only assigned when the output has
        ' changed; otherwise the preview would reload on every tick.
        If (strHTML <> wb_PowerHTML.DocumentText) Then
            wb_PowerHTML.DocumentText = strHTML
        End If
    End Sub

#End Region

#Region "File Save/Load"

    Sub DoNew()
        ' The timer is stopped so no tick renders a half-built panel; it is restarted only after
        ' every control is added and sized.
        timer_CheckHTML.Stop()
        flp_PowerControls.Hide()
        wb_PowerHTML.DocumentText = ""
        wb_PowerHTML.ContextMenuStrip = PowerContextMenu
        While flp_PowerControls.Controls.Count > 0
            flp_PowerControls.Controls.RemoveAt(0)
        End While


        ' Must run before the loop below, which adds whatever PowerControls holds at this point.
        RegisterPowerControls()

        For Each pwr As PowerControl In PowerControls
            flp_PowerControls.Controls.Add(pwr)
        Next

        For Each p In flp_PowerControls.Controls
            ' Uses the same width rule as PowerCreator_SizeChanged, so new controls match the ones
            ' a resize produces.
            p.Width = flp_PowerControls.Width - 28
            p.Refresh()
        Next
        flp_PowerControls.Show()
        timer_CheckHTML.Start()
    End Sub

    Private Sub NewPowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPowerToolStripMenuItem.Click
        DoNew()
    End Sub

    Private Sub SavePowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePowerToolStripMenuItem.Click
        'Save File
        Dim strSaveName As String = GetGlobalStringOfPowerControl("Name")
        ' If the name lookup returns Nothing, the save is silently skipped and no dialog appears.
        If IsNothing(strSaveName) = False Then
            Dim sfd As New SaveFileDialog
            If strSaveName.Length = 0 Then
                ' An empty name becomes "unnamed_power", so the suggested file is
                ' CreateValidFileName("unnamed_power") lowercased plus ".ptp".
                strSaveName = "unnamed_power"
            End If
            sfd.FileName = CreateValidFileName(strSaveName).ToLower & ".ptp"
            sfd.Filter = "Tabletop Power Creator Files (*.ptp) |*.ptp"
            Dim sfdresult = sfd.ShowDialog()
            If sfd.FileName.Length > 0 And sfdresult <> Windows.Forms.DialogResult.Cancel Then
                Dim xml As New XMLHandler
                xml.Initialise(False, True)
                For Each pwr As PowerControl In flp_PowerControls.Controls
                    ' Each control writes its fields into the shared handler and returns it;
                    ' loading reads the controls in this same panel order.
                    xml = pwr.ToXML(xml)
                Next

                xml.Commit(sfd.FileName)
            End If
        End If
    End Sub

    Function GetPowerXML() As String

        Dim xml As New XMLHandler
        xml.Initialise(False, True)

        For Each pwr As PowerControl In flp_PowerControls.Controls
            xml = pwr.ToXML(xml)
        Next

        Dim powerXML As String = xml.XML()
        ' The text is read before Close, because the handler is released afterwards.
        xml.Close()
        Return powerXML
    End Function

    'Replaces the File menu (new, load, save etc...) with the edit power menu
    Sub UseEditPowerMenu()
        Dim sub_commit As New ToolStripMenuItem
        sub_commit.Text = "Commit Changes"
        AddHandler sub_commit.Click, AddressOf CommitMenuItem_Click

        Dim sub_discard As New ToolStripMenuItem
        sub_discard.Text = "Discard Changes"
        AddHandler sub_discard.Click, AddressOf DiscardMenuItem_Click

        Dim sub_save As New ToolStripMenuItem
        sub_save.Text = "Save Power..."
        AddHandler sub_save.Click, AddressOf SavePowerToolStripMenuItem_Click

        EditPowerFileMenu.DropDownItems.Add(sub_commit)
        EditPowerFileMenu.DropDownItems.Add(sub_discard)
        EditPowerFileMenu.DropDownItems.Add(New ToolStripSeparator())
        EditPowerFileMenu.DropDownItems.Add(sub_save)
        ' The existing items are cleared, so after this call the menu strip holds only the edit
        ' menu.
        PowerCreatorMenuStrip.Items.Clear()
        PowerCreatorMenuStrip.Items.Add(EditPowerFileMenu)
    End Sub

    Private Sub CommitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Commit only closes the form; Discard also disables it, so Enabled is the only thing that
        ' tells the two outcomes apart. Under Mono, hiding a modal form would not end ShowDialog.
        Me.Close()
    End Sub

    Private Sub DiscardMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closed first: Mono ignores closing a disabled form.
        Me.Close()
        Me.Enabled = False
    End Sub

    Public Sub LoadPowerFromFile(ByVal filename As String)
        ' DoNew rebuilds the controls first, so a failed load leaves a blank power rather than a
        ' mix of old and partial data.
        DoNew()

        'read files
        Dim xml As New XMLHandler

        xml.Load(filename)
        If xml.LoadError = True Then
            MsgBox("Invalid power file or error accessing disc.", MsgBoxStyle.Critical, Application.Name)
            xml.Close()
            Exit Sub
        End If

        For Each pwr As PowerControl In flp_PowerControls.Controls
            ' Every control reads its own values from the same handler.
            pwr.FromXML(xml)
        Next

        xml.Close()
    End Sub

    Public Sub LoadPowerFromXML(ByVal XML As String)
        ' Does the same as LoadPowerFromFile, but parses an XML string instead of reading a file.
        DoNew()

        'read files
        Dim xml_edit As New XMLHandler

        xml_edit.LoadXML(XML)
        If xml_edit.LoadError = True Then
            MsgBox("Invalid power file or error accessing disc.", MsgBoxStyle.Critical, Application.Name)
            xml_edit.Close()
            Exit Sub
        End If

        For Each pwr As PowerControl In flp_PowerControls.Controls
            pwr.FromXML(xml_edit)
        Next

        xml_edit.Close()
    End Sub

    Private Sub LoadPowerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPowerToolStripMenuItem.Click
        'Load File
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Tabletop Power Creator Files (*.ptp) |*.ptp"
        Dim ofdresult As DialogResult = ofd.ShowDialog()
        ' A dialog that was not cancelled but returns an empty name or a missing file falls
        ' through to the error message; a cancel shows nothing.
        If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) And ofdresult <> Windows.Forms.DialogResult.Cancel Then
            LoadPowerFromFile(ofd.FileName)
        ElseIf ofdresult <> Windows.Forms.DialogResult.Cancel Then
            MsgBox("Unable to open selected file.", MsgBoxStyle.Critical, Application.Name)
        End If


    End Sub

#End Region

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        'Stop key press checking
        timer_CheckHTML.Stop()
        Me.Close()
    End Sub

#Region "Preview Window"
    Private Sub EmbeddedCSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbeddedCSSToolStripMenuItem.Click
        Dim frmText As New TextWindow
        ' Shows the preview HTML with the embedded CSS path replaced by the inline path, without
        ' any further processing.
        frmText.SetText(wb_PowerHTML.DocumentText.Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath))
        frmText.ShowDialog()
    End Sub

    Private Sub InlineCSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InlineCSSToolStripMenuItem.Click
        DoInlineCSSTextWindow()
    End Sub
#End Region

#Region "Save HTML"

    Private Sub EmbeddedCSSSinglePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbeddedCSSSinglePageToolStripMenuItem.Click

        Dim sfd As New SaveFileDialog
        sfd.Filter = "HTML Files (*.html) |*.html"

        Dim strSaveName As String = CreateValidFileName(GetGlobalStringOfPowerControl("Name")).ToLower
        sfd.FileName = strSaveName & ".html"

        Dim sfdresult = sfd.ShowDialog()

        If sfd.FileName.Length > 0 And sfdresult <> Windows.Forms.DialogResult.Cancel Then
            Try
                If My.Computer.FileSystem.FileExists(sfd.FileName) Then
                    ' The writer below opens the file with append set to True, so an existing file
                    ' is deleted first; otherwise the new HTML would be added after the old
                    ' content.
                    My.Computer.FileSystem.DeleteFile(sfd.FileName)
                End If
                Dim s As New System.IO.StreamWriter(sfd.FileName, True)
                Dim strHTML As String = wb_PowerHTML.DocumentText.Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath)
                s.Write(strHTML)
                s.Close()
            Catch
                MsgBox("Error writing file.", MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    Private Sub InlineCSSBlogPostsCrawlNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InlineCSSBlogPostsCrawlNotesToolStripMenuItem.Click
        DoInlineCSSTextWindow()
    End Sub

    Private Sub DoInlineCSSTextWindow()
        Dim frmText As New TextWindow
        Dim hdr As New HTMLHandler(wb_PowerHTML.DocumentText.Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath))
        ' Must be set before GetInlineCSSHTML is called, because that call produces the text.
        hdr.RemoveWhiteSpace = True
        frmText.SetText(hdr.GetInlineCSSHTML())
        frmText.ShowDialog()
    End Sub


    Private Sub BMPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMPToolStripMenuItem.Click
        SavePowerAsImage(Imaging.ImageFormat.Bmp)
    End Sub

    Private Sub SavePowerAsImage(ByVal imgf As System.Drawing.Imaging.ImageFormat)
        Dim sfd As New SaveFileDialog
        Dim strImageSuffix As String = ""

        ' Only Bmp and Png set a filter and a suffix; for any other format both stay empty, so the
        ' suggested file name is just the power's name.
        Select Case imgf.ToString
            Case "Bmp"
                sfd.Filter = "Bitmap Image Files (*.bmp) |*.bmp"
                strImageSuffix = ".bmp"
            Case "Png"
                sfd.Filter = "Bitmap Image Files (*.png) |*.png"
                strImageSuffix = ".png"
        End Select

        Dim strSaveName As String = CreateValidFileName(GetGlobalStringOfPowerControl("Name")).ToLower
        sfd.FileName = strSaveName & strImageSuffix

        Dim sfdresult = sfd.ShowDialog()

        If sfd.FileName.Length > 0 And sfdresult <> Windows.Forms.DialogResult.Cancel Then
            Try
                If My.Computer.FileSystem.FileExists(sfd.FileName) Then
                    ' The old file is deleted before saving, and any failure in the delete, the
                    ' render or the save lands in the same error message.
                    My.Computer.FileSystem.DeleteFile(sfd.FileName)
                End If

                ' The rendered image is copied into a new Bitmap, and that copy is saved and then
                ' disposed.
                Dim img_out As New Bitmap(ImageFromHTML(wb_PowerHTML.DocumentText.Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath)))
                img_out.Save(sfd.FileName, imgf)
                img_out.Dispose()
            Catch
                MsgBox("Error writing file.", MsgBoxStyle.Critical)
            End Try
        End If


    End Sub

    Private Sub JPEGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SavePowerAsImage(Imaging.ImageFormat.Jpeg)
    End Sub

    Private Sub CopyFromWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyFromWindowToolStripMenuItem.Click
        ShowImagePreview()
    End Sub

    Private Sub PNGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PNGToolStripMenuItem.Click
        SavePowerAsImage(Imaging.ImageFormat.Png)
    End Sub

#End Region

#Region "Copy Image"

    Private Sub ShowImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowImageToolStripMenuItem.Click
        ShowImagePreview()
    End Sub

    Private Sub ShowImagePreview()
        Dim img_out As New Bitmap(ImageFromHTML(wb_PowerHTML.DocumentText.Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath)))
        Dim frmImg As New ImageWindow
        frmImg.SetImage(img_out)
        frmImg.ShowDialog()
        ' ShowDialog blocks until the window closes, so the bitmap is disposed only after the user
        ' is done with it.
        img_out.Dispose()
    End Sub

#End Region

    Private Sub PowerCreator_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        'Resize power controls
        For Each pwr In flp_PowerControls.Controls
            ' Each control is kept 28 pixels narrower than the panel, the same rule DoNew uses
            ' when it adds them.
            pwr.Width = flp_PowerControls.Width - 28
        Next
        flp_PowerControls.Refresh()
    End Sub

End Class
