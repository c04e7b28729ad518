<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolbarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensorsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccelerometerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IrCameraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportToolButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveAsToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(790, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenuItem, Me.OpenMenuItem, Me.ToolStripSeparator3, Me.SaveAsMenuItem, Me.ExportMenuItem, Me.ToolStripSeparator4, Me.ExitMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "mn1"
        Me.FileMenu.Size = New System.Drawing.Size(40, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewMenuItem
        '
        Me.NewMenuItem.Image = CType(resources.GetObject("mn11.Image"), System.Drawing.Image)
        Me.NewMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewMenuItem.Name = "mn11"
        Me.NewMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.NewMenuItem.Text = "&Új"
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Image = CType(resources.GetObject("mn12.Image"), System.Drawing.Image)
        Me.OpenMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenMenuItem.Name = "mn12"
        Me.OpenMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OpenMenuItem.Text = "&Megnyitás"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(213, 6)
        '
        'SaveAsMenuItem
        '
        Me.SaveAsMenuItem.Image = Global.wiifiz.My.Resources.Resources.flopi
        Me.SaveAsMenuItem.Name = "mn13"
        Me.SaveAsMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SaveAsMenuItem.Text = "&Mentés másként"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Image = CType(resources.GetObject("mn14.Image"), System.Drawing.Image)
        Me.ExportMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExportMenuItem.Name = "mn14"
        Me.ExportMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ExportMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ExportMenuItem.Text = "&Export Excelbe"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(213, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "mn15"
        Me.ExitMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ExitMenuItem.Text = "E&xit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarMenuItem, Me.StatusBarMenuItem})
        Me.ViewMenu.Name = "mn2"
        Me.ViewMenu.Size = New System.Drawing.Size(48, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolbarMenuItem
        '
        Me.ToolbarMenuItem.Checked = True
        Me.ToolbarMenuItem.CheckOnClick = True
        Me.ToolbarMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolbarMenuItem.Name = "mn21"
        Me.ToolbarMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ToolbarMenuItem.Text = "&Toolbar"
        '
        'StatusBarMenuItem
        '
        Me.StatusBarMenuItem.Checked = True
        Me.StatusBarMenuItem.CheckOnClick = True
        Me.StatusBarMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarMenuItem.Name = "mn22"
        Me.StatusBarMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.StatusBarMenuItem.Text = "&Status Bar"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SensorsMenuItem, Me.LanguageMenuItem})
        Me.ToolsMenu.Name = "mn3"
        Me.ToolsMenu.Size = New System.Drawing.Size(51, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'SensorsMenuItem
        '
        Me.SensorsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccelerometerMenuItem, Me.IrCameraMenuItem})
        Me.SensorsMenuItem.Name = "mn31"
        Me.SensorsMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SensorsMenuItem.Text = "&Érzékelő"
        '
        'AccelerometerMenuItem
        '
        Me.AccelerometerMenuItem.Checked = True
        Me.AccelerometerMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AccelerometerMenuItem.Name = "mn311"
        Me.AccelerometerMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AccelerometerMenuItem.Text = "&Gyorsulás"
        '
        'IrCameraMenuItem
        '
        Me.IrCameraMenuItem.Name = "mn312"
        Me.IrCameraMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.IrCameraMenuItem.Text = "&IR kamera"
        '
        'LanguageMenuItem
        '
        Me.LanguageMenuItem.Name = "mn32"
        Me.LanguageMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LanguageMenuItem.Text = "Nyelv"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowMenuItem, Me.CascadeMenuItem, Me.TileVerticalMenuItem, Me.TileHorizontalMenuItem, Me.CloseAllMenuItem, Me.ArrangeIconsMenuItem})
        Me.WindowsMenu.Name = "mn4"
        Me.WindowsMenu.Size = New System.Drawing.Size(72, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowMenuItem
        '
        Me.NewWindowMenuItem.Name = "mn41"
        Me.NewWindowMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NewWindowMenuItem.Text = "&New Window"
        '
        'CascadeMenuItem
        '
        Me.CascadeMenuItem.Name = "mn42"
        Me.CascadeMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CascadeMenuItem.Text = "&Cascade"
        '
        'TileVerticalMenuItem
        '
        Me.TileVerticalMenuItem.Name = "mn43"
        Me.TileVerticalMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TileVerticalMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalMenuItem
        '
        Me.TileHorizontalMenuItem.Name = "mn44"
        Me.TileHorizontalMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TileHorizontalMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllMenuItem
        '
        Me.CloseAllMenuItem.Name = "mn45"
        Me.CloseAllMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CloseAllMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsMenuItem
        '
        Me.ArrangeIconsMenuItem.Name = "mn46"
        Me.ArrangeIconsMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ArrangeIconsMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "mn5"
        Me.HelpMenu.Size = New System.Drawing.Size(45, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsMenuItem
        '
        Me.ContentsMenuItem.Name = "mn51"
        Me.ContentsMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ContentsMenuItem.Text = "&Contents"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "mn52"
        Me.AboutMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutMenuItem.Text = "&About ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolButton, Me.OpenToolButton, Me.ExportToolButton, Me.SaveAsToolButton, Me.ToolStripSeparator2})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(790, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolButton
        '
        Me.NewToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolButton.Image = CType(resources.GetObject("mt1.Image"), System.Drawing.Image)
        Me.NewToolButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolButton.Name = "mt1"
        Me.NewToolButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolButton.Text = "New"
        '
        'OpenToolButton
        '
        Me.OpenToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolButton.Image = CType(resources.GetObject("mt2.Image"), System.Drawing.Image)
        Me.OpenToolButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolButton.Name = "mt2"
        Me.OpenToolButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolButton.Text = "Open"
        '
        'ExportToolButton
        '
        Me.ExportToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportToolButton.Image = CType(resources.GetObject("mt3.Image"), System.Drawing.Image)
        Me.ExportToolButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExportToolButton.Name = "mt3"
        Me.ExportToolButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportToolButton.Text = "Exort to Excel"
        '
        'SaveAsToolButton
        '
        Me.SaveAsToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveAsToolButton.Image = CType(resources.GetObject("mt4.Image"), System.Drawing.Image)
        Me.SaveAsToolButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveAsToolButton.Name = "mt4"
        Me.SaveAsToolButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveAsToolButton.Text = "Save As"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(790, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(44, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'SaveDialog
        '
        Me.SaveDialog.Filter = "(*.xls)|*.xls"
        '
        'OpenDialog
        '
        Me.OpenDialog.FileName = "OpenFileDialog1"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "wiifizhu.chm"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 613)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDP"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Text = "Wiifiz_2009"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SensorsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents NewToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccelerometerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IrCameraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents LanguageMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
