Partial Class ccClassFeatures
    Inherits _4eClassCreator.ClassControl

    Public Overrides Sub InitializeComponent()
        Me.tv_Features = New System.Windows.Forms.TreeView
        Me.btn_Delete = New System.Windows.Forms.Button
        Me.txt_Description = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn_New = New System.Windows.Forms.Button
        Me.btn_NewSub = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tv_Features
        '
        Me.tv_Features.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv_Features.HideSelection = False
        Me.tv_Features.Indent = 24
        Me.tv_Features.Location = New System.Drawing.Point(8, 24)
        Me.tv_Features.Name = "tv_Features"
        Me.tv_Features.Size = New System.Drawing.Size(280, 152)
        Me.tv_Features.TabIndex = 0
        '
        'btn_Delete
        '
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.Location = New System.Drawing.Point(296, 136)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(136, 40)
        Me.btn_Delete.TabIndex = 1
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'txt_Description
        '
        Me.txt_Description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Description.Location = New System.Drawing.Point(8, 240)
        Me.txt_Description.Multiline = True
        Me.txt_Description.Name = "txt_Description"
        Me.txt_Description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Description.Size = New System.Drawing.Size(424, 152)
        Me.txt_Description.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Features:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Feature Description:"
        '
        'txt_Name
        '
        Me.txt_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Name.Location = New System.Drawing.Point(8, 200)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(424, 21)
        Me.txt_Name.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Feature Name:"
        '
        'btn_New
        '
        Me.btn_New.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New.Location = New System.Drawing.Point(296, 24)
        Me.btn_New.Name = "btn_New"
        Me.btn_New.Size = New System.Drawing.Size(136, 40)
        Me.btn_New.TabIndex = 7
        Me.btn_New.Text = "New Feature"
        Me.btn_New.UseVisualStyleBackColor = True
        '
        'btn_NewSub
        '
        Me.btn_NewSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewSub.Enabled = False
        Me.btn_NewSub.Location = New System.Drawing.Point(296, 72)
        Me.btn_NewSub.Name = "btn_NewSub"
        Me.btn_NewSub.Size = New System.Drawing.Size(136, 40)
        Me.btn_NewSub.TabIndex = 8
        Me.btn_NewSub.Text = "New Sub-Feature"
        Me.btn_NewSub.UseVisualStyleBackColor = True
        '
        'ccClassFeatures
        '
        Me.Controls.Add(Me.btn_NewSub)
        Me.Controls.Add(Me.btn_New)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Description)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.tv_Features)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Name = "ccClassFeatures"
        Me.Size = New System.Drawing.Size(443, 403)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_Description As System.Windows.Forms.TextBox
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_New As System.Windows.Forms.Button
    Friend WithEvents btn_NewSub As System.Windows.Forms.Button
    Friend WithEvents tv_Features As System.Windows.Forms.TreeView
End Class
