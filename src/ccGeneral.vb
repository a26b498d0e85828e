' Supplies the name, flavour and description text, saves and restores them as XML under this
' control's ccName, and substitutes them into an HTML template. Each edit to the name is copied
' into GlobalString as it happens.
Imports System.Windows.Forms

Public Class ccGeneral

    Public Sub New()
        MyBase.ccName = "General"
        MyBase.AlwaysShow = True
    End Sub


    Private Sub txt_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Name.TextChanged
        ' FromXML assigns txt_Name.Text, so loading a record also updates GlobalString whenever
        ' the loaded name differs from the current one.
        GlobalString = txt_Name.Text
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("<NAME />", txt_Name.Text)
        ' Flavour and description pass through Core.CRtoBR before substitution, while the name is
        ' inserted exactly as typed.
        tHTML = tHTML.Replace("<FLAVOUR />", Core.CRtoBR(txt_Flavour.Text))
        tHTML = tHTML.Replace("<DESCRIPTION />", Core.CRtoBR(txt_Description.Text))

        Return tHTML
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        txt_Name.Text = XMLBuilder.GetDataStringForControl(ccName, txt_Name)
        txt_Flavour.Text = XMLBuilder.GetDataStringForControl(ccName, txt_Flavour)
        txt_Description.Text = XMLBuilder.GetDataStringForControl(ccName, txt_Description)
    End Sub

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddClassControl(ccName)
        XMLBuilder.AddControlDataString(txt_Name)
        XMLBuilder.AddControlDataString(txt_Flavour)
        XMLBuilder.AddControlDataString(txt_Description)
        XMLBuilder.CommitClassControl()

        Return XMLBuilder
    End Function

End Class
