Partial Class ccPowers
    Inherits ClassControl

    Friend WithEvents flp_Powers As System.Windows.Forms.FlowLayoutPanel

    Public Overrides Sub InitializeComponent()
        If Debug Then
            Exit Sub
        End If

        Me.flp_Powers = New System.Windows.Forms.FlowLayoutPanel

        ' 
        ' ccPowers
        ' 
        Me.SuspendLayout()

        ' 
        ' flp_Powers
        ' 
        Me.flp_Powers.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.flp_Powers.AutoScroll = True
        Me.flp_Powers.BackColor = System.Drawing.Color.White
        Me.flp_Powers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_Powers.Location = New System.Drawing.Point(8, 8)
        Me.flp_Powers.Name = "flp_Powers"
        Me.flp_Powers.Size = New System.Drawing.Size(440, 296)
        Me.flp_Powers.TabIndex = 2
        ' 
        ' ccPowers
        ' 
        Me.Controls.Add(Me.flp_Powers)
        Me.Font = New System.Drawing.Font("Monotype Corsiva", 8.25!)
        Me.Name = "ccWeight"
        Me.Size = New System.Drawing.Size(459, 316)
        Me.ResumeLayout(False)

    End Sub

End Class
