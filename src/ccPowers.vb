''' <summary>
''' Edits and renders one named section of character powers as a flow panel of ccPowers_PowerControl
''' cards, each holding one power's XML. Cards arrive from saved data in FromXML or from a drop
''' while Core.ClassCreatorWindow's drag timer runs. ToXML writes the cards back in panel order, and
''' ToHTML groups them by frequency into the ClassPowersTemplate resource. Each card renders its
''' power into a WebBrowser and sizes itself from a timer once the page body exists. Its side grab
''' starts a drag whose Tag carries the card's HTML and XML, and this panel's MouseDown reads that
''' Tag, adds a new card and ends the drag.
''' </summary>
Public Class ccPowers

    Public Sub New()
        MyBase.New()
        ' ccName picks the saved section in FromXML and ToXML, the level rule in
        ' GeneratePowerList, the title prefix in ToHTML and the anchor tag that ToHTML replaces;
        ' "Class Powers" is the special case in each.
        Me.ccName = "Class Powers"

        AlwaysShow = True
    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' Each pass moves matching cards to index 0, so the pass that runs last ends first: Daily
    ''' cards come before Encounter cards, which come before At-Will cards. Cards with any other
    ''' frequency are never moved and fall behind all three groups.
    ''' </summary>
    Private Sub SortPowers()
        ' With Debug set, cards stay in the order they were added.
        If Debug = True Then
            Exit Sub
        End If

        For Each Power As ccPowers_PowerControl In flp_Powers.Controls
            Dim xml As New XMLHandler
            xml.LoadXML(Power.XML)
            Select Case xml.GetPowerFrequency
                Case "At-Will"
                    flp_Powers.Controls.SetChildIndex(Power, 0)
            End Select
        Next

        For Each Power As ccPowers_PowerControl In flp_Powers.Controls
            Dim xml As New XMLHandler
            xml.LoadXML(Power.XML)
            Select Case xml.GetPowerFrequency
                Case "Encounter"
                    flp_Powers.Controls.SetChildIndex(Power, 0)
            End Select

        Next

        For Each Power As ccPowers_PowerControl In flp_Powers.Controls
            Dim xml As New XMLHandler
            xml.LoadXML(Power.XML)
            Select Case xml.GetPowerFrequency
                Case "Daily"
                    flp_Powers.Controls.SetChildIndex(Power, 0)
            End Select
        Next

    End Sub

#End Region

