' Keeps a character's first-level hitpoints, hitpoints per level and healing surges in three
' numeric controls, saving and loading them as XML under this control's name and writing them into
' an HTML template. The auto-fill button reads the class chosen in the "General" control and fills
' in preset numbers. ToXML opens its entry with AddClassControl and closes it with
' CommitClassControl, with the three values added in between.
Option Explicit On

Public Class ccHealth
    Inherits ClassControl

    Public Sub New()
        ' FromXML and ToXML both look up data by this name, so renaming it stops older saved files
        ' from loading.
        ccName = "Hitpoints and Healing"
        AlwaysShow = True
    End Sub

    Public Overrides Sub FromXML(XMLBuilder As XMLHandler)
        ' The stored string is converted implicitly to the control's Decimal value, which Option
        ' Explicit alone does not prevent.
        nup_HPFirstLevel.Value = XMLBuilder.GetDataStringForControl(ccName, nup_HPFirstLevel)
        nup_HPPerLevel.Value = XMLBuilder.GetDataStringForControl(ccName, nup_HPPerLevel)
        nup_HealingSurges.Value = XMLBuilder.GetDataStringForControl(ccName, nup_HealingSurges)
    End Sub

    Public Overrides Function ToHTML(tHTML As String) As String
        tHTML = tHTML.Replace("auth-hitpoints-value", nup_HPFirstLevel.Value)
        tHTML = tHTML.Replace("auth-hitpoints-per-level-value", nup_HPPerLevel.Value)
        tHTML = tHTML.Replace("auth-healing-surges-value", nup_HealingSurges.Value)
        Return tHTML
    End Function

    Public Overrides Function ToXML(XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddClassControl(Me.ccName)
        XMLBuilder.AddControlDataValue(nup_HPFirstLevel)
        XMLBuilder.AddControlDataValue(nup_HPPerLevel)
        XMLBuilder.AddControlDataValue(nup_HealingSurges)
        XMLBuilder.CommitClassControl()
        Return XMLBuilder
    End Function

    Private Sub btn_AutoFill_Click(sender As Object, e As EventArgs) Handles btn_AutoFill.Click
        Dim classString As String = Core.GetGlobalStringOfClassControl("General")
        ' Only the four listed classes are matched; any other string, including an empty one,
        ' leaves the current values unchanged. For example, "Paladin" sets 15, 6 and 9.
        Select Case classString
            Case "Fighter"
                Me.nup_HPFirstLevel.Value = 12
                Me.nup_HPPerLevel.Value = 5
                Me.nup_HealingSurges.Value = 7
            Case "Cleric"
                Me.nup_HPFirstLevel.Value = 12
                Me.nup_HPPerLevel.Value = 5
                Me.nup_HealingSurges.Value = 6
            Case "Paladin"
                Me.nup_HPFirstLevel.Value = 15
                Me.nup_HPPerLevel.Value = 6
                Me.nup_HealingSurges.Value = 9
            Case "Ranger"
                Me.nup_HPFirstLevel.Value = 10
                Me.nup_HPPerLevel.Value = 4
                Me.nup_HealingSurges.Value = 6
        End Select
    End Sub

End Class
