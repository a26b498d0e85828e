''' <summary>
''' Lets the user choose a power's action type and, for the three trigger-based choices, enter
''' trigger text. It substitutes these into HTML or text templates and saves and restores both
''' fields through XMLHandler.
''' </summary>
Public Class pcAction
    Inherits PowerControl

    Public Sub New()
        Me.pcName = "Action"
        Me.AlwaysShow = True
        cb_Action.Items.AddRange(New Object() {"Standard Action", "Move Action", "Minor Action", "Free Action", "No Action", "Immediate Interrupt (Trigger)", "Immediate Reaction (Trigger)", "Opportunity Action (Trigger)"})
        ' Setting the index runs the SelectedIndexChanged handler, so the trigger box starts
        ' disabled for "Standard Action".
        cb_Action.SelectedIndex = 0
    End Sub

    Private Sub cb_Action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Action.SelectedIndexChanged
        ' Only the three entries ending in "(Trigger)" contain this word, so only they enable the
        ' trigger box.
        If cb_Action.Text.Contains("Trigger") Then
            txt_Trigger.Enabled = True
        Else
            txt_Trigger.Enabled = False
        End If
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("[pc_Action]", cb_Action.Text)
        Dim tTrigger As String = ""
        Dim tWhen As String = ""
        Dim tTarget As String = ""
        ' For a non-trigger action such as "Move Action", all three placeholders are replaced with
        ' empty strings so they vanish from the output.
        If cb_Action.Text.Contains("Trigger") = True Then
            tTrigger = txt_Trigger.Text
            tWhen = "[[POWER_DETAIL:When:Use:]]"
            tTarget = "[[POWER_DETAIL:Target::]]"
        End If
        tHTML = tHTML.Replace("[pc_Trigger]", tTrigger)
        tHTML = tHTML.Replace("[pc_Use]", tWhen)
        tHTML = tHTML.Replace("[pc_Target]", tTarget)
        Return tHTML
    End Function

    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        ' Power cards reuse the HTML substitution unchanged.
        Return ToHTML(tHTML)
    End Function

    Public Overrides Function ToText(ByVal tString As String) As String
        tString = tString.Replace("[pc_Action]", cb_Action.Text)
        Dim tTrigger As String = ""
        Dim tWhen As String = ""
        Dim tTarget As String = ""
        If cb_Action.Text.Contains("Trigger") = True Then
            tTrigger = txt_Trigger.Text
            tWhen = "[[POWER_DETAIL:When:Use:]]"
            tTarget = "[[POWER_DETAIL:Target::]]"
        End If
        tString = tString.Replace("[pc_Trigger]", tTrigger)
        tString = tString.Replace("[pc_Use]", tWhen)
        tString = tString.Replace("[pc_Target]", tTarget)

        ' Removes leading whitespace from the result, such as when a placeholder at the start of
        ' the template was replaced with an empty string.
        Return tString.TrimStart()
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddPowerControl(Me.pcName)
        XMLBuilder.AddControlDataString(Me.cb_Action)
        XMLBuilder.AddControlDataString(Me.txt_Trigger)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As _4eClassCreator.XMLHandler)
        Me.txt_Trigger.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.txt_Trigger)
        ' The action is restored last, and changing its text can re-run the handler that sets
        ' whether the trigger box is enabled.
        Me.cb_Action.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.cb_Action)
    End Sub
End Class
