<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HitHelper
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rb_WeaponDamage = New System.Windows.Forms.RadioButton()
        Me.rb_Dice = New System.Windows.Forms.RadioButton()
        Me.cb_Die = New System.Windows.Forms.ComboBox()
        Me.tb_WeaponDamage = New System.Windows.Forms.TrackBar()
        Me.nupNumberOfDice = New System.Windows.Forms.NumericUpDown()
        Me.cb_DamageModifier = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_WeaponValue = New System.Windows.Forms.Label()
        Me.cb_DamageScales = New System.Windows.Forms.CheckBox()
        CType(Me.tb_WeaponDamage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupNumberOfDice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rb_WeaponDamage
        '
        Me.rb_WeaponDamage.AutoSize = True
        Me.rb_WeaponDamage.Checked = True
        Me.rb_WeaponDamage.Location = New System.Drawing.Point(8, 8)
        Me.rb_WeaponDamage.Name = "rb_WeaponDamage"
        Me.rb_WeaponDamage.Size = New System.Drawing.Size(106, 17)
        Me.rb_WeaponDamage.TabIndex = 0
        Me.rb_WeaponDamage.TabStop = True
        Me.rb_WeaponDamage.Text = "Weapon Damage"
        Me.rb_WeaponDamage.UseVisualStyleBackColor = True
        '
        'rb_Dice
        '
        Me.rb_Dice.AutoSize = True
        Me.rb_Dice.Location = New System.Drawing.Point(8, 64)
        Me.rb_Dice.Name = "rb_Dice"
        Me.rb_Dice.Size = New System.Drawing.Size(45, 17)
        Me.rb_Dice.TabIndex = 1
        Me.rb_Dice.Text = "Dice"
        Me.rb_Dice.UseVisualStyleBackColor = True
        '
        'cb_Die
        '
        Me.cb_Die.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Die.Enabled = False
        Me.cb_Die.FormattingEnabled = True
        Me.cb_Die.Location = New System.Drawing.Point(56, 88)
        Me.cb_Die.Name = "cb_Die"
        Me.cb_Die.Size = New System.Drawing.Size(128, 21)
        Me.cb_Die.TabIndex = 2
        '
        'tb_WeaponDamage
        '
        Me.tb_WeaponDamage.Location = New System.Drawing.Point(0, 24)
        Me.tb_WeaponDamage.Minimum = 1
        Me.tb_WeaponDamage.Name = "tb_WeaponDamage"
        Me.tb_WeaponDamage.Size = New System.Drawing.Size(128, 45)
        Me.tb_WeaponDamage.TabIndex = 3
        Me.tb_WeaponDamage.Value = 1
        '
        'nupNumberOfDice
        '
        Me.nupNumberOfDice.Enabled = False
        Me.nupNumberOfDice.Location = New System.Drawing.Point(8, 88)
        Me.nupNumberOfDice.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nupNumberOfDice.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupNumberOfDice.Name = "nupNumberOfDice"
        Me.nupNumberOfDice.Size = New System.Drawing.Size(40, 21)
        Me.nupNumberOfDice.TabIndex = 4
        Me.nupNumberOfDice.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cb_DamageModifier
        '
        Me.cb_DamageModifier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_DamageModifier.FormattingEnabled = True
        Me.cb_DamageModifier.Location = New System.Drawing.Point(8, 144)
        Me.cb_DamageModifier.Name = "cb_DamageModifier"
        Me.cb_DamageModifier.Size = New System.Drawing.Size(176, 21)
        Me.cb_DamageModifier.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Damage Modifier"
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(8, 200)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(72, 32)
        Me.btn_OK.TabIndex = 7
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(112, 200)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(72, 32)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'lbl_WeaponValue
        '
        Me.lbl_WeaponValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_WeaponValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WeaponValue.Location = New System.Drawing.Point(128, 16)
        Me.lbl_WeaponValue.Name = "lbl_WeaponValue"
        Me.lbl_WeaponValue.Size = New System.Drawing.Size(56, 32)
        Me.lbl_WeaponValue.TabIndex = 16
        Me.lbl_WeaponValue.Text = "1"
        Me.lbl_WeaponValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_DamageScales
        '
        Me.cb_DamageScales.AutoSize = True
        Me.cb_DamageScales.Location = New System.Drawing.Point(8, 176)
        Me.cb_DamageScales.Name = "cb_DamageScales"
        Me.cb_DamageScales.Size = New System.Drawing.Size(113, 17)
        Me.cb_DamageScales.TabIndex = 17
        Me.cb_DamageScales.Text = "Damage Scales?"
        Me.cb_DamageScales.UseVisualStyleBackColor = True
        '
        'HitHelper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(189, 242)
        Me.Controls.Add(Me.cb_DamageScales)
        Me.Controls.Add(Me.rb_Dice)
        Me.Controls.Add(Me.lbl_WeaponValue)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_DamageModifier)
        Me.Controls.Add(Me.nupNumberOfDice)
        Me.Controls.Add(Me.tb_WeaponDamage)
        Me.Controls.Add(Me.cb_Die)
        Me.Controls.Add(Me.rb_WeaponDamage)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "HitHelper"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Damage Helper"
        CType(Me.tb_WeaponDamage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupNumberOfDice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rb_WeaponDamage As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Dice As System.Windows.Forms.RadioButton
    Friend WithEvents cb_Die As System.Windows.Forms.ComboBox
    Friend WithEvents tb_WeaponDamage As System.Windows.Forms.TrackBar
    Friend WithEvents nupNumberOfDice As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_DamageModifier As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_WeaponValue As System.Windows.Forms.Label
    Friend WithEvents cb_DamageScales As System.Windows.Forms.CheckBox
End Class