#Region " Inherited Methods "

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)

        ' Each stored power XML string becomes a card whose label is the HTML rendered with the
        ' False flag, as the edit path also does.
        For Each power In XMLBuilder.GetPowerControlArrayData(Me.ccName)
            Dim powerName As String = Core.PowerXMLToPowerHTML_NoFile(power, False)
            Dim PowerPanel As New ccPowers_PowerControl(powerName, power)
            Me.flp_Powers.Controls.Add(PowerPanel)
        Next


        ' ToggleActive runs only when at least one power was loaded, so an empty section keeps its
        ' current state.
        If Me.flp_Powers.Controls.Count > 0 Then
            ToggleActive()
        End If
    End Sub

    ''' <summary>
    ''' Returns one HTML block holding every card whose frequency equals PowerFrequency, or "" when
    ''' none match, which lets ToHTML drop that frequency's whole box.
    ''' </summary>
    Private Function GeneratePowerList(ByVal PowerFrequency As String, ByVal Level As String) As String

        If Level = "Class Powers" Then
            ' This fix breaks up the powers at character level
            Level = "PowerList"
        Else
            ' Any other ccName must hold at least one space, because the second space-separated
            ' word becomes the level; a name "A B C" gives "B".
            Level = Split(Level, " ")(1)
        End If

        ' Start the Power Section
        Dim temp As String = "<div class=""container"" >"
        temp += vbCrLf

        Dim cnt As Integer = 0
        Dim returnString As Boolean = False

        For Each power In Me.flp_Powers.Controls
            Dim xml As New XMLHandler
            xml.LoadXML(power.XML)

            Dim frequency As String = xml.GetPowerFrequency

            ' These setters act on a fresh handler loaded from the card's string, so the card's
            ' stored XML keeps its own class name and level.
            xml.SetPowerClassName(Core.GetGlobalStringOfClassControl("General"))
            xml.SetPowerLevel(Level)

            If frequency = PowerFrequency Then

                temp += "<div class="""">"

                temp = temp & Core.PowerXMLToPowerHTML_NoFile(xml.XML, True)
                temp += "</div>"

                cnt += 1
                returnString = True

                ' cnt counts matches in pairs and appends "</tr>" after every second one; with
                ' three matches cnt runs 1, 2 (then "</tr>" and reset to 0), 1.
                If cnt = 2 Then
                    cnt = 0
                    temp += "</tr>"
                End If
            End If
        Next

        ' An odd match count leaves cnt at 1, which adds the closing table tags before the outer
        ' div is closed.
        If cnt <> 0 Then
            ' Complete and close the characteristics table, if necessary
            temp += "</table></td>" + vbCrLf

        End If

        If returnString = False Then
            Return ""
        End If

        temp += "</div>"

        Return temp
    End Function


    ''' <summary>
    ''' All three boxes come from the same powerbox resource and fill its placeholders.
    ''' </summary>
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        'We are going to start with the 3 templates
        Dim ClassPowersTemplate As String
        ' Each frequency gets its own copy of the same powerbox resource, so each carries the same
        ' placeholders.
        Dim powerboxtemplate_AtWill As String
        Dim powerboxtemplate_Encounter As String
        Dim powerboxtemplate_Daily As String
        Dim uniqueName As String

        ' With Debug set the page comes back unchanged and no template is loaded.
        If Debug = True Then
            Return tHTML
        Else

            'Load up the Class template
            ClassPowersTemplate = My.Resources.ClassPowersTemplate

            'Load up the individual parts
            powerboxtemplate_AtWill = My.Resources.powerboxtemplate
            powerboxtemplate_Encounter = My.Resources.powerboxtemplate
            powerboxtemplate_Daily = My.Resources.powerboxtemplate

            Dim AtWillPowers As String = ""
            Dim EncounterPowers As String = ""
            Dim DailyPowers As String = ""

            ' ccName is passed as the level argument, so GeneratePowerList applies its level rule
            ' to the section name.
            AtWillPowers = GeneratePowerList("At-Will", ccName)
            EncounterPowers = GeneratePowerList("Encounter", ccName)
            DailyPowers = GeneratePowerList("Daily", ccName)

            'Fill in the Data sections
            If AtWillPowers.Length = 0 Then
                ' An empty list blanks the whole box, so the DATA0 replace below does nothing and
                ' the At-Will title placeholder is later replaced with "".
                powerboxtemplate_AtWill = ""
            End If
            powerboxtemplate_AtWill = powerboxtemplate_AtWill.Replace("DATA0", AtWillPowers)

            If EncounterPowers.Length = 0 Then
                powerboxtemplate_Encounter = ""
            End If
            powerboxtemplate_Encounter = powerboxtemplate_Encounter.Replace("DATA0", EncounterPowers)

            If DailyPowers.Length = 0 Then
                powerboxtemplate_Daily = ""
            End If
            powerboxtemplate_Daily = powerboxtemplate_Daily.Replace("DATA0", DailyPowers)

            ' uniqueName fills PARSE2 in each box: "" for "Class Powers", otherwise ccName plus a
            ' space, so a section "X Y" gives "X Y ".
            uniqueName = ""

            ' If the name is 'Class Powers' leave the uniquename blank.
            ' Otherwise, make the uniquename the ccName (which may be different to accomodate Paragon/Epic powers)
            If ccName = "Class Powers" Then
                uniqueName = ""
            Else
                uniqueName = ccName + " "
            End If
        End If

        ' Evaluate whether the powers cell should be empty
        If powerboxtemplate_AtWill.Length = 0 Then

            ' If the cell is empty, insert 'back-off' text
            powerboxtemplate_AtWill = powerboxtemplate_AtWill.Replace("PARSE2BACKOFF", "")
            ' With no At-Will powers the class template's At-Will slot is removed entirely.
            ClassPowersTemplate = ClassPowersTemplate.Replace("ATWILLPOWERTITLE2PARSE", "")
        Else
            ' If the cell is full, insert the classcontrol and powerbox
            powerboxtemplate_AtWill = powerboxtemplate_AtWill.Replace("PARSE2", uniqueName)
            ClassPowersTemplate = ClassPowersTemplate.Replace("ATWILLPOWERTITLE2PARSE", powerboxtemplate_AtWill)
        End If

        ' Repeat the process for Encounter and Daily
        If ccName = "Class Powers" Then
            ' Recomputed with the same result as before; the Encounter and Daily boxes reuse the
            ' PARSE2 placeholder because they come from the same resource.
            uniqueName = ""
        Else
            uniqueName = ccName + " "
        End If

        If powerboxtemplate_Encounter.Length = 0 Then
            powerboxtemplate_Encounter = powerboxtemplate_Encounter.Replace("PARSE3BACKOFF", "")
            ClassPowersTemplate = ClassPowersTemplate.Replace("ENCOUNTERPOWERTITLE3PARSE", "")
        Else
            ' Only PARSE2 is filled; the box's DATA0 was already replaced with the Encounter list.
            powerboxtemplate_Encounter = powerboxtemplate_Encounter.Replace("PARSE2", uniqueName)
            ClassPowersTemplate = ClassPowersTemplate.Replace("ENCOUNTERPOWERTITLE3PARSE", powerboxtemplate_Encounter)
        End If

        ' Repeat the process for Encounter and Daily
        If ccName = "Class Powers" Then
            uniqueName = ""
        Else
            uniqueName = ccName + " "
        End If

        If powerboxtemplate_Daily.Length = 0 Then
            ' The Daily slot is removed when no Daily powers matched, just as for the other two
            ' frequencies.
            powerboxtemplate_Daily = powerboxtemplate_Daily.Replace("PARSE4BACKOFF", "")
            ClassPowersTemplate = ClassPowersTemplate.Replace("DAILYPOWERTITLE4PARSE", "")
        Else
            powerboxtemplate_Daily = powerboxtemplate_Daily.Replace("PARSE2", uniqueName)
            ClassPowersTemplate = ClassPowersTemplate.Replace("DAILYPOWERTITLE4PARSE", powerboxtemplate_Daily)
        End If

        ' Strip off any 0 level powers
        ClassPowersTemplate = ClassPowersTemplate.Replace("colspan=""6"" style=""width:100%""", "")

        ' The anchor is the header div whose DataControlName is ccName without spaces, so "Class
        ' Powers" matches "ClassPowers"; if tHTML lacks this exact tag, the page comes back
        ' unchanged.
        Dim replaceString As String = "<div class=""ClassPowersHeader Tier0Powers ActivePane"" DataControlName=""" + ccName.Replace(" ", "") + """>"

        tHTML = tHTML.Replace(replaceString, ClassPowersTemplate)

        Return tHTML

    End Function

    ''' <summary>
    ''' Opens a section named ccName, adds each card's current XML in panel order (the order
    ''' SortPowers leaves), commits the section and returns the same builder so callers can chain
    ''' sections.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        For Each Power As ccPowers_PowerControl In Me.flp_Powers.Controls
            XMLBuilder.AddPowerControlData(Power.XML)
        Next
        XMLBuilder.CommitClassControl()

        Return XMLBuilder

    End Function

#End Region

#Region " Drag and Drop functions "

    ''' <summary>
    ''' A press on this panel while the window's drag timer runs counts as a drop; otherwise the
    ''' press is ignored.
    ''' </summary>
    Private Sub flp_Powers_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flp_Powers.MouseDown
        If Core.ClassCreatorWindow.DragTimer.Enabled Then

            ' This panel has been selected for a drop. Pull out the control information
            ' Which is held in the Tag property of the panel
            Dim PowerName As String = Core.ClassCreatorWindow.DragPanel.Tag(0)
            ' Tag was set by the card's grab handler as a two-element array: index 0 the rendered
            ' HTML, index 1 the power XML.
            Dim PowerXML As String = Core.ClassCreatorWindow.DragPanel.Tag(1)

            ' Create the new power field with the text from the panel
            Dim PowerPanel As New ccPowers_PowerControl(PowerName, PowerXML)
            Me.flp_Powers.Controls.Add(PowerPanel)

            ' Cancel the drag
            Core.ClassCreatorWindow.DragDeactivate()

            ' The drop adds the card at the end, so sorting runs afterwards to place it within its
            ' frequency group.
            SortPowers()

        End If
    End Sub

#End Region

End Class

#Region " Powers CC "
''' <summary>
''' A card for one power: the XML string is what gets saved, edited and exported, and the browser
''' shows its rendered HTML.
''' </summary>
Public Class ccPowers_PowerControl
    Inherits Panel

    Private WithEvents wb_Power As WebBrowser
    Private WithEvents pn_SideGrab As Panel

    ''' <summary>
    ''' Polls every 100 ms after each DocumentText assignment until the page body exists, then sizes
    ''' the card to the page width.
    ''' </summary>
    Private WithEvents wb_Timer As Timer
    ''' <summary>
    ''' Tracks whether the card shows its full page height or the 36-pixel strip.
    ''' </summary>
    Private IsExpanded As Boolean
    Private _XML As String


    Private PowerMenuStrip As ContextMenuStrip
    Private ExpandMenu As ToolStripMenuItem

    ''' <summary>
    ''' A collapsed card: the power's page beside a grab that drags it (left button) and opens its
    ''' menu (right button).
    ''' </summary>
    Public Sub New(ByVal html As String, ByVal xml As String)
        wb_Power = New WebBrowser
        pn_SideGrab = New Panel
        wb_Timer = New Timer
        PowerMenuStrip = New ContextMenuStrip
        ' Kept as a field so ToggleExpand can switch its text between Expand and Collapse.
        ExpandMenu = New ToolStripMenuItem("Expand", Nothing, AddressOf ExpandMenuOption_Click)

        PowerMenuStrip.Items.Add("Extract", Nothing, AddressOf ExtractMenuOption_Click)
        PowerMenuStrip.Items.Add("Edit", Nothing, AddressOf EditMenuOption_Click)
        PowerMenuStrip.Items.Add(ExpandMenu)
        PowerMenuStrip.Items.Add("Delete", Nothing, AddressOf DeleteMenuOption_Click)

        pn_SideGrab.Dock = DockStyle.Left
        pn_SideGrab.Width = 16
        pn_SideGrab.BackColor = Color.SteelBlue
        pn_SideGrab.Cursor = Cursors.SizeAll
        pn_SideGrab.ContextMenuStrip = PowerMenuStrip

        wb_Power.Dock = DockStyle.Fill
        wb_Power.ScrollBarsEnabled = False
        wb_Power.IsWebBrowserContextMenuEnabled = False
        wb_Power.WebBrowserShortcutsEnabled = False

        Me.BorderStyle = BorderStyle.FixedSingle
        ' 36 pixels is the collapsed height that wbTick, ToggleExpand and the drag image also use.
        Me.Height = 36
        Me.Controls.Add(wb_Power)
        Me.Controls.Add(pn_SideGrab)

        wb_Timer.Interval = 100
        ' Setting DocumentText starts the sizing timer, so the card resizes once the page loads.
        Me.XML = xml
        Me.DocumentText = html
    End Sub

    Public Property DocumentText() As String
        Get
            Return wb_Power.DocumentText
        End Get
        Set(ByVal Value As String)
            wb_Power.DocumentText = Value
            ' Assigning wb_Power.DocumentText directly, as EditMenuOption_Click does, skips this
            ' timer start and leaves the width unchanged.
            wb_Timer.Start()
        End Set
    End Property

    Public Property XML() As String
        Get
            Return Me._XML
        End Get
        Set(ByVal Value As String)
            Me._XML = Value
        End Set
    End Property

#Region " Menu Events "

    Private Sub ExtractMenuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Debug = True Then
            Exit Sub
        End If

        Dim xml As New XMLHandler
        xml.LoadXML(Me._XML)

        ' Create a temporary variable so we can get data
        Dim temp As New TextBox
        temp.Name = "lbl_Name"
        ' The TextBox exists only to be handed to GetDataStringForControl so the power's Name
        ' value can be read back.
        Dim powerName As String = xml.GetDataStringForControl("Name", temp)

        ' Check to make sure a power name is available
        If powerName IsNot Nothing Then
            Dim sfd_Export As New SaveFileDialog

            If powerName.Length = 0 Then
                ' An empty name becomes "Unnamed Power", so the suggested file is that name made
                ' valid, lowercased, with ".power" added.
                powerName = "Unnamed Power"
            End If
            sfd_Export.FileName = Core.CreateValidFileName(powerName).ToLower + ".power"
            sfd_Export.Filter = "4thEditionPower (*.power)|*.Power|" + _
                                "Enhanced Keywords (*.rkw)|*.rkw|" + _
                                "Enhanced KeywordsPP (*.rkwpp)|*.rkwpp|" + _
                                "Power XML (*.xml)|*.xml"
            Dim sfdresult = sfd_Export.ShowDialog()

            ' The same power XML is written whichever filter is chosen; a cancelled dialog or
            ' empty file name saves nothing.
            If sfd_Export.FileName.Length > 0 And sfdresult <> Windows.Forms.DialogResult.Cancel Then
                xml.Commit(sfd_Export.FileName)
            End If
            sfd_Export.Dispose()
        End If
        xml.Close()

    End Sub

    Private Sub EditMenuOption_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim cc As New PowerCreator
        cc.UseEditPowerMenu()
        cc.LoadPowerFromXML(Me._XML)

        cc.ShowDialog()

        ' Changes are kept only when the editor is still Enabled after its dialog closes.
        If cc.Enabled Then
            If Me.IsExpanded Then
                ' Collapsing first returns the card to 36 pixels before the page is replaced,
                ' since the expanded height came from the old page.
                Me.ToggleExpand()
            End If
            Me._XML = cc.GetPowerXML()
            Me.wb_Power.DocumentText = Core.PowerXMLToPowerHTML_NoFile(Me._XML, False)
        End If
        cc.Dispose()
    End Sub

    Private Sub ExpandMenuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ToggleExpand()
    End Sub

    Private Sub DeleteMenuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case MessageBox.Show("Are you sure you want to delete this power?", "Delete Power", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Case DialogResult.Yes
                ' Once removed from the flow panel, the power is no longer written by
                ' ccPowers.ToXML.
                Me.Parent.Controls.Remove(Me)
                Me.Dispose()
        End Select
    End Sub

#End Region

    Private Sub wbTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wb_Timer.Tick

        ' Document.Body is Nothing until the page has loaded, so the timer keeps ticking until
        ' then.
        If Not wb_Power.Document.Body Is Nothing Then
            Dim sr As Rectangle = wb_Power.Document.Body.ScrollRectangle
            ' The card width is the page's scroll width plus 26; a page 300 wide gives a card 326
            ' wide.
            Me.Width = sr.Width + 26
            Me.Height = 36

            wb_Timer.Stop()
        End If

    End Sub



    Private Sub ToggleExpand()
        If Me.IsExpanded Then
            Me.IsExpanded = False

            Me.Height = 36
            Me.ExpandMenu.Text = "Expand"

        Else
            Me.IsExpanded = True

            ' Needs a loaded document; the expanded height is the page's scroll height minus 8, so
            ' a body 200 high gives 192.
            Dim sr As Rectangle = wb_Power.Document.Body.ScrollRectangle

            Me.Height = sr.Height - 8
            Me.Width = sr.Width + 26

            Me.ExpandMenu.Text = "Collapse"
        End If


    End Sub


#Region " Drag and Drop functions "

    Private Sub pn_SideGrab_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pn_SideGrab.MouseDown
        If Not Debug Then
            ' The right button opens the grab's menu instead, and a left press starts a drag only
            ' while no drag is running.
            If e.Button <> Windows.Forms.MouseButtons.Right Then
                If e.Button = Windows.Forms.MouseButtons.Left And Core.ClassCreatorWindow.DragTimer.Enabled = False Then
                    ' Create a new temporary panel
                    Dim DragPanel As New PictureBox

                    DragPanel.Width = Me.Width
                    DragPanel.Padding = New Padding(0, 0, 0, 0)
                    DragPanel.Height = 36
                    DragPanel.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                    DragPanel.BackgroundImage = New Bitmap(Me.Width, Me.Height)
                    Dim sourceImage As New Bitmap(Me.Width, Me.Height)
                    DragPanel.BackColor = Color.Green

                    ' ccPowers.flp_Powers_MouseDown reads index 0 as the power's HTML and index 1
                    ' as its XML.
                    DragPanel.Tag = New String(1) {Me.wb_Power.DocumentText, Me._XML}

                    Dim g As Graphics = Graphics.FromImage(sourceImage)
                    ' Copies the card's on-screen pixels, found from its location in its parent,
                    ' into a bitmap of the card's size.
                    g.CopyFromScreen(Me.Parent.PointToScreen(Me.Location), New Point(0, 0), Me.Size, CopyPixelOperation.SourceCopy)
                    g.Dispose()
                    ' The blank bitmap created above is disposed and replaced by the captured
                    ' image.
                    DragPanel.BackgroundImage.Dispose()
                    DragPanel.BackgroundImage = sourceImage

                    ' Hands the image panel and this card to the window, whose drag timer then
                    ' marks a drag as running until a drop calls DragDeactivate.
                    Core.ClassCreatorWindow.DragActivate(DragPanel, Me)
                End If
            End If
        End If
    End Sub

#End Region


End Class
#End Region
