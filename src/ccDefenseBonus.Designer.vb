Partial Public Class ccDefenseBonus
    Inherits ClassControl

    Friend WithEvents nup_Fortitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nup_Reflex As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nup_Will As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()
        If WhatToShow.GUI = False Then
            Exit Sub
        End If

        Me.Label1 = New System.Windows.Forms.Label
        Me.nup_Fortitude = New System.Windows.Forms.NumericUpDown
        Me.nup_Reflex = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nup_Will = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.nup_Fortitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_Reflex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_Will, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fortitude:"
        '
        'nup_Fortitude
        '
        Me.nup_Fortitude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_Fortitude.Location = New System.Drawing.Point(8, 24)
        Me.nup_Fortitude.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_Fortitude.Name = "nup_Fortitude"
        Me.nup_Fortitude.ReadOnly = True
        Me.nup_Fortitude.Size = New System.Drawing.Size(384, 21)
        Me.nup_Fortitude.TabIndex = 1
        '
        'nup_Reflex
        '
        Me.nup_Reflex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_Reflex.Location = New System.Drawing.Point(8, 64)
        Me.nup_Reflex.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_Reflex.Name = "nup_Reflex"
        Me.nup_Reflex.ReadOnly = True
        Me.nup_Reflex.Size = New System.Drawing.Size(384, 21)
        Me.nup_Reflex.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Reflex:"
        '
        'nup_Will
        '
        Me.nup_Will.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_Will.Location = New System.Drawing.Point(8, 104)
        Me.nup_Will.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_Will.Name = "nup_Will"
        Me.nup_Will.ReadOnly = True
        Me.nup_Will.Size = New System.Drawing.Size(384, 21)
        Me.nup_Will.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Will:"
        '
        'ccDefenseBonus
        '
        Me.Controls.Add(Me.nup_Will)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nup_Reflex)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nup_Fortitude)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccDefenseBonus"
        Me.Size = New System.Drawing.Size(398, 137)
        CType(Me.nup_Fortitude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_Reflex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_Will, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
