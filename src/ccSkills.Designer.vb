Partial Class ccSkills
    Inherits _4eClassCreator.ClassControl

    Overrides Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label
        Me.clb_TrainedSkills = New System.Windows.Forms.CheckedListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.clb_AutoSkills = New System.Windows.Forms.CheckedListBox
        Me.tb_AllowedSkills = New System.Windows.Forms.TrackBar
        Me.lbl_AllowedSkills = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.tb_AllowedSkills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(248, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Trained Skills"
        '
        'clb_TrainedSkills
        '
        Me.clb_TrainedSkills.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clb_TrainedSkills.CheckOnClick = True
        Me.clb_TrainedSkills.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_TrainedSkills.FormattingEnabled = True
        Me.clb_TrainedSkills.Location = New System.Drawing.Point(248, 24)
        Me.clb_TrainedSkills.Name = "clb_TrainedSkills"
        Me.clb_TrainedSkills.Size = New System.Drawing.Size(184, 160)
        Me.clb_TrainedSkills.Sorted = True
        Me.clb_TrainedSkills.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Automatic Skills"
        '
        'clb_AutoSkills
        '
        Me.clb_AutoSkills.CheckOnClick = True
        Me.clb_AutoSkills.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_AutoSkills.FormattingEnabled = True
        Me.clb_AutoSkills.Location = New System.Drawing.Point(8, 24)
        Me.clb_AutoSkills.Name = "clb_AutoSkills"
        Me.clb_AutoSkills.Size = New System.Drawing.Size(184, 160)
        Me.clb_AutoSkills.Sorted = True
        Me.clb_AutoSkills.TabIndex = 14
        '
        'tb_AllowedSkills
        '
        Me.tb_AllowedSkills.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_AllowedSkills.Location = New System.Drawing.Point(8, 208)
        Me.tb_AllowedSkills.Name = "tb_AllowedSkills"
        Me.tb_AllowedSkills.Size = New System.Drawing.Size(368, 45)
        Me.tb_AllowedSkills.TabIndex = 18
        Me.tb_AllowedSkills.Value = 1
        '
        'lbl_AllowedSkills
        '
        Me.lbl_AllowedSkills.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AllowedSkills.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AllowedSkills.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AllowedSkills.Location = New System.Drawing.Point(384, 208)
        Me.lbl_AllowedSkills.Name = "lbl_AllowedSkills"
        Me.lbl_AllowedSkills.Size = New System.Drawing.Size(47, 48)
        Me.lbl_AllowedSkills.TabIndex = 19
        Me.lbl_AllowedSkills.Text = "1"
        Me.lbl_AllowedSkills.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Allowed Automatic"
        '
        'ccSkills
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_AllowedSkills)
        Me.Controls.Add(Me.tb_AllowedSkills)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.clb_TrainedSkills)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.clb_AutoSkills)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Name = "ccSkills"
        Me.Size = New System.Drawing.Size(439, 264)
        CType(Me.tb_AllowedSkills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents clb_AutoSkills As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_AllowedSkills As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_AllowedSkills As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clb_TrainedSkills As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
