''' <summary>
''' Turns the primary-attack control into a secondary attack that names the control it depends on
''' and fills one HTML template placeholder with its attack text.
''' </summary>
Public Class pcAttackSecondary
    Inherits pcAttackPrimary

    Public Sub New()
        MyBase.New()
        Me.pcName = "Secondary Attack"
        Me.AlwaysShow = False
        Me.RequiresControl = "Secondary_Attack_Enabled"
        ConfigureNonPrimary()
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        ' A disabled or unused attack swaps the placeholder for an empty string, so no token text
        ' is left in the output.
        If isDisabled Or DoNotUse Then
            tHTML = tHTML.Replace("{SecondaryAttack_SingleClass}", "")
        Else
            tHTML = tHTML.Replace("{SecondaryAttack_SingleClass}", ProcessAttackText("SecondaryAttack"))
        End If
        Return tHTML.TrimStart
    End Function

    Private Sub pcAttackSecondary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToggleActive()
        ToggleEnable()
    End Sub
End Class
