''' <summary>
''' Manages a skills panel made of two checked lists, both filled from the skills text file, and a
''' numeric control for the allowed-skill count. The panel keeps one skill from staying checked in
''' both lists. Changing an item's check in either list unchecks the same-named item in the other.
''' The shared PreventUpdate flag stops that programmatic uncheck from re-entering the other list's
''' handler. ToXML and FromXML save and restore both lists and the count under ccName. ToHTML then
''' picks resource blocks based on which lists have entries and on the count, and substitutes the
''' result into the page.
''' </summary>
Public Class ccSkills
    Inherits ClassControl
    Private Skills() As String
    Private PreventUpdate As Boolean

    Public Sub New()
        ccName = "Skills"
    End Sub

    Public Overrides Sub Init()
        ' Both lists get the same items, so the cross-uncheck handlers can find each skill in the
        ' other list.
        ListToCheckedListBox(clb_AutoSkills, GetListFromTextFile(SkillsFile))
        ListToCheckedListBox(clb_TrainedSkills, GetListFromTextFile(SkillsFile))
        MyBase.Init()
    End Sub

    Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler

        XMLBuilder.AddClassControl(ccName)

        XMLBuilder.AddControlDataArray(clb_AutoSkills)
        XMLBuilder.AddControlDataArray(clb_TrainedSkills)
        XMLBuilder.AddControlDataValue(tb_AllowedSkills)

        XMLBuilder.CommitClassControl()

        Return XMLBuilder

    End Function

    Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)

        Dim itemlist As List(Of String)


        itemlist = XMLBuilder.GetDataStringArrayForControl(ccName, clb_AutoSkills)
        StuffCheckedListBox(clb_AutoSkills, itemlist)

        itemlist = XMLBuilder.GetDataStringArrayForControl(ccName, clb_TrainedSkills)
        StuffCheckedListBox(clb_TrainedSkills, itemlist)

        ' CInt throws if the stored value is not numeric.
        tb_AllowedSkills.Value = CInt(XMLBuilder.GetDataStringForControl(ccName, tb_AllowedSkills))

    End Sub


    Private Sub clb_TrainedSkills_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clb_TrainedSkills.ItemCheck
        If PreventUpdate = True Then
            Exit Sub
        End If
        ' The skill is the item whose check changes, e.Index, and any change here unchecks the
        ' same-named skill in the other list.
        Dim Word As String = clb_TrainedSkills.GetItemText(clb_TrainedSkills.Items(e.Index))
        ' Starts at 0 and counts positions alongside the For Each, because items are matched by
        ' text, not by index.
        Dim index As Integer
        For Each item As Object In clb_AutoSkills.Items
            If item = Word Then
                ' Raising the flag makes the ItemCheck event fired by SetItemCheckState return at
                ' once instead of unchecking back into this list.
                PreventUpdate = True
                clb_AutoSkills.SetItemCheckState(index, CheckState.Unchecked)
                PreventUpdate = False
                Exit Sub
            End If
            index += 1
        Next
    End Sub
    Private Sub clb_AutoSkills_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clb_AutoSkills.ItemCheck
        If PreventUpdate = True Then
            Exit Sub
        End If
        Dim Word As String = clb_AutoSkills.GetItemText(clb_AutoSkills.Items(e.Index))
        Dim index As Integer
        For Each item As Object In clb_TrainedSkills.Items
            If item = Word Then
                PreventUpdate = True
                clb_TrainedSkills.SetItemCheckState(index, CheckState.Unchecked)
                PreventUpdate = False
                Exit Sub
            End If
            index += 1
        Next
    End Sub

    Private Sub tb_AllowedSkills_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_AllowedSkills.ValueChanged
        lbl_AllowedSkills.Text = tb_AllowedSkills.Value
    End Sub

    Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim mHTML As String = ""

        Dim AutoSkillsAsString As String = GatherWordsFromCheckedListBox(clb_AutoSkills)
        Dim TrainedSkillsAsString As String = GatherWordsFromCheckedListBox(clb_TrainedSkills)
        Dim Allowed As Integer = tb_AllowedSkills.Value

        Dim TrainedBlock As String = My.Resources.classRCSkillsTrainedFormat
        Dim AutoAllowedBlock As String = My.Resources.classRCSkillsAllowedAuto
        Dim AutoNoAllowedBlock As String = My.Resources.classRCSkillsAutomatic

        TrainedBlock = TrainedBlock.Replace(My.Resources.classRCSkillsListReplace, AutoSkillsAsString)
        AutoAllowedBlock = AutoAllowedBlock.Replace(My.Resources.classRCSkillsAllowedAutoReplace, Allowed)
        AutoNoAllowedBlock = AutoNoAllowedBlock.Replace(My.Resources.classRCSkillsAutomaticReplace, TrainedSkillsAsString)

        ' With nothing chosen and a count of 0, the placeholder is replaced with nothing.
        If Allowed = 0 And TrainedSkillsAsString.Length = 0 And AutoSkillsAsString.Length = 0 Then
            mHTML = ""
            GoTo exit_
        End If

        ' With no auto skills, both trailing blocks are emitted, even when the count is 0.
        If AutoSkillsAsString.Length = 0 Then
            mHTML = AutoAllowedBlock & AutoNoAllowedBlock
            GoTo exit_
        End If

        ' For example, with auto skills checked, Allowed 2 and no trained skills, only
        ' TrainedBlock is output.
        If Allowed = 0 Or TrainedSkillsAsString.Length = 0 Then
            mHTML = TrainedBlock
        Else
            mHTML = TrainedBlock & My.Resources.classEol & AutoAllowedBlock & AutoNoAllowedBlock
        End If

exit_:


        tHTML = tHTML.Replace(My.Resources.classRCSkillsReplace, mHTML)
        Return tHTML
    End Function

End Class
