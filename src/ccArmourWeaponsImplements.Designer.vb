Partial Public Class ccArmourWeaponsImplements

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents clb_ArmourProficiencies As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents clb_WeaponProficiencies As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clb_Implements As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public Overrides Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label
        Me.clb_WeaponProficiencies = New System.Windows.Forms.CheckedListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.clb_ArmourProficiencies = New System.Windows.Forms.CheckedListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.clb_Implements = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(136, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Weapon Proficiencies"
        '
        'clb_WeaponProficiencies
        '
        Me.clb_WeaponProficiencies.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.clb_WeaponProficiencies.CheckOnClick = True
        Me.clb_WeaponProficiencies.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_WeaponProficiencies.FormattingEnabled = True
        Me.clb_WeaponProficiencies.Location = New System.Drawing.Point(136, 24)
        Me.clb_WeaponProficiencies.Name = "clb_WeaponProficiencies"
        Me.clb_WeaponProficiencies.Size = New System.Drawing.Size(112, 160)
        Me.clb_WeaponProficiencies.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Armour Proficiencies"
        '
        'clb_ArmourProficiencies
        '
        Me.clb_ArmourProficiencies.CheckOnClick = True
        Me.clb_ArmourProficiencies.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_ArmourProficiencies.FormattingEnabled = True
        Me.clb_ArmourProficiencies.Location = New System.Drawing.Point(8, 24)
        Me.clb_ArmourProficiencies.Name = "clb_ArmourProficiencies"
        Me.clb_ArmourProficiencies.Size = New System.Drawing.Size(112, 160)
        Me.clb_ArmourProficiencies.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(264, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Implements"
        '
        'clb_Implements
        '
        Me.clb_Implements.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clb_Implements.CheckOnClick = True
        Me.clb_Implements.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_Implements.FormattingEnabled = True
        Me.clb_Implements.Location = New System.Drawing.Point(264, 24)
        Me.clb_Implements.Name = "clb_Implements"
        Me.clb_Implements.Size = New System.Drawing.Size(112, 160)
        Me.clb_Implements.Sorted = True
        Me.clb_Implements.TabIndex = 14
        '
        'ccArmourWeaponsImplements
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clb_Implements)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.clb_WeaponProficiencies)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.clb_ArmourProficiencies)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Name = "ccArmourWeaponsImplements"
        Me.Size = New System.Drawing.Size(385, 195)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
