''' <summary>
''' These tests exercise the Class Creator end to end. FillClass puts a known value into every
''' section and three power cards into two powers sections. The tests then either save the sections
''' as XML and load them back into the editor, or render the class page and look for each value.
''' Power cards are built the way the Power Creator saves a power: PowerXML fills a fresh
''' PowerCreator and takes its XML, and Card wraps that XML with its HTML. ClassCreatorJobTests
''' calls the editor's private mouse handlers through reflection to move cards, and checks the role,
''' key ability and auto-fill rules. The tests that use the shared Core.ClassCreatorWindow start
''' with DoNew, so nothing an earlier test left remains.
''' </summary>
Public Class ClassCreatorTests

    ''' <summary>
    ''' Returns the first section of type T on the editor's section panel, or the first whose ccName
    ''' equals name, as in Section(Of ccPowers)(editor, "Level 1"). First throws when no section
    ''' matches.
    ''' </summary>
    Friend Shared Function Section(Of T As ClassControl)(ByVal editor As ClassCreator, Optional ByVal name As String = Nothing) As T
        Return editor.flp_ClassControls.Controls.OfType(Of T)().First(Function(c) name Is Nothing OrElse c.ccName = name)
    End Function

    ''' <summary>
    ''' A power file's XML as the Power Creator saves it.
    ''' </summary>
    Friend Shared Function PowerXML(ByVal name As String, ByVal usage As String) As String
        ' A new PowerCreator for each call, so no value from an earlier power carries into this
        ' one.
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        PowerCreatorTests.FillPower(editor, name, usage)
        ' Assigning to the function name sets the result before the window is closed.
        PowerXML = editor.GetPowerXML()
        editor.Close()
    End Function

    Friend Shared Function Card(ByVal name As String, ByVal usage As String) As ccPowers_PowerControl
        Dim xml = PowerXML(name, usage)
        ' The card keeps both its rendered HTML and its XML; Usages in ClassCreatorJobTests later
        ' reads the frequency back from that XML.
        Return New ccPowers_PowerControl(Core.PowerXMLToPowerHTML_NoFile(xml), xml)
    End Function

    Private Shared Sub Check(ByVal list As CheckedListBox, ByVal ParamArray items As String())
        For Each item In items
            ' IndexOf gives -1 for a name not in the list, and SetItemChecked then throws, so each
            ' name must match an item exactly.
            list.SetItemChecked(list.Items.IndexOf(item), True)
        Next
    End Sub

    ''' <summary>
    ''' Every section filled, three powers of different frequencies in two powers sections, a feature
    ''' with a sub-feature.
    ''' </summary>
    Private Shared Sub FillClass(ByVal editor As ClassCreator)
        Dim general = Section(Of ccGeneral)(editor)
        general.txt_Name.Text = "Fighter"
        general.txt_Flavour.Text = "Masters of arms"
        general.txt_Description.Text = "Fighters hold the line." & vbCrLf & "They protect their allies."
        Dim role = Section(Of ccRole)(editor)
        role.cb_PrimaryRole.Text = "Defender"
        role.cb_SecondaryRole.Text = "Striker"
        Section(Of ccPowerSource)(editor).cb_PowerSource.Text = "Martial"
        Dim abilities = Section(Of ccKeyAbilities)(editor)
        abilities.cb_PrimaryAbility.Text = "Strength"
        abilities.cb_SecondaryAbility.Text = "Dexterity"
        abilities.cb_TertiaryAbility.Text = "Wisdom"
        Dim proficiencies = Section(Of ccArmourWeaponsImplements)(editor)
        Check(proficiencies.clb_ArmourProficiencies, "Chainmail", "Scale")
        Check(proficiencies.clb_WeaponProficiencies, "Military Melee", "Simple Melee")
        Check(proficiencies.clb_Implements, "Rod")
        ' Only Fortitude is raised, so the page should show "+2 Fortitude" and no other bonus.
        Section(Of ccDefenseBonus)(editor).nup_Fortitude.Value = 2
        Dim health = Section(Of ccHealth)(editor)
        health.nup_HPFirstLevel.Value = 15
        health.nup_HPPerLevel.Value = 6
        health.nup_HealingSurges.Value = 9
        Dim skills = Section(Of ccSkills)(editor)
        Check(skills.clb_AutoSkills, "Athletics")
        Check(skills.clb_TrainedSkills, "Endurance", "Heal", "Intimidate")
        skills.tb_AllowedSkills.Value = 3
        Dim features = Section(Of ccClassFeatures)(editor)
        ' A feature is a tree node whose Tag holds its description, here two lines. A child node
        ' is a sub-feature.
        Dim feature As New TreeNode("Combat Challenge") With {.Tag = "Mark every enemy you attack." & vbCrLf & "Marked enemies take a penalty."}
        feature.Nodes.Add(New TreeNode("Combat Superiority") With {.Tag = "Add your Wisdom modifier."})
        features.tv_Features.Nodes.Add(feature)
        features.tv_Features.Nodes.Add(New TreeNode("Fighter Weapon Talent") With {.Tag = "Choose a weapon style."})
        ' Cleave (At-Will) and Brute Strike (Daily) share Level 1, so the page test can check
        ' their order within one section.
        Section(Of ccPowers)(editor, "Level 1").flp_Powers.Controls.Add(Card("Cleave", "At-Will"))
        Section(Of ccPowers)(editor, "Level 1").flp_Powers.Controls.Add(Card("Brute Strike", "Daily"))
        Section(Of ccPowers)(editor, "Level 3").flp_Powers.Controls.Add(Card("Spinning Sweep", "Encounter"))
    End Sub

    ''' <summary>
    ''' Every value of every section, by section and control name.
    ''' </summary>
    Private Shared Function Values(ByVal editor As ClassCreator) As Dictionary(Of String, String)
        ' Keys are "section name.control name". Only direct children of each section are read, and
        ' controls for which FieldValue gives Nothing are left out.
        Dim all As New Dictionary(Of String, String)
        For Each cc As ClassControl In editor.flp_ClassControls.Controls
            For Each c As Control In cc.Controls
                If FieldValue(c) IsNot Nothing Then all(cc.ccName & "." & c.Name) = FieldValue(c)
            Next
        Next
        Return all
    End Function

    Private Shared Function ClassHTML(ByVal editor As ClassCreator) As String
        ' The page starts as the stylesheet followed by the template. Each section then replaces
        ' its own placeholders in turn, in panel order.
        Dim HTML As String = _4eClassCreator.My.Resources.class_css & _4eClassCreator.My.Resources.classtemplate_html
        For Each CC As ClassControl In editor.flp_ClassControls.Controls
            HTML = CC.ToHTML(HTML)
        Next
        Return HTML
    End Function

    <Fact>
    Public Sub SavedClassLoadsBackIntoANewClass()
        Prepare()
        Dim editor = Core.ClassCreatorWindow
        editor.DoNew()
        FillClass(editor)
        Dim saved = Values(editor)
        Dim file = TempFile(".XML")
        Dim XML As New XMLHandler
        XML.Initialise(True, False)
        ' Each section writes itself into the same handler, which is passed along and returned, in
        ' panel order.
        For Each Ctrl As ClassControl In editor.flp_ClassControls.Controls
            XML = Ctrl.ToXML(XML)
        Next
        XML.Commit(file)

        ' Loads into the same editor, so every value read afterwards must come from the file.
        editor.LoadClassFromFile(file)
        Dim back = Values(editor)
        For Each value In saved
            ' Comparing "key=value" strings makes a failure name the field. A field that
            ' disappeared makes back(value.Key) throw instead.
            Assert.Equal(value.Key & "=" & value.Value, value.Key & "=" & back(value.Key))
        Next
    End Sub

    <Fact>
    Public Sub ClassPageHoldsEverySectionAndItsPowers()
        Prepare()
        Dim editor = Core.ClassCreatorWindow
        editor.DoNew()
        FillClass(editor)
        Dim html = ClassHTML(editor)
        ' Each fragment comes from one section. For example, the three chosen abilities combine as
        ' "Strength and Dexterity, or Wisdom", and the trained skills are joined with "; ".
        For Each value In {"<h1>Fighter</h1>", "Masters of arms", "They protect their allies.", "Defender / Striker", "Martial", "Strength and Dexterity, or Wisdom", "Chainmail; Scale", "Military Melee; Simple Melee", "Rod", "+2 Fortitude", "15", "9", "Athletics", "Endurance; Heal; Intimidate", "COMBAT CHALLENGE", "Combat Superiority", "Level 1 Powers", "Level 3 Powers", "Cleave", "Brute Strike", "Spinning Sweep"}
            Assert.Contains(value, html)
        Next
        ' The powers of a section come grouped by frequency: At-Will, Encounter, then Daily.
        Assert.True(html.IndexOf("Cleave") < html.IndexOf("Brute Strike"))
        ' One summary row a feature, and every bold tag closed, so the page after the list isn't bold.
        Assert.Contains("<table><tr><td>Combat Challenge</td></tr><tr><td>Fighter Weapon Talent</td></tr></table>", html)
        ' Equal counts of opening and closing bold tags mean no bold run is left open.
        Assert.Equal(Text.RegularExpressions.Regex.Matches(html, "<b>").Count, Text.RegularExpressions.Regex.Matches(html, "</b>").Count)
        Assert.Null(Placeholder(Shown(html)))
        ' None of the template's own marks may survive into the shown text.
        For Each mark In {"<NAME />", "<FLAVOUR />", "<DESCRIPTION />", "<!-- ", "<!KEYABILITIES!>", "<DEFENSEBONUS />", "auth-", "#CLASSFEATURE", "ClassPowersHeader", "TITLE2PARSE", "TITLE3PARSE", "TITLE4PARSE", "DATA0", "PARSE2", "#TRAINEDSKILLS#", "#SKILLCOUNT#", "#CLASSSKILLS#"}
            Assert.DoesNotContain(mark, Shown(html))
        Next
        ' A class without features shows the single "-" row and "None".
        Section(Of ccClassFeatures)(editor).tv_Features.Nodes.Clear()
        ' Renders again after clearing the features, to check the empty case.
        html = ClassHTML(editor)
        Assert.Contains("<table><tr><td>-</td></tr></table>", html)
        Assert.Contains("<h2>Class Features</h2>" & vbLf & "None", html)
    End Sub
End Class

Public Class ClassCreatorJobTests
    ''' <summary>
    ''' A single left click at (2,2), inside a control's top-left corner.
    ''' </summary>
    Private Shared ReadOnly Left As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)

    Private Shared Sub Handle(ByVal target As Object, ByVal handler As String)
        ' Calls a private instance handler by name, with the target as sender and the click as
        ' arguments. If the handler is renamed, GetMethod gives Nothing and the call throws.
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {target, Left})
    End Sub

    Private Shared Function Usages(ByVal panel As FlowLayoutPanel) As String
        ' Each card's frequency is read back from its XML, and the frequencies are joined with
        ' commas in panel order.
        Return String.Join(",", panel.Controls.Cast(Of ccPowers_PowerControl).Select(Function(p)
                                                                                          Dim xml As New XMLHandler
                                                                                          xml.LoadXML(p.XML)
                                                                                          Return xml.GetPowerFrequency
                                                                                      End Function))
    End Function

    <Fact>
    Public Sub CardsDraggedOntoASectionSortDailyEncounterAtWill()
        Prepare()
        Dim editor = Core.ClassCreatorWindow
        editor.Show()
        editor.DoNew()
        For Each usage In {"At-Will", "Encounter", "Daily"}
            editor.flp_PowerScraps.Controls.Add(ClassCreatorTests.Card(usage & " Power", usage))
        Next
        Dim level1 = ClassCreatorTests.Section(Of ccPowers)(editor, "Level 1")
        ' Lets the form lay out its controls before the handlers use them.
        Windows.Forms.Application.DoEvents()
        ' Always takes the first loose card: a mouse-down on its grab picks it up, and a
        ' mouse-down on the section drops it. If a drop failed, the loose panel would never empty
        ' and the loop would not end.
        While editor.flp_PowerScraps.Controls.Count > 0
            Handle(editor.flp_PowerScraps.Controls(0), "pn_SideGrab_MouseDown")
            Handle(level1, "flp_Powers_MouseDown")
        End While
        ' The cards were added At-Will, Encounter, Daily, yet the section holds them Daily first.
        ' The class page lists them the other way round.
        Assert.Equal("Daily,Encounter,At-Will", Usages(level1.flp_Powers))
        ' And one back onto the loose powers, scrolled into sight as a user would.
        editor.flp_ClassControls.AutoScrollPosition = New Drawing.Point(0, level1.Top - editor.flp_ClassControls.AutoScrollPosition.Y)
        Windows.Forms.Application.DoEvents()
        ' The first card in the section is now the Daily one, and it is the card moved back.
        Handle(level1.flp_Powers.Controls(0), "pn_SideGrab_MouseDown")
        Handle(editor, "flp_PowersScraps_MouseDown")
        editor.Hide()
        Assert.Equal("Encounter,At-Will", Usages(level1.flp_Powers))
        Assert.Equal("Daily", Usages(editor.flp_PowerScraps))
    End Sub

    <Fact>
    Public Sub RolesAndKeyAbilitiesRefuseOneAlreadyChosen()
        Prepare()
        Dim editor = Core.ClassCreatorWindow
        editor.DoNew()
        Dim role = ClassCreatorTests.Section(Of ccRole)(editor)
        ' The secondary role stays disabled until a primary role is chosen.
        Assert.False(role.cb_SecondaryRole.Enabled)
        role.cb_PrimaryRole.Text = "Leader"
        Assert.True(role.cb_SecondaryRole.Enabled)
        Assert.False(role.cb_TertiaryRole.Enabled)
        role.cb_SecondaryRole.Text = "Leader"
        ' Choosing the primary role again as secondary resets the box to "Sub-Role", and the
        ' tertiary box stays disabled.
        Assert.Equal("Sub-Role", role.cb_SecondaryRole.Text)
        Assert.False(role.cb_TertiaryRole.Enabled)
        ' With no secondary role, the placeholder becomes the primary role alone.
        Assert.Equal("Leader", role.ToHTML("<!-- Role -->"))
        Dim abilities = ClassCreatorTests.Section(Of ccKeyAbilities)(editor)
        abilities.cb_PrimaryAbility.Text = "Wisdom"
        abilities.cb_SecondaryAbility.Text = "Wisdom"
        ' A key ability already taken resets the secondary box to "None".
        Assert.Equal("None", abilities.cb_SecondaryAbility.Text)
        Assert.False(abilities.cb_TertiaryAbility.Enabled)
        abilities.cb_SecondaryAbility.Text = "Charisma"
        Assert.Equal("Wisdom or Charisma", Shown(abilities.ToHTML("<!KEYABILITIES!>")))
    End Sub

    <Fact>
    Public Sub AutoFillTakesTheHitPointsOfTheClassName()
        Prepare()
        Dim editor = Core.ClassCreatorWindow
        editor.Show()
        editor.DoNew()
        Dim health = ClassCreatorTests.Section(Of ccHealth)(editor)
        ClassCreatorTests.Section(Of ccGeneral)(editor).txt_Name.Text = "Paladin"
        health.btn_AutoFill.PerformClick()
        ' NumericUpDown.Value is Decimal, hence the D suffixes.
        Assert.Equal({15D, 6D, 9D}, {health.nup_HPFirstLevel.Value, health.nup_HPPerLevel.Value, health.nup_HealingSurges.Value})
        ClassCreatorTests.Section(Of ccGeneral)(editor).txt_Name.Text = "Warlord"
        health.nup_HPFirstLevel.Value = 12
        health.btn_AutoFill.PerformClick()
        editor.Hide()
        ' A second AutoFill, after the name became Warlord and the first-level hit points were set
        ' to 12 by hand, must leave the 12.
        Assert.Equal(12D, health.nup_HPFirstLevel.Value)
    End Sub

    <Fact>
    Public Sub AFileThatIsNoPowerGivesNoCard()
        Prepare()
        Dim file = TempFile(".xml")
        IO.File.WriteAllText(file, "<notes>Not a power</notes>")
        Assert.Null(Core.PowerXMLToPowerHTML(file))
        IO.File.WriteAllText(file, "no XML at all")
        ' Neither a foreign XML root nor text that isn't XML may throw; both give Nothing.
        Assert.Null(Core.PowerXMLToPowerHTML(file))
    End Sub
End Class
