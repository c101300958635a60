<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompileAndSendForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompileAndSendForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblCardIp = New System.Windows.Forms.Label()
        Me.tboIpCard = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSend = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblStatus = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnEeprom = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblIstruct = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblProgress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblCardIp)
        Me.KryptonPanel.Controls.Add(Me.tboIpCard)
        Me.KryptonPanel.Controls.Add(Me.btnSend)
        Me.KryptonPanel.Controls.Add(Me.lblStatus)
        Me.KryptonPanel.Controls.Add(Me.btnEeprom)
        Me.KryptonPanel.Controls.Add(Me.btnOk)
        Me.KryptonPanel.Controls.Add(Me.ProgressBar1)
        Me.KryptonPanel.Controls.Add(Me.lblIstruct)
        Me.KryptonPanel.Controls.Add(Me.lblProgress)
        resources.ApplyResources(Me.KryptonPanel, "KryptonPanel")
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'lblCardIp
        '
        resources.ApplyResources(Me.lblCardIp, "lblCardIp")
        Me.lblCardIp.Name = "lblCardIp"
        '
        'tboIpCard
        '
        resources.ApplyResources(Me.tboIpCard, "tboIpCard")
        Me.tboIpCard.Name = "tboIpCard"
        '
        'btnSend
        '
        resources.ApplyResources(Me.btnSend, "btnSend")
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Values.Text = resources.GetString("btnSend.Values.Text")
        '
        'lblStatus
        '
        Me.lblStatus.AcceptsReturn = True
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.Name = "lblStatus"
        '
        'btnEeprom
        '
        resources.ApplyResources(Me.btnEeprom, "btnEeprom")
        Me.btnEeprom.Name = "btnEeprom"
        Me.btnEeprom.Values.Text = resources.GetString("btnEeprom.Values.Text")
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Values.Text = resources.GetString("btnOk.Values.Text")
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lblIstruct
        '
        resources.ApplyResources(Me.lblIstruct, "lblIstruct")
        Me.lblIstruct.Name = "lblIstruct"
        Me.lblIstruct.Values.Text = resources.GetString("lblIstruct.Values.Text")
        '
        'lblProgress
        '
        resources.ApplyResources(Me.lblProgress, "lblProgress")
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Values.Text = resources.GetString("lblProgress.Values.Text")
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        '
        'CompileAndSendForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.KryptonPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CompileAndSendForm"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowInTaskbar = False
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Private WithEvents lblIstruct As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents btnOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblProgress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents btnEeprom As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblStatus As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents btnSend As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblCardIp As System.Windows.Forms.Label
    Private WithEvents tboIpCard As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
