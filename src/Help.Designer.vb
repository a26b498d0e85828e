<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_Help = New System.Windows.Forms.TextBox
        Me.btn_Close = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txt_Help
        '
        Me.txt_Help.Location = New System.Drawing.Point(8, 8)
        Me.txt_Help.Multiline = True
        Me.txt_Help.Name = "txt_Help"
        Me.txt_Help.ReadOnly = True
        Me.txt_Help.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Help.Size = New System.Drawing.Size(464, 312)
        Me.txt_Help.TabIndex = 1
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(392, 328)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(80, 23)
        Me.btn_Close.TabIndex = 0
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Help
        '
        Me.AcceptButton = Me.btn_Close
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.txt_Help)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Help"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Help As System.Windows.Forms.TextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
