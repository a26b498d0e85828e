Partial Class pcGeneral
    Inherits _4eClassCreator.PowerControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_HoverName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Usage As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_ClassName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Level As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_Periodical As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_HoverName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Usage = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_ClassName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Level = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_Periodical = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Power Name:"
        '
        'lbl_Name
        '
        Me.lbl_Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Name.Location = New System.Drawing.Point(8, 24)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(440, 21)
        Me.lbl_Name.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Hover Name:"
        '
        'lbl_HoverName
        '
        Me.lbl_HoverName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_HoverName.Location = New System.Drawing.Point(8, 64)
        Me.lbl_HoverName.Name = "lbl_HoverName"
        Me.lbl_HoverName.Size = New System.Drawing.Size(440, 21)
        Me.lbl_HoverName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Usage:"
        '
        'lbl_Usage
        '
        Me.lbl_Usage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl_Usage.Location = New System.Drawing.Point(8, 104)
        Me.lbl_Usage.Name = "lbl_Usage"
        Me.lbl_Usage.Size = New System.Drawing.Size(140, 21)
        Me.lbl_Usage.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(156, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Class:"
        '
        'txt_ClassName
        '
        Me.txt_ClassName.Location = New System.Drawing.Point(156, 104)
        Me.txt_ClassName.Name = "txt_ClassName"
        Me.txt_ClassName.Size = New System.Drawing.Size(140, 21)
        Me.txt_ClassName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Level:"
        '
        'txt_Level
        '
        Me.txt_Level.Location = New System.Drawing.Point(304, 104)
        Me.txt_Level.Name = "txt_Level"
        Me.txt_Level.Size = New System.Drawing.Size(60, 21)
        Me.txt_Level.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(372, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Periodical:"
        '
        'cb_Periodical
        '
        Me.cb_Periodical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Periodical.Location = New System.Drawing.Point(372, 104)
        Me.cb_Periodical.Name = "cb_Periodical"
        Me.cb_Periodical.Size = New System.Drawing.Size(76, 21)
        Me.cb_Periodical.TabIndex = 5
        '
        'pcGeneral
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_HoverName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Usage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_ClassName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_Level)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cb_Periodical)
        Me.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.Name = "pcGeneral"
        Me.Size = New System.Drawing.Size(454, 136)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
