''' <summary>
''' A form that builds a class definition from a flow panel of ClassControl editors and a second
''' panel of power cards loaded from XML files. DoNew rebuilds the editor panel from
''' Core.ClassControls and clears the power cards. Loading, saving, HTML export and upload each walk
''' flp_ClassControls.Controls in order, letting every control read from or add to a shared
''' XMLHandler or HTML string. A drag shows a PictureBox that a timer keeps beside the cursor until
''' a mouse-down on the power panel drops it as a new card and removes the source control.
''' DragActivate relies on the DragTimer that DoNew creates.
''' </summary>
Public Class ClassCreator

    ''' <summary>
    ''' Declared WithEvents so that DragTick stays attached each time DoNew assigns a new Timer to
    ''' this field.
    ''' </summary>
    Public WithEvents DragTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Floating preview of the dragged power; on drop its Tag is read as a pair, element 0 passed
    ''' as the card's HTML and element 1 as its XML.
    ''' </summary>
    Public DragPanel As PictureBox
    ''' <summary>
    ''' The control the drag started from; it is removed from its parent when the drop completes.
    ''' </summary>
    Private SourcePower As Control
    ''' <summary>
    ''' Ends a drag and stops the timer, so both DragTick and the drop handler then see Enabled as
    ''' False. A DragActivate call must come first, since SourcePower must be set.
    ''' </summary>
    Public Sub DragDeactivate()
        Me.Controls.Remove(DragPanel)
        SourcePower.Parent.Controls.Remove(SourcePower)
        DragTimer.Stop()
    End Sub
    ''' <summary>
    ''' Places the preview at the cursor in form coordinates and lifts it above the other controls
    ''' before starting the timer.
    ''' </summary>
    Public Sub DragActivate(ByVal dPanel As PictureBox, ByVal dSourcePower As Control)
        DragPanel = dPanel
        SourcePower = dSourcePower
        DragPanel.Location = Me.PointToClient(Cursor.Position)
        Me.Controls.Add(DragPanel)
        DragPanel.BringToFront()
        ' An interval of 1 asks for ticks as often as the message loop allows, so the preview
        ' follows the mouse closely.
        DragTimer.Interval = 1
        DragTimer.Start()
    End Sub
    Private Sub DragTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DragTimer.Tick
        ' Guards against a tick that was already queued when Stop ran.
        If DragTimer.Enabled Then
            Dim mPos As Point = Cursor.Position
            ' The preview sits 8 pixels right of and below the pointer, so a click lands on the
            ' panel underneath rather than on the preview. For example, a cursor at screen (400,
            ' 300) places it at the client point of (408, 308).
            mPos.X += 8
            mPos.Y += 8
            ' Moves the preview only when the position changed, which avoids a relayout on every
            ' tick.
            If DragPanel.Location <> Me.PointToClient(mPos) Then DragPanel.Location = Me.PointToClient(mPos)
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to an empty class and creates fresh drag objects.
    ''' </summary>
    Public Sub DoNew()
        DragPanel = New System.Windows.Forms.PictureBox
        DragTimer = New System.Windows.Forms.Timer
        ' Hidden while rebuilding so the panel does not repaint after each change.
        flp_ClassControls.Hide()
        ' Removing index 0 repeatedly empties the collection; the removed controls are detached,
        ' not disposed.
        While flp_ClassControls.Controls.Count > 0
            flp_ClassControls.Controls.RemoveAt(0)
        End While
        Core.RegisterClassControls()
        ' The order of Core.ClassControls sets the order that every later load, save and export
        ' walks.
        For Each CC As ClassControl In Core.ClassControls
            flp_ClassControls.Controls.Add(CC)
        Next
        ' cccontrol has no declared type, so Width, Init and ControlType are resolved late, at run
        ' time. Each editor is made 28 pixels narrower than the panel.
        For Each cccontrol In flp_ClassControls.Controls
            With cccontrol
                .Width = flp_ClassControls.Width - 28
                .Init()
                ' The seven listed name, summary and hit-point controls keep what Init set; every
                ' other control is also cleared with InitClear.
                If .ControlType <> "ccGeneral_Name" And .ControlType <> "ccGeneral_UniqueName" And .ControlType <> "ccGeneral_Summary" And .ControlType <> "ccHitPoints_StartingHitPoints" And .ControlType <> "ccHitPoints_StartingSurges" And .ControlType <> "ccHitPoints_HitPointsPerLevel" And .ControlType <> "ccHitPoints_HealingSurges" Then .InitClear()
            End With
        Next
        ' Dispose takes the control out of the panel, so the count drops on each pass until the
        ' panel is empty.
        While flp_PowerScraps.Controls.Count > 0
            flp_PowerScraps.Controls(0).Dispose()
        End While
        flp_ClassControls.Show()
    End Sub
#Region "Powers"

    ''' <summary>
    ''' Each card stores two things: the HTML that Core builds for display and the raw power XML. A
    ''' Nothing HTML result marks the file as invalid.
    ''' </summary>
    Private Sub btn_SinglePower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SinglePower.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "XML Files (*.xml)|*.xml"
        ofd.ShowDialog()
        If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) Then
            Dim PowerHTML As String = Core.PowerXMLToPowerHTML(ofd.FileName)
            Dim PowerXML As String = Core.GetPowerXML(ofd.FileName)
            If PowerHTML IsNot Nothing Then
                Dim NewPower As New ccPowers_PowerControl(PowerHTML, PowerXML)

                flp_PowerScraps.Controls.Add(NewPower)
            Else
                MsgBox("Invalid Power file.", MsgBoxStyle.Critical, Core.Application.Name)
            End If
        End If
    End Sub
#End Region
#Region "Dragdrop"
    ''' <summary>
    ''' While a drag is active, a click on the power panel rebuilds the dragged power from the
    ''' preview's Tag pair. It then ends the drag, which deletes the original control.
    ''' </summary>
    Private Sub flp_PowersScraps_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flp_PowerScraps.MouseDown
        If Core.ClassCreatorWindow.DragTimer.Enabled Then
            Dim NewPower As New ccPowers_PowerControl(Core.ClassCreatorWindow.DragPanel.Tag(0), Core.ClassCreatorWindow.DragPanel.Tag(1))
            flp_PowerScraps.Controls.Add(NewPower)
            Core.ClassCreatorWindow.DragDeactivate()
        End If
    End Sub
#End Region
#Region "Menustrip"
    Private Sub btn_DirectoryPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DirectoryPower.Click
        Dim ofd As New FolderBrowserDialog
        Dim files As String = ""
        ofd.ShowDialog()
        ' An empty SelectedPath means the dialog was cancelled. GetFiles searches only the chosen
        ' folder, not its subfolders.
        If ofd.SelectedPath.Length > 0 Then
            Dim di As New System.IO.DirectoryInfo(ofd.SelectedPath)
            Dim xmlFiles() As IO.FileInfo
            xmlFiles = di.GetFiles("*.xml")
            ' Layout is suspended so the panel arranges itself once, after all cards are added.
            flp_PowerScraps.SuspendLayout()
            For Each fi As IO.FileInfo In xmlFiles
                Dim filename As String = fi.FullName
                Dim PowerHTML As String = Core.PowerXMLToPowerHTML(filename)
                Dim PowerXML As String = Core.GetPowerXML(filename)
                If PowerHTML IsNot Nothing Then
                    Dim NewPower As New ccPowers_PowerControl(PowerHTML, PowerXML)
                    flp_PowerScraps.Controls.Add(NewPower)
                Else
                    ' Rejected names build up as, for example, "a.xml, b.xml, ". The Substring
                    ' below trims the trailing ", " before the message is shown.
                    files = files & fi.Name & ", "
                End If
            Next
            flp_PowerScraps.ResumeLayout()
            If files.Length > 0 Then
                MsgBox("The files " & files.Substring(0, files.Length - 2) & " were not recognised as valid XML power files.", MsgBoxStyle.Critical, Core.Application.Name)

            End If
        End If
    End Sub
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub NewClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewClassToolStripMenuItem.Click
        DoNew()
    End Sub
    ''' <summary>
    ''' Clears the form, then lets each editor read its own values from the shared handler. This has
    ''' no Try block, so exceptions reach the caller.
    ''' </summary>
    Public Sub LoadClassFromFile(ByVal filename As String)
        DoNew()
        Dim XML As New XMLHandler
        XML.Load(filename)
        If XML.LoadError Then
            MsgBox("The XML was not in the correct format of a character definition.", MsgBoxStyle.Critical, Core.Application.Name)
        Else
            For Each Ctrl As ClassControl In flp_ClassControls.Controls
                Ctrl.FromXML(XML)
            Next
        End If
        XML.Close()
    End Sub
    Private Sub LoadClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadClassToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog

        ofd.Filter = "XML Files|*.xml"
        ofd.ShowDialog()
        If ofd.FileName.Length > 0 And My.Computer.FileSystem.FileExists(ofd.FileName) Then
            Try
                ' DoNew runs before the file format is checked, so a rejected file still leaves an
                ' empty class.
                DoNew()

                Dim XML As New XMLHandler
                XML.Load(ofd.FileName)
                If XML.LoadError Then
                    MsgBox("The XML was not in the correct format of a character definition.", MsgBoxStyle.Critical, Core.Application.Name)

                Else
                    For Each Ctrl As ClassControl In flp_ClassControls.Controls
                        Ctrl.FromXML(XML)
                    Next
                End If
                XML.Close()
            Catch
                MsgBox("Operation aborted: an unknown error occured.", MsgBoxStyle.Critical, Core.Application.Name)
            End Try

        End If
    End Sub

    Private Sub SaveClassToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveClassToolStripMenuItem.Click
        ' Without a class name from the General control, no save dialog is shown.
        Dim ClassName As String = Core.GetGlobalStringOfClassControl("General")
        If ClassName IsNot Nothing Then

            Dim sfd As New SaveFileDialog
            ' Suggests the cleaned-up class name in lower case with an ".XML" extension.
            sfd.FileName = Core.CreateValidFileName(ClassName).ToLower & ".XML"
            sfd.Filter = "XML Files (*.XML)|*.XML"
            Dim DialogResult As System.Windows.Forms.DialogResult = sfd.ShowDialog
            If sfd.FileName.Length > 0 And Not DialogResult = Windows.Forms.DialogResult.Cancel Then
                Dim XML As New XMLHandler
                XML.Initialise(True, False)

                For Each Ctrl As ClassControl In flp_ClassControls.Controls
                    ' Each control receives the handler and returns it, so entries are added in
                    ' panel order.
                    XML = Ctrl.ToXML(XML)
                Next
                XML.Commit(sfd.FileName)
            End If
        End If
    End Sub
    Private Sub HTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
        If 1 = 1 Then
            Dim typename As String = ""
            Dim extension As String = ""
            Dim sfd As New SaveFileDialog
            sfd.Filter = "Webpage (*.html)|*.html"
            Select Case "HTML"
                Case "HTML"
                    extension = "html"
                    typename = "Web Page (*.html)|*.html"
                Case "PDF"
                    extension = "pdf"
                    typename = "PDF File (*.pdf)|*.pdf"
                Case "Text"
                    extension = "txt"
                    typename = "Text File (*.txt)|*.txt"
            End Select
            ' The filter becomes "Web Page (*.html)|*.html|Webpage (*.html)|*.html", and the first
            ' entry is the default.
            sfd.Filter = typename & "|" & sfd.Filter
            sfd.FileName = Core.CreateValidFileName(Core.GetGlobalStringOfClassControl("General")) & "." & extension

            Dim DialogResult As System.Windows.Forms.DialogResult = sfd.ShowDialog
            If sfd.FileName.Length > 0 And DialogResult = Windows.Forms.DialogResult.OK Then
                Try
                    Select Case "HTML"
                        Case "HTML"

                            ' The StreamWriter below opens in append mode. Deleting the file first
                            ' keeps new output from being added after the old content.
                            If My.Computer.FileSystem.FileExists(sfd.FileName) Then
                                My.Computer.FileSystem.DeleteFile(sfd.FileName)
                            End If
                            ' The template begins as the CSS resource followed by the page
                            ' template, and each control fills in its own part in turn.
                            Dim HTML As String = My.Resources.class_css & My.Resources.classtemplate_html

                            For Each CC As ClassControl In flp_ClassControls.Controls
                                HTML = CC.ToHTML(HTML)
                            Next

                            Dim NewFile As New System.IO.StreamWriter(sfd.FileName, True)
                            NewFile.Write(HTML)
                            NewFile.Close()
                            NewFile = Nothing
                        Case "PDF"

                        Case "Text"

                    End Select


                Catch
                    MsgBox("Operation aborted: an unknown error occured.", MsgBoxStyle.Critical)

                End Try

            End If
        End If
    End Sub
    Private Sub UploadStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadStripMenuItem.Click
        If 1 = 1 Then
            ' Builds both the XML and the HTML forms of the class in the same way as save and
            ' export. It reads the XML text before closing the handler, then shows the upload
            ' window modally.
            Dim UW As New UploadWindow
            Dim XML As New XMLHandler
            XML.Initialise(True, False)
            For Each CC As ClassControl In flp_ClassControls.Controls
                XML = CC.ToXML(XML)
            Next
            Dim HTML As String = My.Resources.class_css & My.Resources.classtemplate_html
            For Each CC As ClassControl In flp_ClassControls.Controls
                HTML = CC.ToHTML(HTML)
            Next
            UW.XML = XML.XML
            UW.HTML = HTML
            XML.Close()

            UW.ShowDialog()
        End If


    End Sub
#End Region
#Region "Form events"

    Private Sub ClassCreator_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps every editor 28 pixels narrower than the panel after a resize, matching the width
        ' set in DoNew.
        For Each cccontrol In flp_ClassControls.Controls
            cccontrol.Width = flp_ClassControls.Width - 28
        Next
        flp_ClassControls.Refresh()

    End Sub
#End Region

End Class
