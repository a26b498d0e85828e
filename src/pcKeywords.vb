''' <summary>
''' The power's keywords, checked from Core's lists of power sources, damage types, effect types and
''' accessories.
''' </summary>
Public Class pcKeywords
    Inherits PowerControl

    ''' <summary>
    ''' FromXML looks up values under pcName, so the name set here must match the one the power file
    ''' was saved with.
    ''' </summary>
    Public Sub New()
        Me.pcName = "Keywords"
        Me.AlwaysShow = True
        ' Each list box is filled from the text file named by the matching Core setting, one
        ' keyword per item, before any power is loaded into it.
        ListToCheckedListBox(clb_PowerSources, GetListFromTextFile(PowerSourcesFile))
        ListToCheckedListBox(clb_DamageTypes, GetListFromTextFile(DamageTypesFile))
        ListToCheckedListBox(clb_EffectTypes, GetListFromTextFile(EffectTypesFile))
        ListToCheckedListBox(clb_Accessories, GetListFromTextFile(AccessoriesFile))
    End Sub

    ''' <summary>
    ''' Every checked keyword, list by list, for example "Arcane; Fire; Implement".
    ''' </summary>
    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim words As New List(Of String)
        ' The fixed array sets the output order: power sources, damage types, effect types, then
        ' accessories. A list with nothing checked is skipped, so it adds no empty segment between
        ' separators.
        For Each clb As CheckedListBox In New CheckedListBox() {clb_PowerSources, clb_DamageTypes, clb_EffectTypes, clb_Accessories}
            If clb.CheckedItems.Count > 0 Then words.Add(GatherWordsFromCheckedListBox(clb))
        Next
        ' When nothing is checked in any list, words stays empty and the placeholder is replaced
        ' with an empty string.
        Return tHTML.Replace("[pk_Keywords]", String.Join("; ", words.ToArray))
    End Function

    ''' <summary>
    ''' Power cards and text export use the same substitution as the preview.
    ''' </summary>
    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return ToHTML(tHTML)
    End Function

    Public Overrides Function ToText(ByVal tString As String) As String
        Return ToHTML(tString)
    End Function

    ''' <summary>
    ''' Writes all four lists under this panel's name, then commits the panel as one entry.
    ''' </summary>
    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddPowerControl(Me.pcName)
        XMLBuilder.AddControlDataArray(clb_PowerSources)
        XMLBuilder.AddControlDataArray(clb_DamageTypes)
        XMLBuilder.AddControlDataArray(clb_EffectTypes)
        XMLBuilder.AddControlDataArray(clb_Accessories)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    ''' <summary>
    ''' Each list's checks are restored from the array stored for that same control under this
    ''' panel's name.
    ''' </summary>
    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        StuffCheckedListBox(clb_PowerSources, XMLBuilder.GetDataStringArrayForControl(Me.pcName, clb_PowerSources))
        StuffCheckedListBox(clb_DamageTypes, XMLBuilder.GetDataStringArrayForControl(Me.pcName, clb_DamageTypes))
        StuffCheckedListBox(clb_EffectTypes, XMLBuilder.GetDataStringArrayForControl(Me.pcName, clb_EffectTypes))
        StuffCheckedListBox(clb_Accessories, XMLBuilder.GetDataStringArrayForControl(Me.pcName, clb_Accessories))
    End Sub
End Class
