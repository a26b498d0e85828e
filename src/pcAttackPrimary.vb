''' <summary>
''' Builds one attack entry for a power: which ability is rolled against which defense, modifiers,
''' how many creatures, target text, hit, miss, effect and sustain text, and four name/effect pairs
''' of class-modifier strings. ToText sets TextOutput and calls ToHTML, and ToHTML clears it when
''' done, so one flag switches a single render between the HTML and text templates. ToHTML fills the
''' type, subtype and sustain placeholders and puts the whole block from ProcessAttackText into
''' [target]. ToPowerCardHTML renders twice, inserting the AttackStore line that ProcessAttackText
''' leaves behind. ToXML and FromXML persist the controls and the modifier strings under matching
''' names.
''' </summary>
Public Class pcAttackPrimary
    Inherits PowerControl

    ''' <summary>
    ''' Fills the [alternate] placeholder of the sustain box.
    ''' </summary>
    Private Alternate As String
    ''' <summary>
    ''' Set by ProcessAttackText to the roll line, or to a fixed sentence when no roll is made.
    ''' ToPowerCardHTML puts it into [attacktype3] and then clears it. A primary attack of type
    ''' Other leaves it unchanged.
    ''' </summary>
    Private AttackStore As String
    ''' <summary>
    ''' True for one render only. While it is set, the text templates and vbNewLine dividers replace
    ''' the HTML ones.
    ''' </summary>
    Private TextOutput As Boolean
    ''' <summary>
    ''' Recomputed on every render: "&lt;br&gt;" in ToHTML, "&lt;BR&gt;" in ProcessAttackText, or
    ''' vbNewLine for text output.
    ''' </summary>
    Private DefaultDivider As String
    ''' <summary>
    ''' Name and effect strings for the Hit, Miss, Effect and Sustain boxes. They are edited through
    ''' btn_ClassModifier_Click and are saved by ToXML under HitName, HitEffect and similar names.
    ''' </summary>
    Friend ClassModifierHit_Name, ClassModifierHit_Effect, ClassModifierMiss_Name, ClassModifierMiss_Effect, ClassModifierEffect_Name, ClassModifierEffect_Effect, ClassModifierSustain_Name, ClassModifierSustain_Effect As String

    Public Sub New()
        MyBase.New()
        ' ToXML and FromXML keep the type, range and sustain fields only under this name.
        Me.pcName = "Attack"
        Me.AlwaysShow = True
        ' Modifier combos get the strings "-5" through "5". The range combo gets "Personal"
        ' followed by "1" through "20".
        cb_Attack.Items.AddRange(New Object() {"Strength", "Constitution", "Dexterity", "Intelligence", "Wisdom", "Charisma"})
        cb_Defense.Items.AddRange(New Object() {"AC", "Fortitude", "Reflex", "Will"})
        For i As Integer = -5 To 5
            cb_AttackModifier.Items.Add(CStr(i))
            cb_DefenseModifier.Items.Add(CStr(i))
        Next
        cb_AttackType.Items.AddRange(New Object() {"Strike", "Move", "Push", "Pull", "Area Burst", "Other"})
        cb_AttackRange.Items.Add("Personal")
        For i As Integer = 1 To 20
            cb_AttackRange.Items.Add(CStr(i))
        Next
        cb_SustainAction.Items.AddRange(New Object() {"None", "Minor", "Move", "Standard"})
        cb_Attack.SelectedIndex = 0
        cb_Defense.SelectedIndex = 0
        cb_AttackModifier.Text = "0"
        cb_DefenseModifier.Text = "0"
        ' Selecting the first type raises cb_AttackType_SelectedIndexChanged, which fills the
        ' Strike subtypes and enables the range box.
        cb_AttackType.SelectedIndex = 0
        ' Index 1 is "1", because index 0 is "Personal".
        cb_AttackRange.SelectedIndex = 1
        cb_SustainAction.SelectedIndex = 0
        ' No class modifier until one is set.
        ClassModifierHit_Name = ""
        ClassModifierHit_Effect = ""
        ClassModifierMiss_Name = ""
        ClassModifierMiss_Effect = ""
        ClassModifierEffect_Name = ""
        ClassModifierEffect_Effect = ""
        ClassModifierSustain_Name = ""
        ClassModifierSustain_Effect = ""
    End Sub

    Private Sub tb_Attacks_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Attacks.Scroll
        lbl_Attacks.Text = tb_Attacks.Value
        ' A per-target roll only means something with more than one creature, so the box is off at
        ' a value of 1.
        If tb_Attacks.Value = 1 Then
            cb_PerTarget.Enabled = False
        Else
            cb_PerTarget.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Greys out every roll-related control when the entry is not an attack. Target, effect and
    ''' sustain controls stay usable. FromXML calls this after loading so the enabled state matches
    ''' the loaded checkbox.
    ''' </summary>
    Private Sub DoCheck_NotAnAttack()
        Dim state As Boolean = Not cb_NotAnAttack.Checked
        lbl_AttackRoll.Enabled = state
        cb_Attack.Enabled = state
        lbl_AttackModifier.Enabled = state
        cb_AttackModifier.Enabled = state
        lbl_Defense.Enabled = state
        cb_Defense.Enabled = state
        lbl_DefenseModifier.Enabled = state
        cb_DefenseModifier.Enabled = state
        ' At one attack the per-target box stays disabled whatever the checkbox says, matching
        ' tb_Attacks_Scroll.
        If tb_Attacks.Value = 1 Then
            cb_PerTarget.Enabled = False
        Else
            cb_PerTarget.Enabled = state
        End If
        lbl_HitDetails.Enabled = state
        txt_HitDetails.Enabled = state
        btn_HitHelper.Enabled = state
        lbl_Miss.Enabled = state
        txt_Miss.Enabled = state

    End Sub
    Private Sub cb_NotAnAttack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NotAnAttack.CheckedChanged
        DoCheck_NotAnAttack()

    End Sub

    Private Sub btn_HitHelper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HitHelper.Click
        Dim tHitHelper As New HitHelper
        tHitHelper.ShowDialog()
        ' An empty HitText keeps the current hit details instead of clearing them.
        If tHitHelper.HitText.Length > 0 Then
            txt_HitDetails.Text = tHitHelper.HitText
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its text has been read.
        tHitHelper.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the subtype list for the chosen type. The range box is enabled only for Strike,
    ''' Move, Pull and Area Burst; Push and Other leave it disabled.
    ''' </summary>
    Private Sub cb_AttackType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_AttackType.SelectedIndexChanged
        While cb_AttackSubtype.Items.Count > 0
            cb_AttackSubtype.Items.RemoveAt(0)
        End While
        cb_AttackSubtype.Enabled = True
        cb_AttackRange.Enabled = False

        Select Case cb_AttackType.Text
            Case "Other"
                cb_AttackSubtype.Enabled = False
                cb_AttackRange.Enabled = False
            Case "Strike"
                cb_AttackRange.Enabled = True
                cb_AttackSubtype.Items.Add("Melee")
                cb_AttackSubtype.Items.Add("Reach")
                cb_AttackSubtype.Items.Add("Ranged")

            Case "Move"
                cb_AttackRange.Enabled = True
                cb_AttackSubtype.Items.Add("Jump")
                cb_AttackSubtype.Items.Add("Movement")

            Case "Push"
                cb_AttackSubtype.Items.Add("Move")

            Case "Pull"
                cb_AttackRange.Enabled = True
                cb_AttackSubtype.Items.Add("Shift")
                cb_AttackSubtype.Items.Add("Jump")

            Case "Area Burst"
                cb_AttackRange.Enabled = True
                Dim i As Integer
                ' Area Burst yields 40 subtypes, "Burst 1" to "Burst 20" followed by "Wall 1" to
                ' "Wall 20", so index 0 selects "Burst 1".
                For i = 1 To 20
                    cb_AttackSubtype.Items.Add("Burst " & i)
                Next
                For i = 1 To 20
                    cb_AttackSubtype.Items.Add("Wall " & i)
                Next

        End Select
        ' Every enabled type above adds at least one subtype, so index 0 exists. Other disables
        ' the box and gets no selection.
        If cb_AttackSubtype.Enabled Then
            cb_AttackSubtype.SelectedIndex = 0
        End If

    End Sub
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        'this step basically copies the attack type to the output.
        'this is the easiest part, actually! :D
        tHTML = tHTML.Replace("[attacktype]", cb_AttackType.Text)

        'this is the most complicated part of this process.
        Dim subtype As String = ""

        ' This divider only fills [divider] in the outer template. ProcessAttackText sets its own
        ' value afterwards.
        DefaultDivider = "<br>"
        If TextOutput Then DefaultDivider = vbNewLine

        Select Case cb_AttackType.Text
            Case "Other"
                subtype = ""
            ' Example: Strike, Melee, range "5" gives "melee 5". A Personal range drops the number
            ' for Strike and Area Burst and gives "self" for Move. tarea starts with a space, so
            ' it is trimmed before the comparison.
            Case "Area Burst", "Strike", "Move"
                'basically, the output is subtype + [range]
                Dim tarea As String = " " & cb_AttackRange.Text
                If tarea.Trim = "Personal" Then
                    If cb_AttackType.Text = "Move" Then
                        tarea = " self"
                    Else
                        tarea = ""
                    End If
                End If
                subtype = cb_AttackSubtype.Text.ToLower & tarea
            Case "Push"
                subtype = cb_AttackSubtype.Text.ToLower
            ' Example: Pull, Shift, range "3" gives "shift up to 3 squares".
            Case "Pull"
                'output is [subtype] + the appropriate range
                Dim trange As String = cb_AttackRange.Text
                If trange.Trim = "Personal" Then
                    trange = "Self"
                End If
                subtype = cb_AttackSubtype.Text.ToLower & " up to " & trange & " squares"

        End Select
        ' Other, and any type text not listed above, leaves the subtype empty.
        tHTML = tHTML.Replace("[attacksubtype]", subtype)
        'so far so good.

        'next, we need to insert the appropriate divider.
        tHTML = tHTML.Replace("[divider]", DefaultDivider)

        'this bit is really rather simple, as is the target attack.
        tHTML = tHTML.Replace("[target]", ProcessAttackText("").Trim)

        'this one is just as simple
        Dim tSustainBox As String = My.Resources.boxtemplate_html
        ' [target] above receives the whole primary attack block (target, roll, hit, miss, effect)
        ' from ProcessAttackText with an empty title. That call also refreshes AttackStore.
        If TextOutput Then tSustainBox = My.Resources.textboxtemplate
        Dim tEffect As String = CRtoBR(txt_SustainEffect.Text)
        Dim tAction As String = cb_SustainAction.Text & " Action"

        ' CRtoBR is applied to the sustain modifier strings as it is to the other boxes.
        Dim tClassModifier As String = CRtoBR(ClassModifierSustain_Effect)
        Dim tClassModifierName As String = CRtoBR(ClassModifierSustain_Name) & ": "
        Dim tClassModifierDivider As String = "<br>"
        ' The same drop rule is used in the hit, miss and effect boxes. When the rule triggers,
        ' the divider, name and effect placeholders all become empty together, so no stray "<br>"
        ' or ": " is left behind.
        If tClassModifier.Length = 0 Or tClassModifierName.Length = 0 Then
            tClassModifierDivider = ""
            tClassModifier = ""
            tClassModifierName = ""
        End If
        ' A "None" sustain action removes the whole box, including any typed sustain effect.
        If cb_SustainAction.Text = "None" Then
            tSustainBox = ""
        Else

            tSustainBox = tSustainBox.Replace("[alternate]", Alternate)
            tSustainBox = tSustainBox.Replace("[name]", tAction)
            tSustainBox = tSustainBox.Replace("[effect]", tEffect)

            tSustainBox = tSustainBox.Replace("[classmodifierdivider]", tClassModifierDivider)
            tSustainBox = tSustainBox.Replace("[classmodifiername]", tClassModifierName)
            tSustainBox = tSustainBox.Replace("[classmodifier]", tClassModifier)

        End If
        tHTML = tHTML.Replace("[sustain]", tSustainBox)
        'so finally, we get to seeing if we want to provide an extra carriage return/cleaning up.
        TextOutput = False
        ' TextOutput was cleared just above, so the next render is HTML unless ToText sets the
        ' flag again. TrimStart removes leading whitespace left by the template.
        Return tHTML.TrimStart()

    End Function
    ''' <summary>
    ''' A non-empty WhichAttack marks a secondary attack. Its title prefixes the Target and Attack
    ''' labels, "Secondary" fills [primary], and the target and roll lines are kept even for Other
    ''' or Burst.
    ''' </summary>
    Public Function ProcessAttackText(Optional ByVal WhichAttack As String = "") As String
        'WhichAttack puts the proper title of the attack as spelled out.
        'usually != 0 indicates that the system is using this version as
        'either the FIRST attack, or as the SECOND attack.

        'so begin the complicated part:  How to present an attack?
        'there're so many variations...

        'first, establish the primary/secondary text
        Dim tAttack As String = My.Resources.attacktemplate_html
        If TextOutput Then tAttack = My.Resources.textattacktemplate
        DefaultDivider = "<BR>"
        If TextOutput Then DefaultDivider = vbNewLine
        ' Example: WhichAttack "Secondary" makes the target label "Secondary: Target: ".
        If WhichAttack.Length > 0 Then
            WhichAttack &= ": "
            tAttack = tAttack.Replace("[primary]", "Secondary")
        Else
            tAttack = tAttack.Replace("[primary]", "")
        End If

        'now, we get to deal with the target.
        Dim tTarget As String = ""
        Dim sTarget As String = WhichAttack & "Target: "
        Dim dTarget As String = ""
        ' A primary attack of type Other, or with a subtype containing "Burst", loses the target
        ' label, text and divider all at once.
        If (cb_AttackType.Text = "Other" Or cb_AttackSubtype.Text.Contains("Burst")) And WhichAttack.Length = 0 Then
            'things that aren't an attack get no target.
            sTarget = ""
        Else
            tTarget = txt_Target.Text
            dTarget = DefaultDivider
        End If
        tAttack = tAttack.Replace("[target:text]", sTarget)
        tAttack = tAttack.Replace("[target]", tTarget)
        tAttack = tAttack.Replace("[target:divider]", dTarget)


        'now, we move on to attacks.
        Dim tAttackRoll As String = ""

        Dim aAttackMod As String = ""
        Dim aDefenseMod As String = ""

        Dim numAttacks As String = ""
        Dim tAttacks As String = WhichAttack & "Attack: "
        ' A primary attack of type Other gets no roll line, and AttackStore is not touched.
        If cb_AttackType.Text = "Other" And WhichAttack.Length = 0 Then 'this and the above statement are distinct
            tAttacks = ""
        Else
            ' The combo text is compared against numbers here. "0" adds nothing, "2" becomes
            ' "(+2)" and "-2" becomes "(-2)".
            Select Case cb_AttackModifier.Text
                Case "0"
                Case Is < 0
                    aAttackMod = "(" & cb_AttackModifier.Text & ")"

                Case Is > 0
                    aAttackMod = "(+" & cb_AttackModifier.Text & ")"
            End Select

            ' A negative defense modifier loses its sign through Substring(1) and is written with
            ' a spaced minus. For example, "-2" becomes " - 2" and "3" becomes " + 3".
            Select Case cb_DefenseModifier.Text
                Case "0"
                Case Is < 0
                    aDefenseMod = " - " & cb_DefenseModifier.Text.Substring(1)

                Case Is > 0
                    aDefenseMod = " + " & cb_DefenseModifier.Text
            End Select
            ' Only values 1 to 10 have wording. Any other value leaves numAttacks empty.
            Select Case tb_Attacks.Value
                Case 1
                    numAttacks = ""
                Case 2
                    numAttacks = " vs. Two Creatures"
                Case 3
                    numAttacks = " vs. Three Creatures"
                Case 4
                    numAttacks = " vs. Four Creatures"
                Case 5
                    numAttacks = " vs. Five Creatures"
                Case 6
                    numAttacks = " vs. Six Creatures"
                Case 7
                    numAttacks = " vs. Seven Creatures"
                Case 8
                    numAttacks = " vs. Eight Creatures"
                Case 9
                    numAttacks = " vs. Nine Creatures"
                Case 10
                    numAttacks = " vs. Ten Creatures"
            End Select
            If tb_Attacks.Value > 1 And cb_PerTarget.Checked Then
                numAttacks &= " (Separate Rolls)"
            End If

            ' Example: "Strength", modifier "2", "AC", two targets with separate rolls gives
            ' "Strength(+2)", three tabs, then "AC vs. Two Creatures (Separate Rolls)".
            tAttackRoll = cb_Attack.Text & aAttackMod & vbTab & vbTab & vbTab & cb_Defense.Text & aDefenseMod & numAttacks
            ' Even when no roll is made, AttackStore still gets a sentence for the power card.
            If cb_NotAnAttack.Checked Then
                AttackStore = "Attack does not invoke an attack roll."
            Else
                AttackStore = tAttackRoll
            End If
        End If


        ' The label and roll are cleared here, not skipped, so the placeholders below are still
        ' replaced and the template keeps no raw tags.
        If cb_NotAnAttack.Checked Then
            tAttacks = ""
            tAttackRoll = ""
        End If

        'finally, we get to a stage where we can aggregate the roll to the output text.
        tAttack = tAttack.Replace("[attackroll:text]", tAttacks)
        tAttack = tAttack.Replace("[attackroll]", tAttackRoll)


        'now to deal with hit.
        Dim sHit As String = "Hit: "
        ' A secondary attack's label becomes "Hit: Secondary ".
        If WhichAttack.Length > 0 Then
            sHit &= "Secondary "
        End If
        Dim tHit As String = CRtoBR(txt_HitDetails.Text)
        Dim dHit As String = "<br>"
        Dim tClassModifier As String = CRtoBR(ClassModifierHit_Effect)
        Dim tClassModifierName As String = CRtoBR(ClassModifierHit_Name) & ": "
        Dim tClassModifierDivider As String = "<br>"
        ' The check comes after ": " has been appended to the name, so the name's length is at
        ' least two here.
        If tClassModifier.Length = 0 Or tClassModifierName.Length = 0 Then
            tClassModifierDivider = ""
            tClassModifier = ""
            tClassModifierName = ""
        End If

        Dim tHitBox As String = My.Resources.boxtemplate_html
        If TextOutput Then tHitBox = My.Resources.textboxtemplate

        ' The hit box disappears when the hit text is empty or the entry is not an attack.
        If tHit.Length = 0 Or cb_NotAnAttack.Checked Then
            tHitBox = ""
        Else
            tHitBox = tHitBox.Replace("[name]", sHit)
            tHitBox = tHitBox.Replace("[divider]", dHit)
            tHitBox = tHitBox.Replace("[effect]", tHit)
            tHitBox = tHitBox.Replace("[classmodifierdivider]", tClassModifierDivider)
            tHitBox = tHitBox.Replace("[classmodifiername]", tClassModifierName)
            tHitBox = tHitBox.Replace("[classmodifier]", tClassModifier)

        End If
        tAttack = tAttack.Replace("[hit]", tHitBox)

        'now, handle miss
        sHit = "Miss: "

        If WhichAttack.Length > 0 Then
            sHit &= "Secondary"
        End If
        tHit = CRtoBR(txt_Miss.Text)
        ' The miss box, and later the effect box, use ":" as their [divider] instead of "<br>".
        dHit = ":"
        tClassModifier = CRtoBR(ClassModifierMiss_Effect)
        tClassModifierName = CRtoBR(ClassModifierMiss_Name) & ": "

        tClassModifierDivider = "<br>"
        If tClassModifier.Length = 0 Or tClassModifierName.Length = 0 Then
            tClassModifierDivider = ""
            tClassModifier = ""
            tClassModifierName = ""
        End If
        Dim tMissBox As String = My.Resources.boxtemplate_html
        If TextOutput Then tMissBox = My.Resources.textboxtemplate
        ' The miss box follows the same rule as the hit box. Whether it ends up empty also decides
        ' the effect label below.
        If tHit.Length = 0 Or cb_NotAnAttack.Checked Then
            tMissBox = ""
        Else
            tMissBox = tMissBox.Replace("[name]", sHit)
            tMissBox = tMissBox.Replace("[divider]", dHit)
            tMissBox = tMissBox.Replace("[effect]", tHit)
            tMissBox = tMissBox.Replace("[classmodifierdivider]", tClassModifierDivider)
            tMissBox = tMissBox.Replace("[classmodifiername]", tClassModifierName)
            tMissBox = tMissBox.Replace("[classmodifier]", tClassModifier)
        End If
        tAttack = tAttack.Replace("[miss]", tMissBox)

        'now, handle effect.
        tHit = CRtoBR(txt_Effect.Text)

        tClassModifier = CRtoBR(ClassModifierEffect_Effect)
        tClassModifierName = CRtoBR(ClassModifierEffect_Name) & ": "

        tClassModifierDivider = "<br>"
        If tClassModifier.Length = 0 Or tClassModifierName.Length = 0 Then
            tClassModifierDivider = ""
            tClassModifier = ""
            tClassModifierName = ""
        End If
        Dim tEffectBox As String = My.Resources.boxtemplate_html
        If TextOutput Then tEffectBox = My.Resources.textboxtemplate

        ' An attack with no miss box labels its effect "If Attack Hits: ". A miss box, or a
        ' non-attack, gives "Effect: ".
        If tMissBox.Length = 0 And Not cb_NotAnAttack.Checked Then
            sHit = "If Attack Hits: "
        Else
            sHit = "Effect: "
        End If
        If WhichAttack.Length > 0 Then
            sHit &= "Secondary"
        End If

        ' The effect box is kept even when the entry is not an attack. Only empty effect text
        ' removes it.
        If tHit.Length = 0 Then
            tEffectBox = ""
        Else
            tEffectBox = tEffectBox.Replace("[name]", sHit)
            tEffectBox = tEffectBox.Replace("[divider]", dHit)
            tEffectBox = tEffectBox.Replace("[effect]", tHit)
            tEffectBox = tEffectBox.Replace("[classmodifierdivider]", tClassModifierDivider)
            tEffectBox = tEffectBox.Replace("[classmodifiername]", tClassModifierName)
            tEffectBox = tEffectBox.Replace("[classmodifier]", tClassModifier)

        End If
        tAttack = tAttack.Replace("[effect]", tEffectBox)
        Return tAttack.TrimStart

    End Function
    ''' <summary>
    ''' Sets the flag that ToHTML reads and then clears, so text output is a single ToHTML pass with
    ''' text templates.
    ''' </summary>
    Public Overrides Function ToText(ByVal tString As String) As String
        TextOutput = True
        Return ToHTML(tString)

    End Function
    ''' <summary>
    ''' Hides type, subtype, range, auto-target and sustain controls, then packs the remaining
    ''' target and effect fields upward.
    ''' </summary>
    Public Sub ConfigureNonPrimary()
        lbl_AttackType.Hide()
        cb_AttackType.Hide()
        lbl_AttackSubType.Hide()
        cb_AttackSubtype.Hide()
        lbl_AttackRange.Hide()
        cb_AttackRange.Hide()
        btn_AutoTarget.Hide()
        txt_Target.Width = txt_Effect.Width

        lbl_SustainAction.Hide()
        cb_SustainAction.Hide()
        lbl_SustainEffect.Hide()
        txt_SustainEffect.Hide()
        ' The effect fields take the target fields' old positions before the target fields move.
        ' Reversing these steps would put both pairs in the same spot.
        lbl_Effect.Location = lbl_Target.Location
        txt_Effect.Location = txt_Target.Location

        ' txt_Target has not moved yet, so this lines the button up with the effect box's new top.
        btn_ClassModifierEffect.Top = txt_Target.Top

        lbl_Target.Location = lbl_AttackType.Location
        txt_Target.Location = cb_AttackType.Location

        ' Shrinks the control to end 12 pixels below the effect box.
        Me.Height = txt_Effect.Bottom + 12

    End Sub

    ''' <summary>
    ''' Writes a suggested target phrase into txt_Target from the type, subtype, attack count and
    ''' not-an-attack box. Example: one attack with subtype "Wall 3" gives "One creature", which
    ''' becomes "Each creature in the Wall (One creature)".
    ''' </summary>
    Private Sub btn_AutoTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoTarget.Click
        Dim tTarget As String = ""
        ' Other and any Burst subtype get an empty target, the same exclusion ProcessAttackText
        ' uses.
        If (cb_AttackType.Text = "Other" Or cb_AttackSubtype.Text.Contains("Burst")) Then
            'things that aren't an attack get no target.
            tTarget = ""
        Else
            If cb_NotAnAttack.Checked Then
                ' One attack, or a subtype containing "Area" or "Close", gets the singular
                ' wording.
                If tb_Attacks.Value = 1 Or cb_AttackSubtype.Text.Contains("Area") Or cb_AttackSubtype.Text.Contains("Close") Then
                    tTarget &= "Creature in the area"
                Else
                    tTarget &= "All creatures in the area"
                End If
            Else
                If tb_Attacks.Value = 1 Or cb_AttackSubtype.Text.Contains("Area") Or cb_AttackSubtype.Text.Contains("Close") Then
                    tTarget &= "One creature"
                Else
                    tTarget &= "Up to " & ConvertToTextNumber(tb_Attacks.Value) & " creatures"
                End If
            End If

            If cb_AttackSubtype.Text.Contains("Burst") Then
                tTarget = "Each creature in the Burst (" & tTarget & ")"
            ElseIf cb_AttackSubtype.Text.Contains("Wall") Then
                tTarget = "Each creature in the Wall (" & tTarget & ")"
            ElseIf cb_NotAnAttack.Checked Then
                tTarget = ConvertToTextNumber(tb_Attacks.Value) & " creature " & tTarget
            Else
                tTarget = ConvertToTextNumber(tb_Attacks.Value) & " target " & tTarget
            End If

            ' Only non-attacks get a "Target:" or "Targets:" prefix, and their phrase is
            ' lowercased first.
            If cb_NotAnAttack.Checked Then
                If tb_Attacks.Value = 1 And (cb_AttackType.Text.Contains("Strike") Or cb_AttackType.Text.Contains("Area") Or cb_AttackType.Text.Contains("Push")) Then
                    tTarget = "Target: " & tTarget.ToLower
                Else
                    tTarget = "Targets: " & tTarget.ToLower
                End If
            End If
        End If
        txt_Target.Text = tTarget

    End Sub

    ''' <summary>
    ''' Spells out 0 to 10 with a capital letter. Any other number yields an empty string, which
    ''' leaves a gap in the target phrase.
    ''' </summary>
    Private Function ConvertToTextNumber(ByVal num As Integer) As String
        Select Case num
            Case 0
                Return "Zero"
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case 10
                Return "Ten"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' The builder takes controls, so two scratch TextBoxes are renamed and refilled to carry each
    ''' modifier string under a fixed name such as HitName. The entry starts with pcName. FromXML
    ''' reads the same names back.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        Dim tTB As New TextBox
        Dim t2TB As New TextBox
        XMLBuilder.AddPowerControl(pcName)
        XMLBuilder.AddControlDataChecked(cb_NotAnAttack)
        XMLBuilder.AddControlDataString(cb_Attack)
        XMLBuilder.AddControlDataString(cb_AttackModifier)
        XMLBuilder.AddControlDataString(cb_Defense)
        XMLBuilder.AddControlDataString(cb_DefenseModifier)
        XMLBuilder.AddControlDataString(txt_HitDetails)
        tTB.Name = "HitName"
        tTB.Text = ClassModifierHit_Name
        XMLBuilder.AddControlDataString(tTB)

        t2TB.Name = "HitEffect"
        t2TB.Text = ClassModifierHit_Effect
        XMLBuilder.AddControlDataString(t2TB)

        XMLBuilder.AddControlDataString(txt_Miss)
        tTB.Name = "MissName"
        tTB.Text = ClassModifierMiss_Name
        XMLBuilder.AddControlDataString(tTB)

        t2TB.Name = "MissEffect"
        t2TB.Text = ClassModifierMiss_Effect
        XMLBuilder.AddControlDataString(t2TB)

        XMLBuilder.AddControlDataValue(tb_Attacks)
        XMLBuilder.AddControlDataChecked(cb_PerTarget)
        XMLBuilder.AddControlDataString(txt_Target)
        XMLBuilder.AddControlDataString(txt_Effect)
        tTB.Name = "EffectName"
        tTB.Text = ClassModifierEffect_Name
        XMLBuilder.AddControlDataString(tTB)
        t2TB.Name = "EffectEffect"
        t2TB.Text = ClassModifierEffect_Effect
        XMLBuilder.AddControlDataString(t2TB)
        ' Only an entry named "Attack" stores type, subtype, range and sustain. Other names store
        ' an isDisabled flag instead.
        If pcName = "Attack" Then
            XMLBuilder.AddControlDataString(cb_AttackType)
            XMLBuilder.AddControlDataString(cb_AttackSubtype)
            XMLBuilder.AddControlDataString(cb_AttackRange)
            XMLBuilder.AddControlDataString(cb_SustainAction)
            XMLBuilder.AddControlDataString(txt_SustainEffect)
            tTB.Name = "SustainName"
            tTB.Text = ClassModifierSustain_Name
            XMLBuilder.AddControlDataString(tTB)
            t2TB.Name = "SustainEffect"
            t2TB.Text = ClassModifierSustain_Effect
            XMLBuilder.AddControlDataString(t2TB)

            XMLBuilder.CommitPowerControl()

        Else
            ' A Button is used only to carry the name "isDisabled" and the Me.isDisabled value as
            ' text.
            Dim isDisabled As New Button
            isDisabled.Name = "isDisabled"
            isDisabled.Text = Me.isDisabled
            XMLBuilder.AddControlDataString(isDisabled)
        End If

        Return XMLBuilder

    End Function

    ''' <summary>
    ''' The first pass renders and sets AttackStore, which then fills [attacktype3]. The second pass
    ''' renders the result again, in HTML, because the first pass cleared TextOutput.
    ''' </summary>
    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        tHTML = ToHTML(tHTML)
        tHTML = tHTML.Replace("[attacktype3]", AttackStore)
        ' Cleared so a later call cannot reuse a stale roll line.
        AttackStore = ""
        Return ToHTML(tHTML)

    End Function
    ''' <summary>
    ''' Reads each value back by the control or scratch name ToXML wrote, under pcName. Strings are
    ''' converted implicitly where the target property is a number or Boolean.
    ''' </summary>
    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        Dim tTB As New TextBox
        Dim t2TB As New TextBox
        cb_Attack.Text = XMLBuilder.GetDataStringForControl(pcName, cb_Attack)
        cb_AttackModifier.Text = XMLBuilder.GetDataStringForControl(pcName, cb_AttackModifier)
        cb_Defense.Text = XMLBuilder.GetDataStringForControl(pcName, cb_Defense)
        cb_DefenseModifier.Text = XMLBuilder.GetDataStringForControl(pcName, cb_DefenseModifier)
        txt_HitDetails.Text = XMLBuilder.GetDataStringForControl(pcName, txt_HitDetails)
        tTB.Name = "HitName"
        tTB.Text = XMLBuilder.GetDataStringForControl(pcName, tTB)
        ClassModifierHit_Name = tTB.Text
        t2TB.Name = "HitEffect"
        t2TB.Text = XMLBuilder.GetDataStringForControl(pcName, t2TB)
        ClassModifierHit_Effect = t2TB.Text


        txt_Miss.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Miss)
        tTB.Name = "MissName"
        tTB.Text = XMLBuilder.GetDataStringForControl(pcName, tTB)
        ClassModifierMiss_Name = tTB.Text
        t2TB.Name = "MissEffect"
        t2TB.Text = XMLBuilder.GetDataStringForControl(pcName, t2TB)
        ClassModifierMiss_Effect = t2TB.Text

        tb_Attacks.Value = XMLBuilder.GetDataStringForControl(pcName, tb_Attacks)
        ' Setting Value in code does not raise the TrackBar's Scroll event, so the label is
        ' updated here.
        lbl_Attacks.Text = tb_Attacks.Value
        cb_PerTarget.Checked = XMLBuilder.GetDataStringForControl(pcName, cb_PerTarget)
        txt_Target.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Target)
        txt_Effect.Text = XMLBuilder.GetDataStringForControl(pcName, txt_Effect)
        tTB.Name = "EffectName"
        tTB.Text = XMLBuilder.GetDataStringForControl(pcName, tTB)
        ClassModifierEffect_Name = tTB.Text
        t2TB.Name = "EffectEffect"
        t2TB.Text = XMLBuilder.GetDataStringForControl(pcName, t2TB)
        ClassModifierEffect_Effect = t2TB.Text

        ' DoCheck_NotAnAttack runs at the end anyway, so the enabled states are correct even if
        ' setting this value raises no CheckedChanged.
        cb_NotAnAttack.Checked = XMLBuilder.GetDataStringForControl(pcName, cb_NotAnAttack)

        If pcName = "Attack" Then
            ' Setting the type text can raise SelectedIndexChanged, which rebuilds the subtype
            ' list. The subtype must therefore be set after the type.
            cb_AttackType.Text = XMLBuilder.GetDataStringForControl(pcName, cb_AttackType)
            cb_AttackSubtype.Text = XMLBuilder.GetDataStringForControl(pcName, cb_AttackSubtype)
            cb_AttackRange.Text = XMLBuilder.GetDataStringForControl(pcName, cb_AttackRange)
            cb_SustainAction.Text = XMLBuilder.GetDataStringForControl(pcName, cb_SustainAction)
            txt_SustainEffect.Text = XMLBuilder.GetDataStringForControl(pcName, txt_SustainEffect)
            tTB.Name = "SustainName"
            tTB.Text = XMLBuilder.GetDataStringForControl(pcName, tTB)
            ClassModifierSustain_Name = tTB.Text
            t2TB.Name = "SustainEffect"
            t2TB.Text = XMLBuilder.GetDataStringForControl(pcName, t2TB)
            ClassModifierSustain_Effect = t2TB.Text

        Else
            Dim isDisabled As New Button
            isDisabled.Name = "isDisabled"
            ' "True" turns the registered control's state off. "False" turns it on and, when the
            ' control sits on a form, also calls ToggleActive and ToggleEnable. Any other text, or
            ' an empty one, changes nothing.
            Dim tIsDisabled As String = XMLBuilder.GetDataStringForControl(pcName, isDisabled)
            If tIsDisabled.Length > 0 Then
                If tIsDisabled = "True" Then
                    GetRegisteredPowerControl(pcName).SetState = False
                ElseIf tIsDisabled = "False" Then
                    GetRegisteredPowerControl(pcName).SetState = True
                End If
                'note that treatment is slightly different here...
                If Me.ParentForm IsNot Nothing Then
                    If tIsDisabled = "False" Then
                        Me.ToggleActive()
                        Me.ToggleEnable()
                    End If
                End If

            End If
        End If

        DoCheck_NotAnAttack()

    End Sub

    ''' <summary>
    ''' A single handler serves all four modifier buttons. It copies the selected pair into the
    ''' dialog and writes the edited values back unless the dialog was cancelled.
    ''' </summary>
    Private Sub btn_ClassModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClassModifierEffect.Click, btn_ClassModifierHit.Click, btn_ClassModifierMiss.Click, btn_ClassModifierSustain.Click
        Dim tCMH As New ClassModifierHelper
        ' The button's name ends in "Hit", "Miss", "Effect" or "Sustain", as its designer Tag does,
        ' and picks which name/effect pair the dialog edits. The Tag itself can't serve: disabling
        ' the panel keeps each control's Enabled state there.
        tCMH.WhichModifier = sender.Name.Substring("btn_ClassModifier".Length)
        ' Example: sender "btn_ClassModifierMiss" yields "Miss", which selects the Miss pair here
        ' and again when storing.
        Select Case tCMH.WhichModifier
            Case "Hit"
                tCMH.ModifierData_Name = ClassModifierHit_Name
                tCMH.ModifierData_Effect = ClassModifierHit_Effect
            Case "Miss"
                tCMH.ModifierData_Name = ClassModifierMiss_Name
                tCMH.ModifierData_Effect = ClassModifierMiss_Effect
            Case "Effect"
                tCMH.ModifierData_Name = ClassModifierEffect_Name
                tCMH.ModifierData_Effect = ClassModifierEffect_Effect
            Case "Sustain"
                tCMH.ModifierData_Name = ClassModifierSustain_Name
                tCMH.ModifierData_Effect = ClassModifierSustain_Effect
        End Select

        tCMH.ShowDialog()
        ' A cancelled dialog leaves the stored pair untouched.
        If Not tCMH.Cancelled Then
            Dim tName As String = tCMH.ModifierData_Name
            Dim tEffect As String = tCMH.ModifierData_Effect

            Select Case tCMH.WhichModifier
                Case "Hit"
                    ClassModifierHit_Name = tName
                    ClassModifierHit_Effect = tEffect
                Case "Miss"
                    ClassModifierMiss_Name = tName
                    ClassModifierMiss_Effect = tEffect
                Case "Effect"
                    ClassModifierEffect_Name = tName
                    ClassModifierEffect_Effect = tEffect
                Case "Sustain"
                    ClassModifierSustain_Name = tName
                    ClassModifierSustain_Effect = tEffect
            End Select
        End If
        ' Disposed by hand, because ShowDialog does not dispose the form when it closes.
        tCMH.Dispose()

    End Sub
End Class
