<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Shell
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim autoHideStripSkin1 As WeifenLuo.WinFormsUI.Docking.AutoHideStripSkin = New WeifenLuo.WinFormsUI.Docking.AutoHideStripSkin()
        Dim dockPanelGradient1 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim tabGradient1 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim dockPaneStripSkin1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripSkin = New WeifenLuo.WinFormsUI.Docking.DockPaneStripSkin()
        Dim dockPaneStripGradient1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripGradient = New WeifenLuo.WinFormsUI.Docking.DockPaneStripGradient()
        Dim tabGradient2 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim dockPanelGradient2 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim tabGradient3 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim dockPaneStripToolWindowGradient1 As WeifenLuo.WinFormsUI.Docking.DockPaneStripToolWindowGradient = New WeifenLuo.WinFormsUI.Docking.DockPaneStripToolWindowGradient()
        Dim tabGradient4 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim tabGradient5 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim dockPanelGradient3 As WeifenLuo.WinFormsUI.Docking.DockPanelGradient = New WeifenLuo.WinFormsUI.Docking.DockPanelGradient()
        Dim tabGradient6 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim tabGradient7 As WeifenLuo.WinFormsUI.Docking.TabGradient = New WeifenLuo.WinFormsUI.Docking.TabGradient()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Shell))
        Dim dockPanelSkin1 As WeifenLuo.WinFormsUI.Docking.DockPanelSkin = New WeifenLuo.WinFormsUI.Docking.DockPanelSkin()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DockPanel1 = New WeifenLuo.WinFormsUI.Docking.DockPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lares16IPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lares48IPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lares128IPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProjectExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiGroupAddresses = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSoldabexAfc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstStandard = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Lares16IPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lares48IPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lares128IPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.tstStandard.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        resources.ApplyResources(Me.ToolStripContainer1, "ToolStripContainer1")
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.BottomToolStripPanel, "ToolStripContainer1.BottomToolStripPanel")
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        '
        'ToolStripContainer1.ContentPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.ContentPanel, "ToolStripContainer1.ContentPanel")
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DockPanel1)
        '
        'ToolStripContainer1.LeftToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.LeftToolStripPanel, "ToolStripContainer1.LeftToolStripPanel")
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.RightToolStripPanel, "ToolStripContainer1.RightToolStripPanel")
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.TopToolStripPanel, "ToolStripContainer1.TopToolStripPanel")
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.tstStandard)
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'DockPanel1
        '
        resources.ApplyResources(Me.DockPanel1, "DockPanel1")
        Me.DockPanel1.ActiveAutoHideContent = Nothing
        Me.DockPanel1.DefaultFloatWindowSize = New System.Drawing.Size(400, 300)
        Me.DockPanel1.DockBackColor = System.Drawing.SystemColors.Control
        Me.DockPanel1.DockLeftPortion = 220.0R
        Me.DockPanel1.DockRightPortion = 220.0R
        Me.DockPanel1.DocumentStyle = WeifenLuo.WinFormsUI.Docking.DocumentStyle.DockingWindow
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.ShowDocumentIcon = True
        dockPanelGradient1.EndColor = System.Drawing.SystemColors.ControlLight
        dockPanelGradient1.StartColor = System.Drawing.SystemColors.ControlLight
        autoHideStripSkin1.DockStripGradient = dockPanelGradient1
        tabGradient1.EndColor = System.Drawing.SystemColors.Control
        tabGradient1.StartColor = System.Drawing.SystemColors.Control
        tabGradient1.TextColor = System.Drawing.SystemColors.ControlDarkDark
        autoHideStripSkin1.TabGradient = tabGradient1
        autoHideStripSkin1.TextFont = New System.Drawing.Font("Segoe UI", 9.0!)
        dockPanelSkin1.AutoHideStripSkin = autoHideStripSkin1
        tabGradient4.EndColor = System.Drawing.SystemColors.ControlLightLight
        tabGradient4.StartColor = System.Drawing.SystemColors.ControlLightLight
        tabGradient4.TextColor = System.Drawing.SystemColors.ControlText
        dockPaneStripGradient1.ActiveTabGradient = tabGradient4
        dockPanelGradient2.EndColor = System.Drawing.SystemColors.Control
        dockPanelGradient2.StartColor = System.Drawing.SystemColors.Control
        dockPaneStripGradient1.DockStripGradient = dockPanelGradient2
        tabGradient5.EndColor = System.Drawing.SystemColors.ControlLight
        tabGradient5.StartColor = System.Drawing.SystemColors.ControlLight
        tabGradient5.TextColor = System.Drawing.SystemColors.ControlText
        dockPaneStripGradient1.InactiveTabGradient = tabGradient5
        dockPaneStripSkin1.DocumentGradient = dockPaneStripGradient1
        dockPaneStripSkin1.TextFont = New System.Drawing.Font("Segoe UI", 9.0!)
        tabGradient6.EndColor = System.Drawing.SystemColors.ActiveCaption
        tabGradient6.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        tabGradient6.StartColor = System.Drawing.SystemColors.GradientActiveCaption
        tabGradient6.TextColor = System.Drawing.SystemColors.ActiveCaptionText
        dockPaneStripToolWindowGradient1.ActiveCaptionGradient = tabGradient6
        tabGradient7.EndColor = System.Drawing.SystemColors.Control
        tabGradient7.StartColor = System.Drawing.SystemColors.Control
        tabGradient7.TextColor = System.Drawing.SystemColors.ControlText
        dockPaneStripToolWindowGradient1.ActiveTabGradient = tabGradient7
        dockPanelGradient3.EndColor = System.Drawing.SystemColors.ControlLight
        dockPanelGradient3.StartColor = System.Drawing.SystemColors.ControlLight
        dockPaneStripToolWindowGradient1.DockStripGradient = dockPanelGradient3
        tabGradient2.EndColor = System.Drawing.SystemColors.GradientInactiveCaption
        tabGradient2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        tabGradient2.StartColor = System.Drawing.SystemColors.GradientInactiveCaption
        tabGradient2.TextColor = System.Drawing.SystemColors.ControlText
        dockPaneStripToolWindowGradient1.InactiveCaptionGradient = tabGradient2
        tabGradient3.EndColor = System.Drawing.Color.Transparent
        tabGradient3.StartColor = System.Drawing.Color.Transparent
        tabGradient3.TextColor = System.Drawing.SystemColors.ControlDarkDark
        dockPaneStripToolWindowGradient1.InactiveTabGradient = tabGradient3
        dockPaneStripSkin1.ToolWindowGradient = dockPaneStripToolWindowGradient1
        dockPanelSkin1.DockPaneStripSkin = dockPaneStripSkin1
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.WindowToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'NewToolStripMenuItem
        '
        resources.ApplyResources(Me.NewToolStripMenuItem, "NewToolStripMenuItem")
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lares16IPToolStripMenuItem1, Me.Lares48IPToolStripMenuItem1, Me.Lares128IPToolStripMenuItem1})
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        '
        'Lares16IPToolStripMenuItem1
        '
        resources.ApplyResources(Me.Lares16IPToolStripMenuItem1, "Lares16IPToolStripMenuItem1")
        Me.Lares16IPToolStripMenuItem1.Name = "Lares16IPToolStripMenuItem1"
        '
        'Lares48IPToolStripMenuItem1
        '
        resources.ApplyResources(Me.Lares48IPToolStripMenuItem1, "Lares48IPToolStripMenuItem1")
        Me.Lares48IPToolStripMenuItem1.Name = "Lares48IPToolStripMenuItem1"
        '
        'Lares128IPToolStripMenuItem1
        '
        resources.ApplyResources(Me.Lares128IPToolStripMenuItem1, "Lares128IPToolStripMenuItem1")
        Me.Lares128IPToolStripMenuItem1.Name = "Lares128IPToolStripMenuItem1"
        '
        'OpenToolStripMenuItem
        '
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        '
        'toolStripSeparator
        '
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        Me.toolStripSeparator.Name = "toolStripSeparator"
        '
        'SaveToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        '
        'SaveAsToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveAsToolStripMenuItem, "SaveAsToolStripMenuItem")
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        '
        'toolStripSeparator1
        '
        resources.ApplyResources(Me.toolStripSeparator1, "toolStripSeparator1")
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        '
        'ExitToolStripMenuItem
        '
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'ViewToolStripMenuItem
        '
        resources.ApplyResources(Me.ViewToolStripMenuItem, "ViewToolStripMenuItem")
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartPageToolStripMenuItem, Me.ToolStripSeparator16, Me.ProjectExplorerToolStripMenuItem, Me.ToolStripSeparator17})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        '
        'StartPageToolStripMenuItem
        '
        resources.ApplyResources(Me.StartPageToolStripMenuItem, "StartPageToolStripMenuItem")
        Me.StartPageToolStripMenuItem.Name = "StartPageToolStripMenuItem"
        '
        'ToolStripSeparator16
        '
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'ProjectExplorerToolStripMenuItem
        '
        resources.ApplyResources(Me.ProjectExplorerToolStripMenuItem, "ProjectExplorerToolStripMenuItem")
        Me.ProjectExplorerToolStripMenuItem.Name = "ProjectExplorerToolStripMenuItem"
        '
        'ToolStripSeparator17
        '
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'ToolsToolStripMenuItem
        '
        resources.ApplyResources(Me.ToolsToolStripMenuItem, "ToolsToolStripMenuItem")
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.tsmiGroupAddresses, Me.tsmiSoldabexAfc, Me.ToolStripSeparator19, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'tsmiGroupAddresses
        '
        resources.ApplyResources(Me.tsmiGroupAddresses, "tsmiGroupAddresses")
        Me.tsmiGroupAddresses.Name = "tsmiGroupAddresses"
        '
        'tsmiSoldabexAfc
        '
        resources.ApplyResources(Me.tsmiSoldabexAfc, "tsmiSoldabexAfc")
        Me.tsmiSoldabexAfc.Name = "tsmiSoldabexAfc"
        '
        'ToolStripSeparator19
        '
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'OptionsToolStripMenuItem
        '
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        '
        'WindowToolStripMenuItem
        '
        resources.ApplyResources(Me.WindowToolStripMenuItem, "WindowToolStripMenuItem")
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator20, Me.CloseAllMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        '
        'ToolStripSeparator20
        '
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'CloseAllMenuItem
        '
        resources.ApplyResources(Me.CloseAllMenuItem, "CloseAllMenuItem")
        Me.CloseAllMenuItem.Name = "CloseAllMenuItem"
        '
        'tstStandard
        '
        resources.ApplyResources(Me.tstStandard, "tstStandard")
        Me.tstStandard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.toolStripSeparator6})
        Me.tstStandard.Name = "tstStandard"
        '
        'NewToolStripButton
        '
        resources.ApplyResources(Me.NewToolStripButton, "NewToolStripButton")
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lares16IPToolStripMenuItem, Me.Lares48IPToolStripMenuItem, Me.Lares128IPToolStripMenuItem})
        Me.NewToolStripButton.Name = "NewToolStripButton"
        '
        'Lares16IPToolStripMenuItem
        '
        resources.ApplyResources(Me.Lares16IPToolStripMenuItem, "Lares16IPToolStripMenuItem")
        Me.Lares16IPToolStripMenuItem.Name = "Lares16IPToolStripMenuItem"
        '
        'Lares48IPToolStripMenuItem
        '
        resources.ApplyResources(Me.Lares48IPToolStripMenuItem, "Lares48IPToolStripMenuItem")
        Me.Lares48IPToolStripMenuItem.Name = "Lares48IPToolStripMenuItem"
        '
        'Lares128IPToolStripMenuItem
        '
        resources.ApplyResources(Me.Lares128IPToolStripMenuItem, "Lares128IPToolStripMenuItem")
        Me.Lares128IPToolStripMenuItem.Name = "Lares128IPToolStripMenuItem"
        '
        'OpenToolStripButton
        '
        resources.ApplyResources(Me.OpenToolStripButton, "OpenToolStripButton")
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        '
        'SaveToolStripButton
        '
        resources.ApplyResources(Me.SaveToolStripButton, "SaveToolStripButton")
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        '
        'toolStripSeparator6
        '
        resources.ApplyResources(Me.toolStripSeparator6, "toolStripSeparator6")
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        '
        'KryptonManager1
        '
        Me.KryptonManager1.GlobalPalette = Me.KryptonPalette1
        Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        Me.KryptonManager1.GlobalStrings.Abort = resources.GetString("KryptonManager1.GlobalStrings.Abort")
        Me.KryptonManager1.GlobalStrings.Cancel = resources.GetString("KryptonManager1.GlobalStrings.Cancel")
        Me.KryptonManager1.GlobalStrings.Close = resources.GetString("KryptonManager1.GlobalStrings.Close")
        Me.KryptonManager1.GlobalStrings.Ignore = resources.GetString("KryptonManager1.GlobalStrings.Ignore")
        Me.KryptonManager1.GlobalStrings.No = resources.GetString("KryptonManager1.GlobalStrings.No")
        Me.KryptonManager1.GlobalStrings.OK = resources.GetString("KryptonManager1.GlobalStrings.OK")
        Me.KryptonManager1.GlobalStrings.Retry = resources.GetString("KryptonManager1.GlobalStrings.Retry")
        Me.KryptonManager1.GlobalStrings.Yes = resources.GetString("KryptonManager1.GlobalStrings.Yes")
        '
        'KryptonPalette1
        '
        Me.KryptonPalette1.AllowFormChrome = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        '
        'Shell
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "ShellFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.IsMdiContainer = True
        Me.Location = My.MySettings.Default.ShellFormLocation
        Me.Name = "Shell"
        Me.Palette = Me.KryptonPalette1
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Custom
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tstStandard.ResumeLayout(False)
        Me.tstStandard.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents tstStandard As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DockPanel1 As WeifenLuo.WinFormsUI.Docking.DockPanel
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StartPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonPalette1 As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents ProjectExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGroupAddresses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSoldabexAfc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Lares16IPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lares48IPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lares128IPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Lares16IPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lares48IPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lares128IPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
