''' <summary>
''' Shows the current version and an update text. The first line of that text is the new version,
''' and the remaining lines form the changelog. Update starts Launcher.exe and closes the dialog,
''' and Cancel only closes it. The panel class stops a flow panel from scrolling to the control that
''' gets focus.
''' </summary>
Public Class NewVersionDialog
    Public NewVersion As String
    Private Sub NewVersionDialog_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbl_Info.Text = lbl_Info.Text.Replace("{{AppName}}", Core.Application.Name)
        lbl_CurrentVersion.Text = Core.Application.Version
        ' NewVersion must be set before the dialog loads.
        Dim s As New System.IO.StringReader(NewVersion)
        lbl_NewVersion.Text = s.ReadLine()
        Dim line As String = s.ReadLine()
        Dim changelog As String = ""
        While (Not line Is Nothing)
            changelog &= line & vbNewLine
            line = s.ReadLine()
        End While
        ' Drops the last vbNewLine, so at least one changelog line must follow
        ' the version line.
        txt_Changelog.Text = changelog.Substring(0, changelog.Length - vbNewLine.Length)
        'Select and not have an scroll
        txt_Changelog.Select(0, 0)
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_Update_Click(sender As Object, e As EventArgs) Handles btn_Update.Click
        ' The launcher is started by its relative name, and the dialog closes without waiting for
        ' it.
        Shell("Launcher.exe", AppWinStyle.MaximizedFocus)
        Me.Close()
    End Sub
End Class
Public Class NoScollFlowControlPanel : Inherits FlowLayoutPanel
    Protected Overloads Overrides Function ScrollToControl(activeControl As Control) As Point
        ' Returning the current position keeps the scroll where it is.
        Return Me.AutoScrollPosition
    End Function
End Class
