' Shows a given image in a picture box sized to fit it, with a context menu that copies the image
' to the clipboard and closes the window.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Public Class ImageWindow

    Private Sub CopyAndCloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAndCloseToolStripMenuItem.Click
        Clipboard.SetImage(New Bitmap(pb_ImagePreview.Image))
        Me.Close()
    End Sub

    Public Sub SetImage(ByVal img As Image)
        pb_ImagePreview.Image = img
        Me.Size = img.Size
        ' The form's Size includes its border and title bar, so fixed margins are added on top of
        ' the image's size.
        Me.Height += 24
        Me.Width += 6
    End Sub

    Private Sub ImageWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ContextMenuStrip = PictureContextMenu
    End Sub
End Class
