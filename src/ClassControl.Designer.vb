Partial Class ClassControl
    Inherits System.Windows.Forms.UserControl

    Public Overridable Sub InitializeComponent()
        ' 
        ' ClassControl
        ' 
        Me.SuspendLayout()
        Me.Name = "ClassControl"
        Me.ResumeLayout(False)

    End Sub

End Class
