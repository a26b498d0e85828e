Partial Class ccRole

    Friend WithEvents cb_PrimaryRole As System.Windows.Forms.ComboBox
    Friend WithEvents cb_SecondaryRole As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_TertiaryRole As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()

        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_PrimaryRole = New System.Windows.Forms.ComboBox()
        Me.cb_SecondaryRole = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_TertiaryRole = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Class Role:"
        '
        'cb_PrimaryRole
        '
        Me.cb_PrimaryRole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_PrimaryRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_PrimaryRole.FormattingEnabled = True
        Me.cb_PrimaryRole.Location = New System.Drawing.Point(8, 24)
        Me.cb_PrimaryRole.Name = "cb_PrimaryRole"
        Me.cb_PrimaryRole.Size = New System.Drawing.Size(360, 21)
        Me.cb_PrimaryRole.TabIndex = 1
        '
        'cb_SecondaryRole
        '
        Me.cb_SecondaryRole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SecondaryRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_SecondaryRole.Enabled = False
        Me.cb_SecondaryRole.FormattingEnabled = True
        Me.cb_SecondaryRole.Location = New System.Drawing.Point(8, 64)
        Me.cb_SecondaryRole.Name = "cb_SecondaryRole"
        Me.cb_SecondaryRole.Size = New System.Drawing.Size(360, 21)
        Me.cb_SecondaryRole.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Secondary Role:"
        '
        'cb_TertiaryRole
        '
        Me.cb_TertiaryRole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_TertiaryRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_TertiaryRole.Enabled = False
        Me.cb_TertiaryRole.FormattingEnabled = True
        Me.cb_TertiaryRole.Location = New System.Drawing.Point(8, 104)
        Me.cb_TertiaryRole.Name = "cb_TertiaryRole"
        Me.cb_TertiaryRole.Size = New System.Drawing.Size(360, 21)
        Me.cb_TertiaryRole.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tertiary Role:"
        '
        'ccRole
        '
        Me.Controls.Add(Me.cb_TertiaryRole)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_SecondaryRole)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_PrimaryRole)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Name = "ccRole"
        Me.Size = New System.Drawing.Size(375, 139)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
