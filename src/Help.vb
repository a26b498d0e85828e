''' <summary>
''' Tells how to use the three creators and which files they read and write.
''' </summary>
Public Class Help

    ''' <summary>
    ''' Builds the help text once, when the window loads: the program's name and version from
    ''' Core.Application.NameAndVersion come first, then one paragraph per creator and a closing one
    ''' on start-up files, each separated by a blank line made of two vbCrLf.
    ''' </summary>
    Private Sub Help_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_Help.Text = Core.Application.NameAndVersion & vbCrLf & vbCrLf & _
            "Power Creator: fill in the panels; the preview on the right follows each edit. A panel's title bar collapses it, and Enable/Disable turns the secondary and tertiary attacks on and off. File > Save Power... writes a power file (*.ptp), Load Power... reads one back. Export writes the preview as HTML (embedded or inline CSS) or as a BMP or PNG image; right-click the preview to show its source or copy it as an image." & vbCrLf & vbCrLf & _
            "Class Creator: fill in the class sections. Load Single XML Power or Load Directory of XML Powers puts power files (*.xml) beside the sections as cards; drag a card by its side grab onto a powers section, and right-click the grab to extract, edit, expand or delete it. File > Save Class.. writes the class (*.XML), Load Class... reads one back, Save As > HTML writes the class page and Upload sends the class to the website." & vbCrLf & vbCrLf & _
            "Power Card Creator: Add Power or Batch Add Power(s) loads power files (*.4ep, a saved power renamed) as tiles; click a tile to preview its card. Change Card Template takes a template (*.4ect) with a stylesheet of the same name (*.css) beside it. Export writes every card as Adobe PDF, Text or HTML." & vbCrLf & vbCrLf & _
            "Starting the program with a class file (*.4ec) or a power file (*.4ep) opens it in its creator."
        ' Puts the caret at the very start with nothing selected, so the text box opens scrolled
        ' to the top with no text highlighted.
        txt_Help.Select(0, 0)
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing is the only thing this window does besides showing the text.
        Me.Close()
    End Sub
End Class
