<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mitSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mitManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mitCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitRepeat = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ImportToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManageToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OptionsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.VOEPDataSet = New VOEP.VOEPDataSet()
        Me.SheetsDataSet = New VOEP.SheetsDataSet()
        Me.OrdersTableAdapter = New VOEP.VOEPDataSetTableAdapters.OrdersTableAdapter()
        Me.TechTableAdapter = New VOEP.VOEPDataSetTableAdapters.TechTableAdapter()
        Me.BordersTableAdapter = New VOEP.VOEPDataSetTableAdapters.BordersTableAdapter()
        Me.ControlOptionsTableAdapter = New VOEP.VOEPDataSetTableAdapters.ControlOptionsTableAdapter()
        Me.CountriesTableAdapter = New VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter()
        Me.FerryTableAdapter = New VOEP.VOEPDataSetTableAdapters.FerryTableAdapter()
        Me.LabelsTableAdapter = New VOEP.VOEPDataSetTableAdapters.LabelsTableAdapter()
        Me.PortsTableAdapter = New VOEP.VOEPDataSetTableAdapters.PortsTableAdapter()
        Me.IndexTableAdapter = New VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslGame = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblCountry = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblGame = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblTurn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sblTech = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mitDisclaimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitNew, Me.mitOpen, Me.mitImport, Me.ToolStripSeparator3, Me.mitSave, Me.mitExport, Me.ToolStripSeparator4, Me.mitManage, Me.ToolStripSeparator9, Me.mitCloseAll, Me.mitClose, Me.mitExit})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'mitNew
        '
        Me.mitNew.Image = CType(resources.GetObject("mitNew.Image"), System.Drawing.Image)
        Me.mitNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.mitNew.Name = "mitNew"
        Me.mitNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mitNew.Size = New System.Drawing.Size(146, 22)
        Me.mitNew.Text = "&New"
        '
        'mitOpen
        '
        Me.mitOpen.Image = CType(resources.GetObject("mitOpen.Image"), System.Drawing.Image)
        Me.mitOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.mitOpen.Name = "mitOpen"
        Me.mitOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mitOpen.Size = New System.Drawing.Size(146, 22)
        Me.mitOpen.Text = "&Open"
        '
        'mitImport
        '
        Me.mitImport.Image = My.Resources.Resources.application_get
        Me.mitImport.Name = "mitImport"
        Me.mitImport.Size = New System.Drawing.Size(146, 22)
        Me.mitImport.Text = "&Import"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
        '
        'mitSave
        '
        Me.mitSave.Image = CType(resources.GetObject("mitSave.Image"), System.Drawing.Image)
        Me.mitSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.mitSave.Name = "mitSave"
        Me.mitSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mitSave.Size = New System.Drawing.Size(146, 22)
        Me.mitSave.Text = "&Save"
        '
        'mitExport
        '
        Me.mitExport.Image = My.Resources.Resources.application_go
        Me.mitExport.Name = "mitExport"
        Me.mitExport.Size = New System.Drawing.Size(146, 22)
        Me.mitExport.Text = "&Export"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(143, 6)
        '
        'mitManage
        '
        Me.mitManage.Image = My.Resources.Resources.page_white_wrench
        Me.mitManage.Name = "mitManage"
        Me.mitManage.Size = New System.Drawing.Size(146, 22)
        Me.mitManage.Text = "&Manage"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(143, 6)
        '
        'mitCloseAll
        '
        Me.mitCloseAll.Name = "mitCloseAll"
        Me.mitCloseAll.Size = New System.Drawing.Size(146, 22)
        Me.mitCloseAll.Text = "C&lose All"
        '
        'mitClose
        '
        Me.mitClose.Name = "mitClose"
        Me.mitClose.Size = New System.Drawing.Size(146, 22)
        Me.mitClose.Text = "&Close"
        '
        'mitExit
        '
        Me.mitExit.Name = "mitExit"
        Me.mitExit.Size = New System.Drawing.Size(146, 22)
        Me.mitExit.Text = "E&xit"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.mitRepeat})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = My.Resources.Resources.page_gear
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'mitRepeat
        '
        Me.mitRepeat.Name = "mitRepeat"
        Me.mitRepeat.Size = New System.Drawing.Size(141, 22)
        Me.mitRepeat.Text = "&Repeat order"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Image = My.Resources.Resources.application_cascade
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Image = My.Resources.Resources.application_tile_vertical
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Image = My.Resources.Resources.application_tile_horizontal
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexToolStripMenuItem, Me.AboutToolStripMenuItem, Me.mitDisclaimer})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.IndexToolStripMenuItem.Text = "&Victory! Rulebook"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.ImportToolStripButton, Me.ToolStripSeparator7, Me.SaveToolStripButton, Me.ExportToolStripButton, Me.ToolStripSeparator1, Me.ManageToolStripButton, Me.OptionsToolStripButton, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        '
        'ImportToolStripButton
        '
        Me.ImportToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImportToolStripButton.Image = My.Resources.Resources.application_get
        Me.ImportToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportToolStripButton.Name = "ImportToolStripButton"
        Me.ImportToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ImportToolStripButton.Text = "Import"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        '
        'ExportToolStripButton
        '
        Me.ExportToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportToolStripButton.Image = My.Resources.Resources.application_go
        Me.ExportToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToolStripButton.Name = "ExportToolStripButton"
        Me.ExportToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ExportToolStripButton.Text = "Export"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ManageToolStripButton
        '
        Me.ManageToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ManageToolStripButton.Image = My.Resources.Resources.page_white_wrench
        Me.ManageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ManageToolStripButton.Name = "ManageToolStripButton"
        Me.ManageToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ManageToolStripButton.Text = "Manage"
        '
        'OptionsToolStripButton
        '
        Me.OptionsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OptionsToolStripButton.Image = My.Resources.Resources.page_gear
        Me.OptionsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionsToolStripButton.Name = "OptionsToolStripButton"
        Me.OptionsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OptionsToolStripButton.Text = "Options"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'VOEPDataSet
        '
        Me.VOEPDataSet.DataSetName = "VOEPDataSet"
        Me.VOEPDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SheetsDataSet
        '
        Me.SheetsDataSet.DataSetName = "SheetsDataSet"
        Me.SheetsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OrdersTableAdapter
        '
        Me.OrdersTableAdapter.ClearBeforeFill = True
        '
        'TechTableAdapter
        '
        Me.TechTableAdapter.ClearBeforeFill = True
        '
        'BordersTableAdapter
        '
        Me.BordersTableAdapter.ClearBeforeFill = True
        '
        'ControlOptionsTableAdapter
        '
        Me.ControlOptionsTableAdapter.ClearBeforeFill = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'FerryTableAdapter
        '
        Me.FerryTableAdapter.ClearBeforeFill = True
        '
        'LabelsTableAdapter
        '
        Me.LabelsTableAdapter.ClearBeforeFill = True
        '
        'PortsTableAdapter
        '
        Me.PortsTableAdapter.ClearBeforeFill = True
        '
        'IndexTableAdapter
        '
        Me.IndexTableAdapter.ClearBeforeFill = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslGame, Me.sblCountry, Me.sblGame, Me.sblTurn, Me.sblTech})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 710)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslGame
        '
        Me.tslGame.Name = "tslGame"
        Me.tslGame.Size = New System.Drawing.Size(0, 17)
        '
        'sblCountry
        '
        Me.sblCountry.AutoSize = False
        Me.sblCountry.Name = "sblCountry"
        Me.sblCountry.Size = New System.Drawing.Size(180, 17)
        Me.sblCountry.Text = "Country: --"
        Me.sblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sblGame
        '
        Me.sblGame.AutoSize = False
        Me.sblGame.Name = "sblGame"
        Me.sblGame.Size = New System.Drawing.Size(70, 17)
        Me.sblGame.Text = "Game: --"
        Me.sblGame.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sblTurn
        '
        Me.sblTurn.AutoSize = False
        Me.sblTurn.Name = "sblTurn"
        Me.sblTurn.Size = New System.Drawing.Size(70, 17)
        Me.sblTurn.Text = "Turn: --"
        Me.sblTurn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sblTech
        '
        Me.sblTech.AutoSize = False
        Me.sblTech.Name = "sblTech"
        Me.sblTech.Size = New System.Drawing.Size(120, 17)
        Me.sblTech.Text = "Tech: --"
        Me.sblTech.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mitDisclaimer
        '
        Me.mitDisclaimer.Name = "mitDisclaimer"
        Me.mitDisclaimer.Size = New System.Drawing.Size(167, 22)
        Me.mitDisclaimer.Text = "&Disclaimer"
        '
        'MDIParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 732)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Victory! Order Entry Program"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mitExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mitSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents VOEPDataSet As VOEP.VOEPDataSet
    Friend WithEvents SheetsDataSet As VOEP.SheetsDataSet
    Friend WithEvents OrdersTableAdapter As VOEP.VOEPDataSetTableAdapters.OrdersTableAdapter
    Friend WithEvents TechTableAdapter As VOEP.VOEPDataSetTableAdapters.TechTableAdapter
    Friend WithEvents BordersTableAdapter As VOEP.VOEPDataSetTableAdapters.BordersTableAdapter
    Friend WithEvents ControlOptionsTableAdapter As VOEP.VOEPDataSetTableAdapters.ControlOptionsTableAdapter
    Friend WithEvents CountriesTableAdapter As VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents FerryTableAdapter As VOEP.VOEPDataSetTableAdapters.FerryTableAdapter
    Friend WithEvents LabelsTableAdapter As VOEP.VOEPDataSetTableAdapters.LabelsTableAdapter
    Friend WithEvents PortsTableAdapter As VOEP.VOEPDataSetTableAdapters.PortsTableAdapter
    Friend WithEvents IndexTableAdapter As VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
    Friend WithEvents ExportToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mitImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslGame As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblCountry As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblGame As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblTurn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblTech As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mitManage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManageToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OptionsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mitRepeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitDisclaimer As System.Windows.Forms.ToolStripMenuItem
End Class
