<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SoldabexImporter
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SoldabexImporter))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkSelectAllOuts = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lboOuts = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
        Me.chkSelectAllZone = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSelectAllAree = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tboFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lboZones = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
        Me.lboAree = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.chkSelectAllOuts)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.lboOuts)
        Me.KryptonPanel.Controls.Add(Me.chkSelectAllZone)
        Me.KryptonPanel.Controls.Add(Me.chkSelectAllAree)
        Me.KryptonPanel.Controls.Add(Me.btnBrowse)
        Me.KryptonPanel.Controls.Add(Me.tboFile)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.lboZones)
        Me.KryptonPanel.Controls.Add(Me.lboAree)
        Me.KryptonPanel.Controls.Add(Me.btnCancel)
        Me.KryptonPanel.Controls.Add(Me.btnOk)
        resources.ApplyResources(Me.KryptonPanel, "KryptonPanel")
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'chkSelectAllOuts
        '
        resources.ApplyResources(Me.chkSelectAllOuts, "chkSelectAllOuts")
        Me.chkSelectAllOuts.Name = "chkSelectAllOuts"
        Me.chkSelectAllOuts.Values.Text = resources.GetString("chkSelectAllOuts.Values.Text")
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'lboOuts
        '
        resources.ApplyResources(Me.lboOuts, "lboOuts")
        Me.lboOuts.Name = "lboOuts"
        '
        'chkSelectAllZone
        '
        resources.ApplyResources(Me.chkSelectAllZone, "chkSelectAllZone")
        Me.chkSelectAllZone.Name = "chkSelectAllZone"
        Me.chkSelectAllZone.Values.Text = resources.GetString("chkSelectAllZone.Values.Text")
        '
        'chkSelectAllAree
        '
        resources.ApplyResources(Me.chkSelectAllAree, "chkSelectAllAree")
        Me.chkSelectAllAree.Name = "chkSelectAllAree"
        Me.chkSelectAllAree.Values.Text = resources.GetString("chkSelectAllAree.Values.Text")
        '
        'btnBrowse
        '
        resources.ApplyResources(Me.btnBrowse, "btnBrowse")
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Values.Text = resources.GetString("btnBrowse.Values.Text")
        '
        'tboFile
        '
        resources.ApplyResources(Me.tboFile, "tboFile")
        Me.tboFile.Name = "tboFile"
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'lboZones
        '
        resources.ApplyResources(Me.lboZones, "lboZones")
        Me.lboZones.Name = "lboZones"
        '
        'lboAree
        '
        resources.ApplyResources(Me.lboAree, "lboAree")
        Me.lboAree.Name = "lboAree"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Values.Text = resources.GetString("btnCancel.Values.Text")
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Values.Text = resources.GetString("btnOk.Values.Text")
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
        'SoldabexImporter
        '
        Me.AcceptButton = Me.btnOk
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "SoldabexImporter"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lboZones As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents lboAree As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tboFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkSelectAllZone As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSelectAllAree As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonPalette1 As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents chkSelectAllOuts As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lboOuts As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox

End Class
