Public Class TextWindow
    Sub SetText(ByVal text As String)
        tb_Source.Text = text
    End Sub

    Function GetText()
        Return tb_Source.Text
    End Function

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        ' Copying also closes the window.
        Clipboard.SetText(tb_Source.Text)
        Me.Close()
    End Sub

    Private Sub TextWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attached here, so right-clicking the text box offers Copy to Clipboard. Mono gives a text
        ' box its own edit menu, which would show instead.
        tb_Source.ContextMenu = Nothing
        tb_Source.ContextMenuStrip = TextContextMenu

    End Sub
End Class
