''' <summary>
''' A dialog for editing a name and effect pair. Load copies WhichModifier, ModifierData_Name and
''' ModifierData_Effect into the window, so these are set before the form is shown. The same fields
''' and Cancelled are read back once it closes. OK keeps the typed text, Cancel empties both and
''' sets Cancelled, and Clear empties both but leaves Cancelled False.
''' </summary>
Public Class ClassModifierHelper
    Public WhichModifier As String
    Public ModifierData_Name As String
    Public ModifierData_Effect As String
    ''' <summary>
    ''' Load resets this to False, so each showing starts uncancelled and only the Cancel button
    ''' sets it.
    ''' </summary>
    Public Cancelled As Boolean = False

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ModifierData_Name = ""
        ModifierData_Effect = ""
        Cancelled = True
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ModifierData_Name = txt_Name.Text
        ModifierData_Effect = txt_Effect.Text
        Cancelled = False
        Me.Close()
    End Sub

    Private Sub ClassModifierHelper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub ClassModifierHelper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        txt_Name.Text = ModifierData_Name
        txt_Effect.Text = ModifierData_Effect
        ' WhichModifier is the button's Tag, for example "Hit".
        Me.Text = "D&D 4e Class Modifier Editor - " + WhichModifier
        Cancelled = False
    End Sub

    ''' <summary>
    ''' Unlike Cancel, this reports an emptied pair as a completed edit, since Cancelled stays
    ''' False.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click

        ModifierData_Name = ""
        ModifierData_Effect = ""
        Cancelled = False
        Me.Close()

    End Sub
End Class
