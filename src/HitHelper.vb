''' <summary>
''' A dialog that builds a damage description for a hit, from either a weapon multiplier on a slider
''' or a count of dice of one chosen size, with an optional ability modifier. Load fills the die and
''' modifier lists, and the two radio buttons enable only the inputs of the chosen mode. OK writes
''' the result to HitText and closes the form, while Cancel empties HitText and closes, so callers
''' read HitText after the dialog has closed.
''' </summary>
Public Class HitHelper
    Public HitText As String = ""

    Private Sub tb_WeaponDamage_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_WeaponDamage.Scroll
        lbl_WeaponValue.Text = CStr(tb_WeaponDamage.Value) & "[W]"
    End Sub

    Private Sub HitHelper_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cb_Die.Items.Add("d4")
        cb_Die.Items.Add("d6")
        cb_Die.Items.Add("d8")
        cb_Die.Items.Add("d10")
        cb_Die.Items.Add("d12")
        cb_Die.Items.Add("d20")
        cb_Die.SelectedIndex = 0

        cb_DamageModifier.Items.Add("")
        cb_DamageModifier.Items.Add("+ Strength Modifier")
        cb_DamageModifier.Items.Add("+ Wisdom Modifier")
        cb_DamageModifier.Items.Add("+ Strength Modifier + 1/2 level")
        cb_DamageModifier.Items.Add("+ Wisdom Modifier + 1/2 level")
        cb_DamageModifier.Items.Add("+ Strength Modifier + 1 per tier")
        cb_DamageModifier.Items.Add("+ Wisdom Modifier + 1 per tier")
        cb_DamageModifier.SelectedIndex = 0
    End Sub

    Private Sub rb_WeaponDice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_WeaponDamage.CheckedChanged, rb_Dice.CheckedChanged
        lbl_WeaponValue.Enabled = rb_WeaponDamage.Checked
        tb_WeaponDamage.Enabled = rb_WeaponDamage.Checked
        nupNumberOfDice.Enabled = rb_Dice.Checked
        cb_Die.Enabled = rb_Dice.Checked
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        HitText = ""
        Me.Close()
    End Sub


    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Dim pdamage As String = ""

        If rb_Dice.Checked Then
            HitText = CStr(nupNumberOfDice.Value) & cb_Die.Text
            ' The 21st-level form doubles the dice count, so 2 and "d6" give "2d6" now and "4d6"
            ' later.
            pdamage = CStr(nupNumberOfDice.Value * 2) & cb_Die.Text
        Else
            ' The label is set only in the Scroll handler, so this uses the text from the last
            ' scroll.
            HitText = lbl_WeaponValue.Text
            pdamage = CStr(tb_WeaponDamage.Value * 2) & "[W]"
        End If

        ' The list's first item is "", so the modifier is added only when a non-blank entry is
        ' chosen.
        If cb_DamageModifier.Text <> "" Then
            HitText = HitText & " " & cb_DamageModifier.Text & " damage."
            pdamage = pdamage & " " & cb_DamageModifier.Text & " damage."
        End If

        If cb_DamageScales.Checked Then
            ' For example, "2d6 + Strength Modifier damage. (4d6 + Strength Modifier damage. at
            ' 21st Level)".
            HitText = HitText & " (" & pdamage & " at 21st Level)"
        End If

        Me.Close()
    End Sub
End Class
