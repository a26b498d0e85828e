''' <summary>
''' Lets the user pick up to three key abilities from three combo boxes, fills the
''' `&lt;!KEYABILITIES!&gt;` placeholder in an HTML template with them, and saves and restores them
''' through XMLHandler. Init fills each combo with a none-selected entry plus the six abilities
''' before the base Init runs. One shared change handler keeps secondary and tertiary from repeating
''' another pick, and enables each lower combo only when the one above is set.
''' </summary>
Public Class ccKeyAbilities
    Inherits ClassControl

    Private Abilities As String()
    Private Combos As List(Of String)
    Private PreventUpdate As Boolean

    Public Sub New()
        ccName = "Key Abilities"
    End Sub

    Public Overrides Sub Init()
        Abilities = New String() {"Strength", "Constitution", "Dexterity", "Intelligence", "Wisdom", "Charisma"}
        Combos = New List(Of String)(New String() {"cb_PrimaryAbility", "cb_SecondaryAbility", "cb_TertiaryAbility"})
        For Each comboName As String In Combos
            ' Find does not search nested containers, so the combos must be direct children;
            ' indexing (0) throws if a name is absent.
            With CType(Me.Controls.Find(comboName, False)(0), ComboBox)
                .Items.Add(My.Resources.Str_NoneSelected)
                .Items.AddRange(Abilities)
            End With
        Next
        MyBase.Init()
    End Sub

    Public Overrides Sub InitClear()
        cb_PrimaryAbility.Text = My.Resources.Str_NoneSelected
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim tText As String

        If cb_PrimaryAbility.Text = My.Resources.Str_NoneSelected Then
            tText = My.Resources.Str_None
        Else
            tText = cb_PrimaryAbility.Text
        End If

        ' Tertiary is ignored unless secondary is set; with Strength, Dexterity, Wisdom the text
        ' is Strength, str_and, Dexterity, a comma, str_or, Wisdom.
        If cb_SecondaryAbility.Text <> My.Resources.Str_NoneSelected Then
            If cb_TertiaryAbility.Text = My.Resources.Str_NoneSelected Then
                tText &= " " & My.Resources.str_or & " " & cb_SecondaryAbility.Text
            Else
                tText &= " " & My.Resources.str_and & " " & cb_SecondaryAbility.Text & ", " & My.Resources.str_or & " " & cb_TertiaryAbility.Text
            End If
        End If

        tHTML = tHTML.Replace("<!KEYABILITIES!>", tText)

        Return tHTML

    End Function

    Public Overrides Function ToXML(XMLBuilder As XMLHandler) As XMLHandler

        ' FromXML reads each combo back by control under the same ccName section.
        XMLBuilder.AddClassControl(ccName)
        XMLBuilder.AddControlDataString(cb_PrimaryAbility)
        XMLBuilder.AddControlDataString(cb_SecondaryAbility)
        XMLBuilder.AddControlDataString(cb_TertiaryAbility)
        XMLBuilder.CommitClassControl()

        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(XMLBuilder As XMLHandler)
        cb_PrimaryAbility.Text = XMLBuilder.GetDataStringForControl(ccName, cb_PrimaryAbility)
        cb_SecondaryAbility.Text = XMLBuilder.GetDataStringForControl(ccName, cb_SecondaryAbility)
        cb_TertiaryAbility.Text = XMLBuilder.GetDataStringForControl(ccName, cb_TertiaryAbility)
    End Sub

    Private Sub cb_PrimaryAbility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_SecondaryAbility.SelectedIndexChanged, cb_PrimaryAbility.SelectedIndexChanged, cb_TertiaryAbility.SelectedIndexChanged

        ' A change to primary never goes through the duplicate check; a secondary or tertiary that
        ' matches another combo is reset.
        If Not PreventUpdate And sender.name <> "cb_PrimaryAbility" Then
            For Each comboName As String In Combos
                With CType(Me.Controls.Find(comboName, False)(0), ComboBox)
                    If Not .Equals(sender) Then
                        If .Text = sender.Text Then
                            ' Setting sender.Text can raise this event again, so the flag makes
                            ' that nested call skip the duplicate check.
                            PreventUpdate = True
                            sender.Text = "None"
                            PreventUpdate = False
                        End If
                    End If
                End With
            Next
        End If

        ' Tertiary is settled first, then primary; clearing primary disables and resets both lower
        ' combos.
        If cb_SecondaryAbility.Text <> "None" Then
            cb_TertiaryAbility.Enabled = True
        Else
            cb_TertiaryAbility.Enabled = False
            cb_TertiaryAbility.Text = "None"
        End If

        If cb_PrimaryAbility.Text <> "None" Then
            cb_SecondaryAbility.Enabled = True
        Else
            cb_SecondaryAbility.Enabled = False
            cb_SecondaryAbility.Text = "None"
            cb_TertiaryAbility.Enabled = False
            cb_TertiaryAbility.Text = "None"
        End If

    End Sub

End Class
