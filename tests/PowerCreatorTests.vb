Imports System.Reflection

Public Class PowerCreatorTests

    ''' <summary>
    ''' Returns the first panel of type T in the editor's flow, so each panel type is expected once.
    ''' First throws InvalidOperationException when the flow holds no such panel, which is why every
    ''' test calls DoNew before asking for one.
    ''' </summary>
    Private Shared Function Panel(Of T As PowerControl)(ByVal editor As PowerCreator) As T
        Return editor.flp_PowerControls.Controls.OfType(Of T)().First()
    End Function

    ''' <summary>
    ''' Fills every panel: two attacks, keywords, a trigger action, prerequisites, a special and a
    ''' multi-line hit text and sustain effect.
    ''' </summary>
    Friend Shared Sub FillPower(ByVal editor As PowerCreator, ByVal name As String, ByVal usage As String)
        Dim general = Panel(Of pcGeneral)(editor)
        general.lbl_Name.Text = name
        general.lbl_HoverName.Text = "Wizard Attack 1"
        general.lbl_Usage.Text = usage
        general.txt_ClassName.Text = "Wizard"
        general.txt_Level.Text = "1"
        Dim keywords = Panel(Of pcKeywords)(editor)
        ' IndexOf gives -1 for an item missing from the list, and SetItemChecked then throws
        ' ArgumentOutOfRangeException, so each named item must already be in the list before the
        ' power is filled.
        keywords.clb_PowerSources.SetItemChecked(keywords.clb_PowerSources.Items.IndexOf("Arcane"), True)
        keywords.clb_DamageTypes.SetItemChecked(keywords.clb_DamageTypes.Items.IndexOf("Fire"), True)
        keywords.clb_Accessories.SetItemChecked(keywords.clb_Accessories.Items.IndexOf("Implement"), True)
        Dim action = Panel(Of pcAction)(editor)
        action.cb_Action.Text = "Immediate Reaction (Trigger)"
        action.txt_Trigger.Text = "An enemy moves adjacent to you"
        Dim prereq = Panel(Of pcPreReqSpec)(editor)
        prereq.txt_Prerequisite.Text = "Trained in Arcana"
        prereq.txt_Requirement.Text = "Wielding a wand"
        prereq.txt_Special.Text = "Usable twice per encounter"
        Dim attack = Panel(Of pcAttackPrimary)(editor)
        attack.cb_AttackType.Text = "Area Burst"
        attack.cb_AttackSubtype.Text = "Burst 2"
        attack.cb_AttackRange.Text = "10"
        attack.cb_Attack.Text = "Intelligence"
        attack.cb_AttackModifier.Text = "2"
        attack.cb_Defense.Text = "Reflex"
        attack.tb_Attacks.Value = 3
        attack.cb_PerTarget.Checked = True
        attack.txt_Target.Text = "Each creature in the burst"
        ' The hit text is joined with CRLF and the miss text with LF, so one save covers both
        ' line-ending forms. Fields folds CRLF to LF, so both compare equal after loading.
        attack.txt_HitDetails.Text = "2d6 + Intelligence modifier fire damage." & vbCrLf & "The target is dazed."
        ' A line typed in Mono's text box ends in a bare LF.
        attack.txt_Miss.Text = "Half damage." & vbLf & "The target is slowed."
        attack.txt_Effect.Text = "The burst creates a zone of fire."
        attack.cb_SustainAction.Text = "Minor"
        attack.txt_SustainEffect.Text = "The zone persists." & vbLf & "It moves with you."
        attack.ClassModifierHit_Name = "Staff of Fire"
        attack.ClassModifierHit_Effect = "Add 1d6 fire damage."
        Dim secondary = Panel(Of pcAttackSecondary)(editor)
        ' ToggleEnable flips the state rather than setting it, so it runs only when the panel is
        ' disabled; an unconditional call could leave the secondary attack switched off.
        If secondary.isDisabled Then secondary.ToggleEnable()
        secondary.cb_Attack.Text = "Intelligence"
        secondary.cb_AttackModifier.Text = "-2"
        secondary.cb_Defense.Text = "Fortitude"
        secondary.cb_DefenseModifier.Text = "-1"
        secondary.txt_Target.Text = "The same target"
        secondary.txt_HitDetails.Text = "The target is knocked prone."
    End Sub

    ''' <summary>
    ''' Every field of every panel, by panel and control name.
    ''' </summary>
    Private Shared Function Fields(ByVal editor As PowerCreator) As Dictionary(Of String, String)
        ' Keys take the form "pcName.ControlName", for example "Secondary Attack.isDisabled". Only
        ' direct children of each panel are read, and a repeated key keeps the last value written.
        Dim all As New Dictionary(Of String, String)
        For Each pc As PowerControl In editor.flp_PowerControls.Controls
            For Each c As Control In pc.Controls
                ' A loaded line break is a CRLF, whichever way it was typed.
                If FieldValue(c) IsNot Nothing Then all(pc.pcName & "." & c.Name) = FieldValue(c).Replace(vbCrLf, vbLf)
            Next
            ' The enabled state is recorded on its own because a disabled panel can still hold
            ' field values, and the load has to restore that state too.
            all(pc.pcName & ".isDisabled") = pc.isDisabled.ToString
            ' ClassModifierHit_Name is a property with no control behind it, so FieldValue never
            ' sees it and it is added by hand.
            If TypeOf pc Is pcAttackPrimary Then all(pc.pcName & ".HitName") = CType(pc, pcAttackPrimary).ClassModifierHit_Name
        Next
        Return all
    End Function

    Private Shared Function Preview(ByVal editor As PowerCreator) As String
        ' Invokes the private timer handler through reflection so the preview is rebuilt at once
        ' instead of on the next tick. If the handler is renamed, GetMethod returns Nothing and
        ' this line throws NullReferenceException.
        GetType(PowerCreator).GetMethod("timer_CheckHTML_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(editor, {Nothing, EventArgs.Empty})
        Return editor.wb_PowerHTML.DocumentText
    End Function

    <Fact>
    Public Sub SavedPowerLoadsBackIntoNewPanels()
        Prepare()
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        FillPower(editor, "Fire Burst", "Encounter")
        Dim saved = Fields(editor)
        Dim before = Preview(editor)
        ' The power goes through a real file on disk, so the check covers the written XML and not
        ' just in-memory state.
        Dim file = TempFile(".ptp")
        IO.File.WriteAllText(file, editor.GetPowerXML())
        editor.Close()

        Dim loaded As New PowerCreator
        loaded.Show()
        ' DoNew creates the panels that LoadPowerFromFile fills, so it must come first.
        loaded.DoNew()
        loaded.LoadPowerFromFile(file)
        Dim back = Fields(loaded)
        ' Identical previews show that the loaded panels render exactly what the saved ones did,
        ' including line breaks.
        Assert.Equal(before, Preview(loaded))
        loaded.Close()
        For Each field In saved
            ' Key and value are joined so that a failed assertion names the field. back(field.Key)
            ' throws KeyNotFoundException if the loaded editor lacks that panel or control.
            Assert.Equal(field.Key & "=" & field.Value, field.Key & "=" & back(field.Key))
        Next
        Assert.Equal("False", back("Secondary Attack.isDisabled"))
    End Sub

    <Fact>
    Public Sub PreviewHoldsTheValuesAndNoPlaceholder()
        Prepare()
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        FillPower(editor, "Fire Burst", "Encounter")
        Dim html = Preview(editor)
        editor.Close()
        ' These strings check formatting as well as content. Both line-ending forms become "<br
        ' />", and modifiers appear as "Intelligence(+2)", "Intelligence(-2)" and "Fortitude - 1".
        For Each value In {"Fire Burst", "Arcane; Fire; Implement", "Immediate Reaction (Trigger)", "Trained in Arcana", "Usable twice per encounter", "fire damage.<br />The target is dazed.", "Intelligence(+2)", "Intelligence(-2)", "Fortitude - 1", "Staff of Fire", "The target is knocked prone.", "The zone persists.<br />It moves with you."}
            Assert.Contains(value, html)
        Next
        ' Comments are stripped first, so a placeholder inside an HTML comment is not reported
        ' here. The next line then checks separately that no "<!-- PR_" marker remains.
        Assert.Null(Placeholder(Shown(html)))
        Assert.DoesNotContain("<!-- PR_", html)
    End Sub

    <Fact>
    Public Sub PanelsSwitchTheirFieldsAsTheCodeSays()
        Prepare()
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        Dim action = Panel(Of pcAction)(editor)
        ' The trigger box stays off after DoNew and only opens once a trigger action is chosen.
        Assert.False(action.txt_Trigger.Enabled)
        action.cb_Action.Text = "Opportunity Action (Trigger)"
        Assert.True(action.txt_Trigger.Enabled)
        Dim attack = Panel(Of pcAttackPrimary)(editor)
        attack.cb_AttackType.Text = "Pull"
        ' Assert.Equal compares the two sequences in order, so both the subtype list and its order
        ' are fixed by the attack type.
        Assert.Equal({"Shift", "Jump"}, attack.cb_AttackSubtype.Items.Cast(Of String))
        attack.cb_AttackType.Text = "Other"
        Assert.False(attack.cb_AttackSubtype.Enabled)
        ' Marking the power as not an attack turns off the hit and defense fields.
        attack.cb_NotAnAttack.Checked = True
        Assert.False(attack.txt_HitDetails.Enabled)
        Assert.False(attack.cb_Defense.Enabled)
        ' A disabled attack leaves the preview; enabled, it shows.
        Dim tertiary = Panel(Of pcAttackTertiary)(editor)
        tertiary.txt_HitDetails.Text = "Tertiary hit"
        ' After DoNew the tertiary attack starts disabled, and typing into it does not enable it.
        Assert.True(tertiary.isDisabled)
        Assert.DoesNotContain("Tertiary hit", Preview(editor))
        tertiary.ToggleEnable()
        Assert.Contains("Tertiary hit", Preview(editor))
        editor.Close()
    End Sub

    <Fact>
    Public Sub ClassModifierOfAnAttackThatWasDisabledShowsInItsBox()
        Prepare()
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        Dim secondary = Panel(Of pcAttackSecondary)(editor)
        secondary.ToggleEnable()
        secondary.txt_Miss.Text = "Half damage."
        ' The dialog is modal: a timer answers it as a user would.
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    ' OpenForms is copied with ToList because clicking OK closes
                                    ' the helper and would change the collection during
                                    ' enumeration. The timer stops only once a helper is found, so
                                    ' until then it keeps polling.
                                    For Each helper In Windows.Forms.Application.OpenForms.OfType(Of ClassModifierHelper)().ToList()
                                        answer.Stop()
                                        helper.txt_Name.Text = "Iron Grip"
                                        helper.txt_Effect.Text = "Push 1 square."
                                        helper.btn_OK.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        ' PerformClick does not return until the modal helper has been answered and closed.
        secondary.btn_ClassModifierMiss.PerformClick()
        Dim html = Preview(editor)
        editor.Close()
        Assert.Contains("<i>Iron Grip: </i>Push 1 square.", html)
    End Sub

    <Fact>
    Public Sub InlineCSSPutsTheStylesInPlaceOfTheClasses()
        Prepare()
        Dim editor As New PowerCreator
        editor.Show()
        editor.DoNew()
        FillPower(editor, "Fire Burst", "Encounter")
        ' The embedded stylesheet path is swapped for the inline one before HTMLHandler is built.
        ' GetInlineCSSHTML then writes each class's rules into a style attribute.
        Dim page = New HTMLHandler(Preview(editor).Replace(PowerHTMLCSSEmbeddedPath, PowerHTMLCSSInlinePath)).GetInlineCSSHTML()
        editor.Close()
        Assert.DoesNotContain("class=", page)
        ' The result starts with a tag and has no closing body, so it is a fragment rather than a
        ' whole page.
        Assert.StartsWith("<", page)
        Assert.DoesNotContain("</body>", page)
        ' A header with two classes takes the rules of both.
        Assert.Contains("style=""color: white; padding: 3px 6px; background-color: #4D4D4F;background-color: #961334;""", page)
    End Sub
End Class
