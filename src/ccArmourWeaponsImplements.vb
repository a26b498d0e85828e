' Holds the armour, weapon and implement proficiencies as three checked lists for a class control
' named "Proficiencies". Init fills each list from its own text file and then calls the base Init.
' ToXML adds the three lists under ccName and then commits them. FromXML reads each list back by
' ccName and the same control, so ccName must match between saving and loading. ToHTML swaps each
' template placeholder for the words gathered from its list.
Partial Public Class ccArmourWeaponsImplements
    Inherits _4eClassCreator.ClassControl
    Dim Armours As String()
    Dim Weapons As String()
    Dim Implement As String()

    Public Sub New()
        ccName = "Proficiencies"
    End Sub

    Public Overrides Sub Init()
        ListToCheckedListBox(clb_ArmourProficiencies, GetListFromTextFile(ArmoursFile))
        ListToCheckedListBox(clb_WeaponProficiencies, GetListFromTextFile(WeaponsFile))
        ListToCheckedListBox(clb_Implements, GetListFromTextFile(ImplementsFile))
        MyBase.Init()
    End Sub

    Overloads Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler

        XMLBuilder.AddClassControl(ccName)
        XMLBuilder.AddControlDataArray(clb_ArmourProficiencies)
        XMLBuilder.AddControlDataArray(clb_WeaponProficiencies)
        XMLBuilder.AddControlDataArray(clb_Implements)

        ' The commit follows all three additions, so the lists are committed together under this
        ' control.
        XMLBuilder.CommitClassControl()

        Return XMLBuilder

    End Function

    Overloads Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)

        Dim listwords As List(Of String)

        listwords = XMLBuilder.GetDataStringArrayForControl(ccName, clb_ArmourProficiencies)
        Core.StuffCheckedListBox(clb_ArmourProficiencies, listwords)
        listwords = XMLBuilder.GetDataStringArrayForControl(ccName, clb_WeaponProficiencies)
        Core.StuffCheckedListBox(clb_WeaponProficiencies, listwords)

        listwords = XMLBuilder.GetDataStringArrayForControl(ccName, clb_Implements)
        Core.StuffCheckedListBox(clb_Implements, listwords)

    End Sub

    Overloads Overrides Function ToHTML(ByVal tHTML As String) As String

        Dim words As String
        words = Core.GatherWordsFromCheckedListBox(clb_ArmourProficiencies)
        ' Replace substitutes every occurrence of the placeholder, and returns the text unchanged
        ' if the placeholder is absent.
        tHTML = tHTML.Replace(stmpl_ClassArmourProficiencies, words)
        words = Core.GatherWordsFromCheckedListBox(clb_WeaponProficiencies)
        tHTML = tHTML.Replace(stmpl_ClassWeaponProficiencies, words)
        words = Core.GatherWordsFromCheckedListBox(clb_Implements)
        tHTML = tHTML.Replace(stmpl_ClassImplements, words)

        Return tHTML

    End Function

End Class
