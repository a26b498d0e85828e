''' <summary>
''' Holds Fortitude, Reflex and Will bonuses in three numeric controls, saves and restores them as
''' XML, and renders them into an HTML template. ToXML writes the three values in a fixed order
''' under this control's ccName, and FromXML reads each one back by that name and control. ToHTML
''' builds a single string from the non-zero bonuses and puts it in place of the DEFENSEBONUS tag.
''' </summary>
Public Class ccDefenseBonus

    Public Sub New()
        MyBase.ccName = "DefenseBonus"
        MyBase.AlwaysShow = True
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddClassControl(ccName)
        XMLBuilder.AddControlDataValue(nup_Fortitude)
        XMLBuilder.AddControlDataValue(nup_Reflex)
        XMLBuilder.AddControlDataValue(nup_Will)
        XMLBuilder.CommitClassControl()

        Return XMLBuilder
    End Function

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        Dim tStr As String
        If WhatToShow.HideControl = True Then

        Else
            tStr = ""

            ' Zero bonuses are left out. Positive values get an explicit plus, and negatives
            ' already carry their minus sign, so Fortitude 2, Reflex 0 and Will -1 give "+2
            ' Fortitude -1 Will " with a trailing space.
            If Not nup_Fortitude.Value = 0 Then
                If nup_Fortitude.Value > 0 Then
                    tStr = "+" & nup_Fortitude.Value & " Fortitude "
                Else
                    tStr = nup_Fortitude.Value & " Fortitude "
                End If
            End If

            If Not nup_Reflex.Value = 0 Then
                If nup_Reflex.Value > 0 Then
                    tStr = tStr & "+" & nup_Reflex.Value & " Reflex "
                Else
                    tStr = tStr & nup_Reflex.Value & " Reflex "
                End If
            End If

            If Not nup_Will.Value = 0 Then
                If nup_Will.Value > 0 Then
                    tStr = tStr & "+" & nup_Will.Value & " Will "
                Else
                    tStr = tStr & nup_Will.Value & " Will "
                End If
            End If
        End If


        tHTML = tHTML.Replace("<DEFENSEBONUS />", tStr)

        Return tHTML
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        ' CDec raises an exception if the stored string cannot convert to Decimal, and the
        ' controls after it are then left unchanged.
        nup_Fortitude.Value = CDec(XMLBuilder.GetDataStringForControl(ccName, nup_Fortitude))
        nup_Reflex.Value = CDec(XMLBuilder.GetDataStringForControl(ccName, nup_Reflex))
        nup_Will.Value = CDec(XMLBuilder.GetDataStringForControl(ccName, nup_Will))

    End Sub

End Class
