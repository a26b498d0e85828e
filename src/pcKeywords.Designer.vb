Partial Class pcKeywords
    Inherits _4eClassCreator.PowerControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clb_PowerSources As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clb_DamageTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clb_EffectTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents clb_Accessories As System.Windows.Forms.CheckedListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clb_PowerSources = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.clb_DamageTypes = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.clb_EffectTypes = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.clb_Accessories = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Power Sources:"
        '
        'clb_PowerSources
        '
        Me.clb_PowerSources.CheckOnClick = True
        Me.clb_PowerSources.FormattingEnabled = True
        Me.clb_PowerSources.Location = New System.Drawing.Point(8, 24)
        Me.clb_PowerSources.Name = "clb_PowerSources"
        Me.clb_PowerSources.Size = New System.Drawing.Size(216, 84)
        Me.clb_PowerSources.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Damage Types:"
        '
        'clb_DamageTypes
        '
        Me.clb_DamageTypes.CheckOnClick = True
        Me.clb_DamageTypes.FormattingEnabled = True
        Me.clb_DamageTypes.Location = New System.Drawing.Point(232, 24)
        Me.clb_DamageTypes.Name = "clb_DamageTypes"
        Me.clb_DamageTypes.Size = New System.Drawing.Size(216, 84)
        Me.clb_DamageTypes.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Effect Types:"
        '
        'clb_EffectTypes
        '
        Me.clb_EffectTypes.CheckOnClick = True
        Me.clb_EffectTypes.FormattingEnabled = True
        Me.clb_EffectTypes.Location = New System.Drawing.Point(8, 128)
        Me.clb_EffectTypes.Name = "clb_EffectTypes"
        Me.clb_EffectTypes.Size = New System.Drawing.Size(216, 84)
        Me.clb_EffectTypes.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Accessories:"
        '
        'clb_Accessories
        '
        Me.clb_Accessories.CheckOnClick = True
        Me.clb_Accessories.FormattingEnabled = True
        Me.clb_Accessories.Location = New System.Drawing.Point(232, 128)
        Me.clb_Accessories.Name = "clb_Accessories"
        Me.clb_Accessories.Size = New System.Drawing.Size(216, 84)
        Me.clb_Accessories.TabIndex = 3
        '
        'pcKeywords
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clb_PowerSources)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.clb_DamageTypes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.clb_EffectTypes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.clb_Accessories)
        Me.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.Name = "pcKeywords"
        Me.Size = New System.Drawing.Size(454, 212)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
