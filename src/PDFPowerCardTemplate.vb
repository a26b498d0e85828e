''' <summary>
''' The form that the hidden Debug button captures into a PDF; it holds no controls of its own.
''' </summary>
Public Class PDFPowerCardTemplate
    Inherits System.Windows.Forms.Form
End Class
