Partial Class ccHealth
    Inherits _4eClassCreator.ClassControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public Overrides Sub InitializeComponent()
        Me.btn_AutoFill = New System.Windows.Forms.Button()
        Me.nup_HealingSurges = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nup_HPPerLevel = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nup_HPFirstLevel = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.nup_HealingSurges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_HPPerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_HPFirstLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_AutoFill
        '
        Me.btn_AutoFill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AutoFill.Location = New System.Drawing.Point(8, 136)
        Me.btn_AutoFill.Name = "btn_AutoFill"
        Me.btn_AutoFill.Size = New System.Drawing.Size(416, 32)
        Me.btn_AutoFill.TabIndex = 46
        Me.btn_AutoFill.Text = "AutoFill with Player's Handbook Information"
        Me.btn_AutoFill.UseVisualStyleBackColor = True
        '
        'nup_HealingSurges
        '
        Me.nup_HealingSurges.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_HealingSurges.Location = New System.Drawing.Point(8, 104)
        Me.nup_HealingSurges.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_HealingSurges.Name = "nup_HealingSurges"
        Me.nup_HealingSurges.ReadOnly = True
        Me.nup_HealingSurges.Size = New System.Drawing.Size(416, 21)
        Me.nup_HealingSurges.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Number of Healing Surges"
        '
        'nup_HPPerLevel
        '
        Me.nup_HPPerLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_HPPerLevel.Location = New System.Drawing.Point(8, 64)
        Me.nup_HPPerLevel.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_HPPerLevel.Name = "nup_HPPerLevel"
        Me.nup_HPPerLevel.ReadOnly = True
        Me.nup_HPPerLevel.Size = New System.Drawing.Size(416, 21)
        Me.nup_HPPerLevel.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Hitpoints Per Level"
        '
        'nup_HPFirstLevel
        '
        Me.nup_HPFirstLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_HPFirstLevel.Location = New System.Drawing.Point(8, 24)
        Me.nup_HPFirstLevel.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_HPFirstLevel.Name = "nup_HPFirstLevel"
        Me.nup_HPFirstLevel.ReadOnly = True
        Me.nup_HPFirstLevel.Size = New System.Drawing.Size(416, 21)
        Me.nup_HPFirstLevel.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Hitpoints At 1st Level"
        '
        'ccHealth
        '
        Me.Controls.Add(Me.nup_HealingSurges)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nup_HPPerLevel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nup_HPFirstLevel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_AutoFill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccHealth"
        Me.Size = New System.Drawing.Size(435, 179)
        CType(Me.nup_HealingSurges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_HPPerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_HPFirstLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nup_HPFirstLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nup_HPPerLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nup_HealingSurges As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_AutoFill As System.Windows.Forms.Button

End Class
