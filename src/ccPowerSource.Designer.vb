Partial Class ccPowerSource

    Friend WithEvents cb_PowerSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()

        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_PowerSource = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Power Source:"
        '
        'cb_PowerSource
        '
        Me.cb_PowerSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_PowerSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_PowerSource.FormattingEnabled = True
        Me.cb_PowerSource.Location = New System.Drawing.Point(8, 24)
        Me.cb_PowerSource.Name = "cb_PowerSource"
        Me.cb_PowerSource.Size = New System.Drawing.Size(368, 21)
        Me.cb_PowerSource.TabIndex = 6
        '
        'ccPowerSource
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_PowerSource)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Name = "ccPowerSource"
        Me.Size = New System.Drawing.Size(386, 60)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
