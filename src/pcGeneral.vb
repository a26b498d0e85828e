''' <summary>
''' The power's general panel: its name, hover name, usage, class, level and periodical. The Power
''' Card Creator, the class powers and the save file names all read these values from here.
''' </summary>
Public Class pcGeneral
    Inherits PowerControl

    Public Sub New()
        ' Readers find this panel's values under this name.
        Me.pcName = "Name"
        Me.AlwaysShow = True
        lbl_Usage.Items.AddRange(New Object() {"At-Will", "Encounter", "Daily", "Utility"})
        lbl_Usage.SelectedIndex = 0
        cb_Periodical.Items.AddRange(New Object() {"None", "Component"})
        cb_Periodical.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Setting Text in FromXML raises this too, so GlobalString follows loaded names as well.
    ''' </summary>
    Private Sub lbl_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Name.TextChanged
        GlobalString = lbl_Name.Text
    End Sub

    Public Overrides Function ToHTML(ByVal tHTML As String) As String
        tHTML = tHTML.Replace("[pg_Name]", lbl_Name.Text)
        tHTML = tHTML.Replace("[pg_HoverName]", lbl_HoverName.Text)
        tHTML = tHTML.Replace("[pg_Usage]", lbl_Usage.Text)
        tHTML = tHTML.Replace("[pg_ClassName]", txt_ClassName.Text)
        tHTML = tHTML.Replace("[pg_Level]", txt_Level.Text)
        ' "None" shows nothing.
        If cb_Periodical.Text = "None" Then
            tHTML = tHTML.Replace("[pg_Periodical]", "")
        Else
            tHTML = tHTML.Replace("[pg_Periodical]", cb_Periodical.Text)
        End If
        Return tHTML
    End Function

    Public Overrides Function ToPowerCardHTML(ByVal tHTML As String) As String
        Return ToHTML(tHTML)
    End Function

    Public Overrides Function ToText(ByVal tString As String) As String
        Return ToHTML(tString)
    End Function

    Public Overrides Function ToXML(ByVal XMLBuilder As XMLHandler) As XMLHandler
        XMLBuilder.AddPowerControl(Me.pcName)
        XMLBuilder.AddControlDataString(Me.lbl_Name)
        XMLBuilder.AddControlDataString(Me.lbl_HoverName)
        XMLBuilder.AddControlDataString(Me.lbl_Usage)
        XMLBuilder.AddControlDataString(Me.txt_ClassName)
        XMLBuilder.AddControlDataString(Me.txt_Level)
        XMLBuilder.AddControlDataString(Me.cb_Periodical)
        XMLBuilder.CommitPowerControl()
        Return XMLBuilder
    End Function

    Public Overrides Sub FromXML(ByVal XMLBuilder As XMLHandler)
        Me.lbl_Name.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.lbl_Name)
        Me.lbl_HoverName.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.lbl_HoverName)
        Me.lbl_Usage.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.lbl_Usage)
        Me.txt_ClassName.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.txt_ClassName)
        Me.txt_Level.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.txt_Level)
        Me.cb_Periodical.Text = XMLBuilder.GetDataStringForControl(Me.pcName, Me.cb_Periodical)
    End Sub
End Class
