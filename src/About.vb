''' <summary>
''' Shows the program's name and version in the about box. When TheVersion holds a version string
''' different from the running one, it reveals a clickable label that opens the download page
''' through the command shell.
''' </summary>
Public Class About

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_NameVersion.Text = Core.Application.NameAndVersion()

        ' Both conditions must hold, so a Nothing TheVersion keeps the label hidden.
        If TheVersion <> Core.Application.Version And Not TheVersion Is Nothing Then
            lbl_NewVersion.Show()
            lbl_NewVersion.Text = "Version " & TheVersion & " is available online."
        End If
    End Sub

    Private Sub lbl_NewVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NewVersion.Click
        If lbl_NameVersion.ForeColor <> Color.Black Then
            Shell("cmd /c start http://downloads.vendor.example/4eClassCreator/Release", AppWinStyle.MaximizedFocus, False)
        End If
    End Sub

End Class
