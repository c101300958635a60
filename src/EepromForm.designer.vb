<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EepromForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EepromForm))
    Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
    Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
    Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
    Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
    Me.kcmComPorts = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
    Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
    Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
    Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.KryptonPanel.SuspendLayout()
    CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'KryptonPanel
    '
    Me.KryptonPanel.Controls.Add(Me.btnClose)
    Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
    Me.KryptonPanel.Controls.Add(Me.Panel1)
    resources.ApplyResources(Me.KryptonPanel, "KryptonPanel")
    Me.KryptonPanel.Name = "KryptonPanel"
    '
    'btnClose
    '
    resources.ApplyResources(Me.btnClose, "btnClose")
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Values.Text = resources.GetString("btnClose.Values.Text")
    '
    'KryptonLabel1
    '
    resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
    Me.KryptonLabel1.Name = "KryptonLabel1"
    Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
    '
    'Panel1
    '
    resources.ApplyResources(Me.Panel1, "Panel1")
    Me.Panel1.Name = "Panel1"
    '
    'kcmComPorts
    '
    Me.kcmComPorts.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading1, Me.KryptonContextMenuItems1})
    '
    'KryptonContextMenuHeading1
    '
    resources.ApplyResources(Me.KryptonContextMenuHeading1, "KryptonContextMenuHeading1")
    '
    'KryptonManager
    '
    Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
    '
    'EepromForm
    '
    Me.AcceptButton = Me.btnClose
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.Controls.Add(Me.KryptonPanel)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "EepromForm"
    Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
    Me.ShowInTaskbar = False
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.KryptonPanel.ResumeLayout(False)
    Me.KryptonPanel.PerformLayout()
    CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
  Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
  Friend WithEvents kcmComPorts As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
  Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
  Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems

End Class
