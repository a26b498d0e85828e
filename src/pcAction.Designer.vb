Partial Class pcAction
    Inherits _4eClassCreator.PowerControl

    'Required by the Windows Form Designer
    Friend WithEvents txt_Trigger As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Target As System.Windows.Forms.Label
    Friend WithEvents cb_Action As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overrides Sub InitializeComponent()
        Me.lbl_Target = New System.Windows.Forms.Label()
        Me.txt_Trigger = New System.Windows.Forms.TextBox()
        Me.cb_Action = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Target
        '
        Me.lbl_Target.AutoSize = True
        Me.lbl_Target.Location = New System.Drawing.Point(8, 48)
        Me.lbl_Target.Name = "lbl_Target"
        Me.lbl_Target.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Target.TabIndex = 23
        Me.lbl_Target.Text = "Trigger: "
        '
        'txt_Trigger
        '
        Me.txt_Trigger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Trigger.Enabled = False
        Me.txt_Trigger.Location = New System.Drawing.Point(8, 64)
        Me.txt_Trigger.Name = "txt_Trigger"
        Me.txt_Trigger.Size = New System.Drawing.Size(440, 21)
        Me.txt_Trigger.TabIndex = 24
        '
        'cb_Action
        '
        Me.cb_Action.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Action.FormattingEnabled = True
        Me.cb_Action.Location = New System.Drawing.Point(8, 24)
        Me.cb_Action.Name = "cb_Action"
        Me.cb_Action.Size = New System.Drawing.Size(440, 21)
        Me.cb_Action.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Action:"
        '
        'pcAction
        '
        Me.Controls.Add(Me.cb_Action)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbl_Target)
        Me.Controls.Add(Me.txt_Trigger)
        Me.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.Name = "pcAction"
        Me.Size = New System.Drawing.Size(454, 97)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
