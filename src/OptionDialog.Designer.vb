<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionDialog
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionDialog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblLanguageApply = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkReload = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cboLanguages = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.cboLanguages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblLanguageApply)
        Me.KryptonPanel.Controls.Add(Me.chkReload)
        Me.KryptonPanel.Controls.Add(Me.cboLanguages)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        resources.ApplyResources(Me.KryptonPanel, "KryptonPanel")
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'lblLanguageApply
        '
        resources.ApplyResources(Me.lblLanguageApply, "lblLanguageApply")
        Me.lblLanguageApply.Name = "lblLanguageApply"
        Me.lblLanguageApply.Values.Text = resources.GetString("lblLanguageApply.Values.Text")
        '
        'chkReload
        '
        Me.chkReload.Checked = Global.Soldabex.Configurator.My.MySettings.Default.ReloadLastPrj
        Me.chkReload.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.Soldabex.Configurator.My.MySettings.Default, "ReloadLastPrj", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.chkReload, "chkReload")
        Me.chkReload.Name = "chkReload"
        Me.chkReload.Values.Text = resources.GetString("chkReload.Values.Text")
        '
        'cboLanguages
        '
        Me.cboLanguages.DropDownWidth = 212
        resources.ApplyResources(Me.cboLanguages, "cboLanguages")
        Me.cboLanguages.Name = "cboLanguages"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPalette = Me.KryptonPalette1
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
        '
        'KryptonPalette1
        '
        Me.KryptonPalette1.AllowFormChrome = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonPalette1.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'OptionDialog
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "OptionDialog"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.cboLanguages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents cboLanguages As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkReload As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblLanguageApply As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPalette1 As ComponentFactory.Krypton.Toolkit.KryptonPalette
End Class
