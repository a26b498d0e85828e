Partial Public Class PowerControl
    Inherits System.Windows.Forms.UserControl

    Public pn_TitleBar As Panel
    Public txt_Title As Label
    Public btn_Active As Button

    Public Overridable Sub InitializeComponent()
    End Sub
End Class
