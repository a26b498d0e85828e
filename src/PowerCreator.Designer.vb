<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PowerCreator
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PowerCreator))
        Me.wb_PowerHTML = New System.Windows.Forms.WebBrowser
        Me.pn_PowerHTML = New System.Windows.Forms.Panel
        Me.timer_CheckHTML = New System.Windows.Forms.Timer(Me.components)
        Me.PowerCreatorMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadPowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SavePowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.UploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmbeddedCSSSinglePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InlineCSSBlogPostsCrawlNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PNGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyFromWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PowerContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowSourcePowerContextMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.EmbeddedCSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InlineCSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.flp_PowerControls = New _4eClassCreator.NoScollFlowControlPanel
        Me.pn_PowerHTML.SuspendLayout()
        Me.PowerCreatorMenuStrip.SuspendLayout()
        Me.PowerContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'wb_PowerHTML
        '
        Me.wb_PowerHTML.AllowWebBrowserDrop = False
        Me.wb_PowerHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_PowerHTML.IsWebBrowserContextMenuEnabled = False
        Me.wb_PowerHTML.Location = New System.Drawing.Point(0, 0)
        Me.wb_PowerHTML.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_PowerHTML.Name = "wb_PowerHTML"
        Me.wb_PowerHTML.ScriptErrorsSuppressed = True
        Me.wb_PowerHTML.Size = New System.Drawing.Size(315, 702)
        Me.wb_PowerHTML.TabIndex = 1
        Me.wb_PowerHTML.WebBrowserShortcutsEnabled = False
        '
        'pn_PowerHTML
        '
        Me.pn_PowerHTML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn_PowerHTML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_PowerHTML.Controls.Add(Me.wb_PowerHTML)
        Me.pn_PowerHTML.Location = New System.Drawing.Point(461, 24)
        Me.pn_PowerHTML.Name = "pn_PowerHTML"
        Me.pn_PowerHTML.Size = New System.Drawing.Size(317, 704)
        Me.pn_PowerHTML.TabIndex = 2
        '
        'timer_CheckHTML
        '
        Me.timer_CheckHTML.Enabled = True
        '
        'PowerCreatorMenuStrip
        '
        Me.PowerCreatorMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.PowerCreatorMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.PowerCreatorMenuStrip.Name = "PowerCreatorMenuStrip"
        Me.PowerCreatorMenuStrip.Size = New System.Drawing.Size(786, 24)
        Me.PowerCreatorMenuStrip.TabIndex = 5
        Me.PowerCreatorMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPowerToolStripMenuItem, Me.LoadPowerToolStripMenuItem, Me.SavePowerToolStripMenuItem, Me.ToolStripSeparator1, Me.UploadToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ToolStripSeparator2, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewPowerToolStripMenuItem
        '
        Me.NewPowerToolStripMenuItem.Name = "NewPowerToolStripMenuItem"
        Me.NewPowerToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.NewPowerToolStripMenuItem.Text = "New Power"
        '
        'LoadPowerToolStripMenuItem
        '
        Me.LoadPowerToolStripMenuItem.Name = "LoadPowerToolStripMenuItem"
        Me.LoadPowerToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.LoadPowerToolStripMenuItem.Text = "Load Power..."
        '
        'SavePowerToolStripMenuItem
        '
        Me.SavePowerToolStripMenuItem.Name = "SavePowerToolStripMenuItem"
        Me.SavePowerToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SavePowerToolStripMenuItem.Text = "Save Power..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'UploadToolStripMenuItem
        '
        Me.UploadToolStripMenuItem.Enabled = False
        Me.UploadToolStripMenuItem.Name = "UploadToolStripMenuItem"
        Me.UploadToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.UploadToolStripMenuItem.Text = "Upload"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HTMLToolStripMenuItem, Me.ImageToolStripMenuItem, Me.PDFToolStripMenuItem, Me.TextToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmbeddedCSSSinglePageToolStripMenuItem, Me.InlineCSSBlogPostsCrawlNotesToolStripMenuItem})
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML"
        '
        'EmbeddedCSSSinglePageToolStripMenuItem
        '
        Me.EmbeddedCSSSinglePageToolStripMenuItem.Name = "EmbeddedCSSSinglePageToolStripMenuItem"
        Me.EmbeddedCSSSinglePageToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.EmbeddedCSSSinglePageToolStripMenuItem.Text = "Embedded CSS (single page)"
        '
        'InlineCSSBlogPostsCrawlNotesToolStripMenuItem
        '
        Me.InlineCSSBlogPostsCrawlNotesToolStripMenuItem.Name = "InlineCSSBlogPostsCrawlNotesToolStripMenuItem"
        Me.InlineCSSBlogPostsCrawlNotesToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.InlineCSSBlogPostsCrawlNotesToolStripMenuItem.Text = "Inline CSS (blog posts, crawl notes)"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BMPToolStripMenuItem, Me.PNGToolStripMenuItem, Me.CopyFromWindowToolStripMenuItem})
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.ImageToolStripMenuItem.Text = "Image"
        '
        'BMPToolStripMenuItem
        '
        Me.BMPToolStripMenuItem.Name = "BMPToolStripMenuItem"
        Me.BMPToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.BMPToolStripMenuItem.Text = "BMP"
        '
        'PNGToolStripMenuItem
        '
        Me.PNGToolStripMenuItem.Name = "PNGToolStripMenuItem"
        Me.PNGToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PNGToolStripMenuItem.Text = "PNG"
        '
        'CopyFromWindowToolStripMenuItem
        '
        Me.CopyFromWindowToolStripMenuItem.Name = "CopyFromWindowToolStripMenuItem"
        Me.CopyFromWindowToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.CopyFromWindowToolStripMenuItem.Text = "Copy/Display Image"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Enabled = False
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.PDFToolStripMenuItem.Text = "PDF..."
        '
        'TextToolStripMenuItem
        '
        Me.TextToolStripMenuItem.Enabled = False
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.TextToolStripMenuItem.Text = "Text..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'PowerContextMenu
        '
        Me.PowerContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowSourcePowerContextMenu, Me.ShowImageToolStripMenuItem})
        Me.PowerContextMenu.Name = "PowerContextMenu"
        Me.PowerContextMenu.Size = New System.Drawing.Size(151, 48)
        '
        'ShowSourcePowerContextMenu
        '
        Me.ShowSourcePowerContextMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmbeddedCSSToolStripMenuItem, Me.InlineCSSToolStripMenuItem})
        Me.ShowSourcePowerContextMenu.Name = "ShowSourcePowerContextMenu"
        Me.ShowSourcePowerContextMenu.Size = New System.Drawing.Size(150, 22)
        Me.ShowSourcePowerContextMenu.Text = "Show Source"
        '
        'EmbeddedCSSToolStripMenuItem
        '
        Me.EmbeddedCSSToolStripMenuItem.Name = "EmbeddedCSSToolStripMenuItem"
        Me.EmbeddedCSSToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EmbeddedCSSToolStripMenuItem.Text = "Embedded CSS"
        '
        'InlineCSSToolStripMenuItem
        '
        Me.InlineCSSToolStripMenuItem.Name = "InlineCSSToolStripMenuItem"
        Me.InlineCSSToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.InlineCSSToolStripMenuItem.Text = "Inline CSS"
        '
        'ShowImageToolStripMenuItem
        '
        Me.ShowImageToolStripMenuItem.Name = "ShowImageToolStripMenuItem"
        Me.ShowImageToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ShowImageToolStripMenuItem.Text = "Copy/Display Image"
        '
        'flp_PowerControls
        '
        Me.flp_PowerControls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flp_PowerControls.AutoScroll = True
        Me.flp_PowerControls.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.flp_PowerControls.BackColor = System.Drawing.Color.White
        Me.flp_PowerControls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flp_PowerControls.Location = New System.Drawing.Point(8, 24)
        Me.flp_PowerControls.Name = "flp_PowerControls"
        Me.flp_PowerControls.Size = New System.Drawing.Size(440, 704)
        Me.flp_PowerControls.TabIndex = 0
        '
        'PowerCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 732)
        Me.Controls.Add(Me.pn_PowerHTML)
        Me.Controls.Add(Me.flp_PowerControls)
        Me.Controls.Add(Me.PowerCreatorMenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.PowerCreatorMenuStrip
        Me.MinimumSize = New System.Drawing.Size(600, 768)
        Me.Name = "PowerCreator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "4e Power Creator"
        Me.pn_PowerHTML.ResumeLayout(False)
        Me.PowerCreatorMenuStrip.ResumeLayout(False)
        Me.PowerCreatorMenuStrip.PerformLayout()
        Me.PowerContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flp_PowerControls As _4eClassCreator.NoScollFlowControlPanel
    Friend WithEvents wb_PowerHTML As System.Windows.Forms.WebBrowser
    Friend WithEvents pn_PowerHTML As System.Windows.Forms.Panel
    Friend WithEvents timer_CheckHTML As System.Windows.Forms.Timer
    Friend WithEvents PowerCreatorMenuStrip As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewPowerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadPowerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SavePowerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents UploadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PowerContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowSourcePowerContextMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmbeddedCSSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InlineCSSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmbeddedCSSSinglePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InlineCSSBlogPostsCrawlNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PNGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyFromWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
