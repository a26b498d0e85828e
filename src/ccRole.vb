''' <summary>
''' Lets the user pick a primary role and up to two sub-roles from a fixed list of four, and each
''' drop-down keeps a placeholder item that means unset. One change handler serves all three boxes:
''' it refuses a role that another box already holds, and it enables each lower box only while the
''' one above is set, clearing it otherwise. The choices are saved to and restored from XML under
''' the control's name and joined with slashes into an HTML template at its marker.
''' </summary>
Public Class ccRole

    Inherits ClassControl

    Dim Roles As String()
    Dim Combos As List(Of String)
    ''' <summary>
    ''' Set while the handler itself resets a box, so a nested run of the handler skips the
    ''' duplicate check.
    ''' </summary>
    Dim PreventUpdate As Boolean

    Public Sub New()
        ccName = "Role"
    End Sub

    ''' <summary>
    ''' Every text the change handler sets is an item of each drop-down list: its placeholder or a
    ''' role.
    ''' </summary>
    Public Overrides Sub Init()
        Roles = New String() {"Controller", "Defender", "Leader", "Striker"}
        ' These names must match direct children of this control, because the handler's lookup
        ' searches one level only and takes the first match.
        Combos = New List(Of String)(New String() {"cb_PrimaryRole", "cb_SecondaryRole", "cb_TertiaryRole"})
        cb_PrimaryRole.Items.Add("Choose a Role")
        cb_SecondaryRole.Items.Add("Sub-Role")
        cb_TertiaryRole.Items.Add("Sub-Role")
        For Each Combo As ComboBox In New ComboBox() {cb_PrimaryRole, cb_SecondaryRole, cb_TertiaryRole}
            Combo.Items.AddRange(Roles)
        Next
        MyBase.Init()
    End Sub

    Public Overrides Sub InitClear()
        cb_PrimaryRole.Text = "Choose a Role"
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler

        XMLBuilder.AddClassControl(ccName)

        XMLBuilder.AddControlDataString(cb_PrimaryRole)
        XMLBuilder.AddControlDataString(cb_SecondaryRole)
        XMLBuilder.AddControlDataString(cb_TertiaryRole)

        XMLBuilder.CommitClassControl()

        Return XMLBuilder

    End Function

    Public Overrides Function ToHTML(ByVal tHTML As String) As String

        Dim InsertString As String

        If cb_PrimaryRole.Text = "Choose a Role" Then
            InsertString = "Untrained"
        Else
            InsertString = cb_PrimaryRole.Text
        End If

        ' A tertiary role counts only after a secondary one; for example, Leader, Striker and an
        ' unset tertiary give Leader / Striker.
        If cb_SecondaryRole.Text = "Sub-Role" Then
            'do nothing
        ElseIf cb_TertiaryRole.Text = "Sub-Role" Then
            InsertString = InsertString & " / " & cb_SecondaryRole.Text
        Else
            InsertString = InsertString & " / " & cb_SecondaryRole.Text & " / " & cb_TertiaryRole.Text
        End If

        tHTML = tHTML.Replace("<!-- Role -->", InsertString)

        Return tHTML

    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)

        ' Primary is restored first because the change handler resets the lower boxes while the
        ' one above is unset.
        cb_PrimaryRole.Text = XMLBuilder.GetDataStringForControl(ccName, cb_PrimaryRole)
        cb_SecondaryRole.Text = XMLBuilder.GetDataStringForControl(ccName, cb_SecondaryRole)
        cb_TertiaryRole.Text = XMLBuilder.GetDataStringForControl(ccName, cb_TertiaryRole)

    End Sub

    Private Sub cb_PrimaryRole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_PrimaryRole.SelectedIndexChanged, cb_SecondaryRole.SelectedIndexChanged, cb_TertiaryRole.SelectedIndexChanged

        Dim Combo As ComboBox

        If sender Is cb_PrimaryRole Then
            GlobalString = cb_PrimaryRole.Text
        End If

        If (PreventUpdate = False) And (sender.Text <> "Choose an Option") Then

            For Each comboName As String In Combos
                Combo = CType(Me.Controls.Find(comboName, False)(0), ComboBox)

                ' A role already held by another combo is refused by resetting the sender to its
                ' placeholder, which the checks below know as unset.
                If (Combo IsNot sender) And (Combo.Text = sender.Text) Then
                    PreventUpdate = True
                    sender.text = If(sender Is cb_PrimaryRole, "Choose a Role", "Sub-Role")
                    PreventUpdate = False
                End If
            Next

        End If

        ' Secondary gates tertiary and primary gates secondary, so clearing the primary role also
        ' clears and disables both sub-roles.
        If cb_SecondaryRole.Text <> "Sub-Role" Then
            cb_TertiaryRole.Enabled = True
        Else
            cb_TertiaryRole.Enabled = False
            cb_TertiaryRole.Text = "Sub-Role"
        End If

        If cb_PrimaryRole.Text <> "Choose a Role" Then
            cb_SecondaryRole.Enabled = True
        Else
            cb_SecondaryRole.Enabled = False
            cb_SecondaryRole.Text = "Sub-Role"
            cb_TertiaryRole.Enabled = False
            cb_TertiaryRole.Text = "Sub-Role"
        End If

    End Sub

End Class
