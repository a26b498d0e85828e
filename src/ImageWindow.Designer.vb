<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageWindow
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
        Me.components = New System.ComponentModel.Container()
        Me.pb_ImagePreview = New System.Windows.Forms.PictureBox()
        Me.PictureContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyAndCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.pb_ImagePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PictureContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_ImagePreview
        '
        Me.pb_ImagePreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pb_ImagePreview.Location = New System.Drawing.Point(0, 0)
        Me.pb_ImagePreview.Name = "pb_ImagePreview"
        Me.pb_ImagePreview.Size = New System.Drawing.Size(284, 264)
        Me.pb_ImagePreview.TabIndex = 0
        Me.pb_ImagePreview.TabStop = False
        '
        'PictureContextMenu
        '
        Me.PictureContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyAndCloseToolStripMenuItem})
        Me.PictureContextMenu.Name = "PictureContextMenu"
        Me.PictureContextMenu.Size = New System.Drawing.Size(156, 26)
        '
        'CopyAndCloseToolStripMenuItem
        '
        Me.CopyAndCloseToolStripMenuItem.Name = "CopyAndCloseToolStripMenuItem"
        Me.CopyAndCloseToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CopyAndCloseToolStripMenuItem.Text = "Copy and &Close"
        '
        'ImageWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.pb_ImagePreview)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "ImageWindow"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image View"
        CType(Me.pb_ImagePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PictureContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pb_ImagePreview As System.Windows.Forms.PictureBox
    Friend WithEvents PictureContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyAndCloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
