<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScreenDock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScreenDock))
        Me.hgDock = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.btnScreenDocExit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnScreenDocAbout = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnScreenDocSettings = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnScreenDockMore = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnHelp = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnScreenDockDock = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.btnHGScreenDockClose = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.hgSettings = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonPanel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.tabSettings = New System.Windows.Forms.TabControl
        Me.tpDocking = New System.Windows.Forms.TabPage
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.optHorizontal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optVertical = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.txtListenFor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkMinimizeOnStart = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkHotKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.dbtnScreen = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.cmnuScreenSelection = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonPanel5 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cMnuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.txtRegKey = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtRegKey2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.hgDock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hgDock.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hgDock.Panel.SuspendLayout()
        Me.hgDock.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.hgSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hgSettings.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hgSettings.Panel.SuspendLayout()
        Me.hgSettings.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel6.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tpDocking.SuspendLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel5.SuspendLayout()
        Me.cMnuTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'hgDock
        '
        Me.hgDock.AllowButtonSpecToolTips = True
        Me.hgDock.AutoCollapseArrow = False
        Me.hgDock.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnScreenDocExit, Me.btnScreenDocAbout, Me.btnScreenDocSettings, Me.btnScreenDockMore, Me.btnHelp, Me.btnScreenDockDock, Me.btnHGScreenDockClose})
        Me.hgDock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hgDock.HeaderPositionPrimary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.hgDock.HeaderVisibleSecondary = False
        Me.hgDock.Location = New System.Drawing.Point(0, 0)
        Me.hgDock.Margin = New System.Windows.Forms.Padding(0)
        Me.hgDock.Name = "hgDock"
        '
        'hgDock.Panel
        '
        Me.hgDock.Panel.Controls.Add(Me.KryptonPanel1)
        Me.hgDock.Size = New System.Drawing.Size(426, 324)
        Me.hgDock.TabIndex = 1
        Me.hgDock.ValuesPrimary.Description = ""
        Me.hgDock.ValuesPrimary.Heading = ""
        Me.hgDock.ValuesPrimary.Image = Nothing
        Me.hgDock.ValuesSecondary.Description = ""
        Me.hgDock.ValuesSecondary.Heading = "Description"
        Me.hgDock.ValuesSecondary.Image = Nothing
        '
        'btnScreenDocExit
        '
        Me.btnScreenDocExit.ExtraText = ""
        Me.btnScreenDocExit.Image = My.Resources.Resources.stop_16
        Me.btnScreenDocExit.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.FixedTop
        Me.btnScreenDocExit.Text = ""
        Me.btnScreenDocExit.ToolTipBody = "Exit out of Screen Doc"
        Me.btnScreenDocExit.ToolTipTitle = "Exit"
        Me.btnScreenDocExit.UniqueName = "BBA0444027E64ABDBBA0444027E64ABD"
        '
        'btnScreenDocAbout
        '
        Me.btnScreenDocAbout.ExtraText = ""
        Me.btnScreenDocAbout.Image = My.Resources.Resources.page_edit
        Me.btnScreenDocAbout.Text = ""
        Me.btnScreenDocAbout.ToolTipBody = "Screen Dock Information"
        Me.btnScreenDocAbout.ToolTipTitle = "About"
        Me.btnScreenDocAbout.UniqueName = "2896C4155C3E43EF2896C4155C3E43EF"
        '
        'btnScreenDocSettings
        '
        Me.btnScreenDocSettings.ExtraText = ""
        Me.btnScreenDocSettings.Image = My.Resources.Resources.icon_settings
        Me.btnScreenDocSettings.Text = ""
        Me.btnScreenDocSettings.ToolTipBody = "Customize your Settings"
        Me.btnScreenDocSettings.ToolTipTitle = "Settings"
        Me.btnScreenDocSettings.UniqueName = "C51782535398461EC51782535398461E"
        '
        'btnScreenDockMore
        '
        Me.btnScreenDockMore.ExtraText = ""
        Me.btnScreenDockMore.Image = Nothing
        Me.btnScreenDockMore.Text = ""
        Me.btnScreenDockMore.ToolTipBody = "View More Options"
        Me.btnScreenDockMore.ToolTipTitle = "More"
        Me.btnScreenDockMore.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.btnScreenDockMore.UniqueName = "9FC99E7C2DE44E489FC99E7C2DE44E48"
        '
        'btnHelp
        '
        Me.btnHelp.ExtraText = ""
        Me.btnHelp.Image = My.Resources.Resources.icon_info
        Me.btnHelp.Text = ""
        Me.btnHelp.ToolTipBody = "View Help Information"
        Me.btnHelp.ToolTipTitle = "Help"
        Me.btnHelp.UniqueName = "9FC3E79409664D5D9FC3E79409664D5D"
        '
        'btnScreenDockDock
        '
        Me.btnScreenDockDock.ExtraText = ""
        Me.btnScreenDockDock.Image = My.Resources.Resources.Computer_File_008
        Me.btnScreenDockDock.Text = ""
        Me.btnScreenDockDock.ToolTipBody = "Sort Windows"
        Me.btnScreenDockDock.ToolTipTitle = "Sort"
        Me.btnScreenDockDock.UniqueName = "A7847E6496AD47A2A7847E6496AD47A2"
        '
        'btnHGScreenDockClose
        '
        Me.btnHGScreenDockClose.ExtraText = ""
        Me.btnHGScreenDockClose.Image = Nothing
        Me.btnHGScreenDockClose.Text = ""
        Me.btnHGScreenDockClose.ToolTipBody = "Minimize Screen Doc"
        Me.btnHGScreenDockClose.ToolTipTitle = "Minimize"
        Me.btnHGScreenDockClose.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.FormMin
        Me.btnHGScreenDockClose.UniqueName = "7B66B39738E744517B66B39738E74451"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.hgSettings)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(397, 322)
        Me.KryptonPanel1.TabIndex = 1
        '
        'hgSettings
        '
        Me.hgSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hgSettings.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.hgSettings.HeaderVisibleSecondary = False
        Me.hgSettings.Location = New System.Drawing.Point(0, 0)
        Me.hgSettings.Name = "hgSettings"
        '
        'hgSettings.Panel
        '
        Me.hgSettings.Panel.Controls.Add(Me.KryptonPanel2)
        Me.hgSettings.Size = New System.Drawing.Size(397, 322)
        Me.hgSettings.TabIndex = 0
        Me.hgSettings.Text = "Settings"
        Me.hgSettings.ValuesPrimary.Description = ""
        Me.hgSettings.ValuesPrimary.Heading = "Settings"
        Me.hgSettings.ValuesPrimary.Image = My.Resources.Resources.icon_settings
        Me.hgSettings.ValuesSecondary.Description = ""
        Me.hgSettings.ValuesSecondary.Heading = "Description"
        Me.hgSettings.ValuesSecondary.Image = Nothing
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonPanel6)
        Me.KryptonPanel2.Controls.Add(Me.KryptonPanel5)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(395, 300)
        Me.KryptonPanel2.TabIndex = 0
        '
        'KryptonPanel6
        '
        Me.KryptonPanel6.Controls.Add(Me.tabSettings)
        Me.KryptonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel6.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel6.Name = "KryptonPanel6"
        Me.KryptonPanel6.Size = New System.Drawing.Size(395, 263)
        Me.KryptonPanel6.TabIndex = 7
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.tpDocking)
        Me.tabSettings.Controls.Add(Me.tpGeneral)
        Me.tabSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSettings.Location = New System.Drawing.Point(0, 0)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SelectedIndex = 0
        Me.tabSettings.Size = New System.Drawing.Size(395, 263)
        Me.tabSettings.TabIndex = 5
        '
        'tpDocking
        '
        Me.tpDocking.Controls.Add(Me.KryptonPanel4)
        Me.tpDocking.Location = New System.Drawing.Point(4, 22)
        Me.tpDocking.Name = "tpDocking"
        Me.tpDocking.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDocking.Size = New System.Drawing.Size(387, 237)
        Me.tpDocking.TabIndex = 0
        Me.tpDocking.Text = "Docking"
        Me.tpDocking.UseVisualStyleBackColor = True
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel4.Controls.Add(Me.optHorizontal)
        Me.KryptonPanel4.Controls.Add(Me.optVertical)
        Me.KryptonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel4.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(381, 231)
        Me.KryptonPanel4.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(13, 4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(73, 25)
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.Text = "Split Mode:"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Split Mode:"
        '
        'optHorizontal
        '
        Me.optHorizontal.Location = New System.Drawing.Point(15, 25)
        Me.optHorizontal.Name = "optHorizontal"
        Me.optHorizontal.Size = New System.Drawing.Size(74, 19)
        Me.optHorizontal.TabIndex = 1
        Me.optHorizontal.Text = "Horizontal"
        Me.optHorizontal.Values.ExtraText = ""
        Me.optHorizontal.Values.Image = Nothing
        Me.optHorizontal.Values.Text = "Horizontal"
        '
        'optVertical
        '
        Me.optVertical.Location = New System.Drawing.Point(15, 47)
        Me.optVertical.Name = "optVertical"
        Me.optVertical.Size = New System.Drawing.Size(59, 19)
        Me.optVertical.TabIndex = 2
        Me.optVertical.Text = "Vertical"
        Me.optVertical.Values.ExtraText = ""
        Me.optVertical.Values.Image = Nothing
        Me.optVertical.Values.Text = "Vertical"
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.KryptonPanel3)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(387, 237)
        Me.tpGeneral.TabIndex = 1
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.txtRegKey2)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel3.Controls.Add(Me.txtRegKey)
        Me.KryptonPanel3.Controls.Add(Me.txtListenFor)
        Me.KryptonPanel3.Controls.Add(Me.chkMinimizeOnStart)
        Me.KryptonPanel3.Controls.Add(Me.chkHotKey)
        Me.KryptonPanel3.Controls.Add(Me.dbtnScreen)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel3.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(381, 231)
        Me.KryptonPanel3.TabIndex = 0
        '
        'txtListenFor
        '
        Me.txtListenFor.Location = New System.Drawing.Point(106, 12)
        Me.txtListenFor.MaxLength = 1
        Me.txtListenFor.Name = "txtListenFor"
        Me.txtListenFor.Size = New System.Drawing.Size(31, 22)
        Me.txtListenFor.TabIndex = 3
        Me.txtListenFor.Text = "Q"
        '
        'chkMinimizeOnStart
        '
        Me.chkMinimizeOnStart.Location = New System.Drawing.Point(12, 37)
        Me.chkMinimizeOnStart.Name = "chkMinimizeOnStart"
        Me.chkMinimizeOnStart.Size = New System.Drawing.Size(125, 19)
        Me.chkMinimizeOnStart.TabIndex = 2
        Me.chkMinimizeOnStart.Text = "Minimize on Startup"
        Me.chkMinimizeOnStart.Values.ExtraText = ""
        Me.chkMinimizeOnStart.Values.Image = Nothing
        Me.chkMinimizeOnStart.Values.Text = "Minimize on Startup"
        '
        'chkHotKey
        '
        Me.chkHotKey.Location = New System.Drawing.Point(12, 12)
        Me.chkHotKey.Name = "chkHotKey"
        Me.chkHotKey.Size = New System.Drawing.Size(94, 19)
        Me.chkHotKey.TabIndex = 1
        Me.chkHotKey.Text = "Listen for Alt+"
        Me.chkHotKey.Values.ExtraText = ""
        Me.chkHotKey.Values.Image = Nothing
        Me.chkHotKey.Values.Text = "Listen for Alt+"
        '
        'dbtnScreen
        '
        Me.dbtnScreen.DropDownOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.dbtnScreen.KryptonContextMenu = Me.cmnuScreenSelection
        Me.dbtnScreen.Location = New System.Drawing.Point(33, 139)
        Me.dbtnScreen.Name = "dbtnScreen"
        Me.dbtnScreen.Size = New System.Drawing.Size(137, 25)
        Me.dbtnScreen.TabIndex = 0
        Me.dbtnScreen.Text = "Screen Selection"
        Me.ToolTip1.SetToolTip(Me.dbtnScreen, "Select Screen to Control")
        Me.dbtnScreen.Values.ExtraText = ""
        Me.dbtnScreen.Values.Image = CType(resources.GetObject("dbtnScreen.Values.Image"), System.Drawing.Image)
        Me.dbtnScreen.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.dbtnScreen.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.dbtnScreen.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.dbtnScreen.Values.Text = "Screen Selection"
        Me.dbtnScreen.Visible = False
        '
        'cmnuScreenSelection
        '
        Me.cmnuScreenSelection.Tag = Nothing
        '
        'KryptonPanel5
        '
        Me.KryptonPanel5.Controls.Add(Me.btnSave)
        Me.KryptonPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonPanel5.Location = New System.Drawing.Point(0, 263)
        Me.KryptonPanel5.Name = "KryptonPanel5"
        Me.KryptonPanel5.Size = New System.Drawing.Size(395, 37)
        Me.KryptonPanel5.TabIndex = 6
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(314, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(71, 27)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.Values.ExtraText = ""
        Me.btnSave.Values.Image = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSave.Values.Text = "&Save"
        '
        'cMnuTray
        '
        Me.cMnuTray.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cMnuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.ToolStripMenuItem1, Me.RestoreToolStripMenuItem, Me.SortToolStripMenuItem})
        Me.cMnuTray.Name = "cMnuTray"
        Me.cMnuTray.Size = New System.Drawing.Size(114, 76)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.stop_16
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(110, 6)
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Image = My.Resources.Resources.interface_browser
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.RestoreToolStripMenuItem.Text = "Restore"
        '
        'SortToolStripMenuItem
        '
        Me.SortToolStripMenuItem.Image = My.Resources.Resources.Computer_File_008
        Me.SortToolStripMenuItem.Name = "SortToolStripMenuItem"
        Me.SortToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.SortToolStripMenuItem.Text = "Sort"
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.ExtraText = ""
        Me.KryptonContextMenuHeading1.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuHeading1.Text = "Screens"
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Checked = True
        Me.KryptonContextMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KryptonContextMenuItem1.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem1.Text = "Secondary Display"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.ImageTransparentColor = System.Drawing.Color.Empty
        Me.KryptonContextMenuItem2.Text = "Primary Display"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Documents and Settings\user\My Documents\My Pictures\ScreenDoc\SCREENDOC.HLP"
        '
        'txtRegKey
        '
        Me.txtRegKey.Location = New System.Drawing.Point(112, 198)
        Me.txtRegKey.Name = "txtRegKey"
        Me.txtRegKey.Size = New System.Drawing.Size(189, 22)
        Me.txtRegKey.TabIndex = 4
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 198)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(94, 19)
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Text = "Registration Key:"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Registration Key:"
        '
        'txtRegKey2
        '
        Me.txtRegKey2.Location = New System.Drawing.Point(313, 198)
        Me.txtRegKey2.MaxLength = 1
        Me.txtRegKey2.Name = "txtRegKey2"
        Me.txtRegKey2.Size = New System.Drawing.Size(19, 22)
        Me.txtRegKey2.TabIndex = 6
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(299, 201)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(15, 19)
        Me.KryptonLabel3.TabIndex = 7
        Me.KryptonLabel3.Text = "-"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "-"
        '
        'frmScreenDock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 324)
        Me.Controls.Add(Me.hgDock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScreenDock"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.TopMost = True
        CType(Me.hgDock.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hgDock.Panel.ResumeLayout(False)
        CType(Me.hgDock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hgDock.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.hgSettings.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hgSettings.Panel.ResumeLayout(False)
        CType(Me.hgSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hgSettings.ResumeLayout(False)
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel6.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.tpDocking.ResumeLayout(False)
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel5.ResumeLayout(False)
        Me.cMnuTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents hgDock As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnHGScreenDockClose As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnScreenDockDock As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnScreenDockMore As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnScreenDocSettings As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents hgSettings As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dbtnScreen As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cMnuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnScreenDocExit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents optVertical As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optHorizontal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmnuScreenSelection As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents tabSettings As System.Windows.Forms.TabControl
    Friend WithEvents tpDocking As System.Windows.Forms.TabPage
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel5 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkHotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnScreenDocAbout As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents chkMinimizeOnStart As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnHelp As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtListenFor As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRegKey As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRegKey2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox

End Class
