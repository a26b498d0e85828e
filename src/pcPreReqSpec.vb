''' <summary>
''' Fills placeholder markers in a template string with three text fields (requirement, prerequisite
''' and special) and saves or loads those fields through an XMLHandler. ToHTML and ToText make the
''' same substitutions, except that each uses its own box template resource and ToText trims leading
''' whitespace; ToPowerCardHTML simply returns ToHTML's output. A field with no text blanks its
''' label, value and class markers, so nothing of that section shows. ToXML writes the fields under
''' pcName, and FromXML reads each one back by passing pcName and its control.
''' </summary>
Public Class pcPreReqSpec
    Inherits PowerControl
    Public Sub New()
        ' pcName is passed to both AddPowerControl and GetDataStringForControl, so a saved record
        ' is only found again under the same name.
        Me.pcName = "PreReqSpec"
        Me.AlwaysShow = True
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim t_Requirement_Label As String = "Requirement / Alternate Prerequisites"
        Dim t_Requirement As String = ""
        Dim t_Requirement_Class As String = ""
        ' Label, value and class are set together: "Str 13" gives the label, the text and
        ' class="comma", while an empty box turns all three markers into "".
        If (Me.txt_Requirement.Text.Length > 0) Then
            t_Requirement = Me.txt_Requirement.Text
            t_Requirement_Class = "class=""comma"""
        Else
            t_Requirement_Label = ""
        End If

        ' String.Replace changes every occurrence of a marker, and a marker missing from the
        ' template leaves it unchanged.
        tHTML = tHTML.Replace("<!-- PR_R_LABEL -->", t_Requirement_Label)
        tHTML = tHTML.Replace("<!-- PR_R -->", t_Requirement)
        tHTML = tHTML.Replace("<!-- PR_R_CLASS -->", t_Requirement_Class)


        Dim t_Prerequisite_Label As String = "Prerequisite"
        Dim t_Prerequisite As String = ""
        Dim t_Prerequisite_Class As String = ""
        ' Same rule as the requirement: with no text, the label is blanked as well as the value.
        If (Me.txt_Prerequisite.Text.Length > 0) Then
            t_Prerequisite = Me.txt_Prerequisite.Text
            t_Prerequisite_Class = "class=""comma"""
        Else
            t_Prerequisite_Label = ""
        End If
        tHTML = tHTML.Replace("<!-- PR_P_LABEL -->", t_Prerequisite_Label)
        tHTML = tHTML.Replace("<!-- PR_P -->", t_Prerequisite)
        tHTML = tHTML.Replace("<!-- PR_P_CLASS -->", t_Prerequisite_Class)


        Dim t_Special_Label As String = "Special"
        Dim t_Special As String = Me.txt_Special.Text
        ' The box template is filled only when Special has text; otherwise the PR_S_BOX marker
        ' becomes "", so neither the title nor an empty box appears.
        Dim t_Special_Box As String = My.Resources.boxtemplate_html
        If (Me.txt_Special.Text.Length = 0) Then
            t_Special_Box = ""
        Else
            ' Box markers this section does not use are replaced with empty strings so they are
            ' not left in the output, the attack panels' markers first.
            t_Special_Box = t_Special_Box.Replace("[name]", "").Replace("[effect]", "").Replace("[classmodifierdivider]", "").Replace("[classmodifiername]", "").Replace("[classmodifier]", "")
            ' BOX_TITLE gets the fixed "Special" label and BOX_TEXT gets the field text, while the
            ' remaining box markers are emptied.
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_LABEL -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_TITLE -->", t_Special_Label)
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_TEXT -->", t_Special)
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_P_TEXT -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_ROW_CLASS -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_CLASS -->", "")
        End If
        ' The box goes in after the PR_R and PR_P markers are replaced, so marker text typed into
        ' Special is not substituted.
        tHTML = tHTML.Replace("<!-- PR_S_BOX -->", t_Special_Box)
        Return tHTML
    End Function



    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        ' Written in the order prerequisite, requirement, special, between AddPowerControl and
        ' CommitPowerControl.
        XMLBuilder.AddPowerControl(Me.pcName)
        XMLBuilder.AddControlDataString(Me.txt_Prerequisite)
        XMLBuilder.AddControlDataString(Me.txt_Requirement)
        XMLBuilder.AddControlDataString(Me.txt_Special)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return Me.ToHTML(tHTML)
    End Function

    ''' <summary>
    ''' Repeats ToHTML's rules step by step, including the class="comma" value, so a change to one
    ''' method's markers or labels should be made in the other too.
    ''' </summary>
    Public Overrides Function ToText(ByVal tString As String) As String
        Dim t_Requirement_Label As String = "Requirement / Alternate Prerequisites"
        Dim t_Requirement As String = ""
        Dim t_Requirement_Class As String = ""
        If (Me.txt_Requirement.Text.Length > 0) Then
            t_Requirement = Me.txt_Requirement.Text
            t_Requirement_Class = "class=""comma"""
        Else
            t_Requirement_Label = ""
        End If

        tString = tString.Replace("<!-- PR_R_LABEL -->", t_Requirement_Label)
        tString = tString.Replace("<!-- PR_R -->", t_Requirement)
        tString = tString.Replace("<!-- PR_R_CLASS -->", t_Requirement_Class)


        Dim t_Prerequisite_Label As String = "Prerequisite"
        Dim t_Prerequisite As String = ""
        Dim t_Prerequisite_Class As String = ""
        If (Me.txt_Prerequisite.Text.Length > 0) Then
            t_Prerequisite = Me.txt_Prerequisite.Text
            t_Prerequisite_Class = "class=""comma"""
        Else
            t_Prerequisite_Label = ""
        End If
        tString = tString.Replace("<!-- PR_P_LABEL -->", t_Prerequisite_Label)
        tString = tString.Replace("<!-- PR_P -->", t_Prerequisite)
        tString = tString.Replace("<!-- PR_P_CLASS -->", t_Prerequisite_Class)


        Dim t_Special_Label As String = "Special"
        Dim t_Special As String = Me.txt_Special.Text
        ' Plain-text box template in place of the HTML one, filled with the same markers.
        Dim t_Special_Box As String = My.Resources.textboxtemplate
        If (Me.txt_Special.Text.Length = 0) Then
            t_Special_Box = ""
        Else
            t_Special_Box = t_Special_Box.Replace("[name]", "").Replace("[effect]", "").Replace("[classmodifierdivider]", "").Replace("[classmodifiername]", "").Replace("[classmodifier]", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_LABEL -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_TITLE -->", t_Special_Label)
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_TEXT -->", t_Special)
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_P_TEXT -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_ROW_CLASS -->", "")
            t_Special_Box = t_Special_Box.Replace("<!-- BOX_CLASS -->", "")
        End If
        tString = tString.Replace("<!-- PR_S_BOX -->", t_Special_Box)
        ' TrimStart removes any whitespace left at the start, for example when the template's
        ' first markers were replaced with "".
        Return tString.TrimStart()
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        ' Each field is looked up by pcName and its own control, so the lines need not follow
        ' ToXML's write order.
        Me.txt_Prerequisite.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Prerequisite)
        Me.txt_Special.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Special)
        Me.txt_Requirement.Text = XMLBuilder.GetDataStringForControl(Me.pcName, txt_Requirement)
    End Sub
End Class
