''' <summary>
''' Mirrors the secondary attack for the tertiary slot, with its own required control and
''' placeholder.
''' </summary>
Public Class pcAttackTertiary
    Inherits pcAttackPrimary

    Public Sub New()
        MyBase.New()
        Me.pcName = "Tertiary Attack"
        Me.AlwaysShow = False
        Me.RequiresControl = "Tertiary_Attack_Enabled"
        ConfigureNonPrimary()
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        If isDisabled Or DoNotUse Then
            tHTML = tHTML.Replace("{TertiaryAttack_SingleClass}", "")
        Else
            tHTML = tHTML.Replace("{TertiaryAttack_SingleClass}", ProcessAttackText("TertiaryAttack"))
        End If
        ' TrimStart removes leading whitespace from the whole template, not just from the replaced
        ' part.
        Return tHTML.TrimStart
    End Function

    Private Sub pcAttackTertiary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both state refreshes run when the control loads, which is after the constructor has set
        ' the required control.
        ToggleActive()
        ToggleEnable()
    End Sub
End Class
