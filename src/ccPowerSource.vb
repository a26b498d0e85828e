''' <summary>
''' Lets the user pick a power source from a drop-down list filled from a text file, with a
''' placeholder item that means nothing is chosen. The choice is saved to and restored from XML
''' under the control's name. It is also written into an HTML template at its marker, where the
''' placeholder prints as a default phrase.
''' </summary>
Public Class ccPowerSource

    Inherits ClassControl

    Public Sub New()
        ccName = "Power Source"
    End Sub

    Public Overrides Sub Init()
        ListToComboBox(cb_PowerSource, GetListFromTextFile(PowerSourcesFile))
        cb_PowerSource.Items.Add("Choose an Option")
        MyBase.Init()
    End Sub

    Public Overrides Sub InitClear()
        cb_PowerSource.Text = "Choose an Option"
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler

        XMLBuilder.AddClassControl(ccName)

        XMLBuilder.AddControlDataString(cb_PowerSource)

        XMLBuilder.CommitClassControl()

        Return XMLBuilder

    End Function

    Public Overrides Function ToHTML(ByVal tHTML As String) As String

        Dim InsertString As String = ""

        ' The placeholder is swapped for a default phrase so the generated page never shows it.
        If cb_PowerSource.Text = "Choose an Option" Then
            InsertString = "Feat or Item Power"
        Else
            InsertString = cb_PowerSource.Text
        End If

        tHTML = tHTML.Replace("<!-- PowerSource -->", InsertString)

        Return tHTML

    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)

        cb_PowerSource.Text = XMLBuilder.GetDataStringForControl(ccName, cb_PowerSource)

    End Sub

End Class
