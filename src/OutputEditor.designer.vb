<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputEditor
	Inherits MonitoredObjectEditor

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
	'Non modificarla nell'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutputEditor))
        Me.gboStatus = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.gboCommands = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.edtWriteOutput = New Soldabex.Configurator.FiveAddressEditor()
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboStatus.Panel.SuspendLayout()
        Me.gboStatus.SuspendLayout()
        CType(Me.gboCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboCommands.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboCommands.Panel.SuspendLayout()
        Me.gboCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboStatus
        '
        resources.ApplyResources(Me.gboStatus, "gboStatus")
        Me.gboStatus.Name = "gboStatus"
        '
        'gboStatus.Panel
        '
        resources.ApplyResources(Me.gboStatus.Panel, "gboStatus.Panel")
        Me.gboStatus.Panel.Controls.Add(Me.lblDescription)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadOutput)
        Me.gboStatus.Values.Description = resources.GetString("gboStatus.Values.Description")
        Me.gboStatus.Values.Heading = resources.GetString("gboStatus.Values.Heading")
        Me.gboStatus.Values.ImageTransparentColor = CType(resources.GetObject("gboStatus.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Values.ExtraText = resources.GetString("lblDescription.Values.ExtraText")
        Me.lblDescription.Values.ImageTransparentColor = CType(resources.GetObject("lblDescription.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.lblDescription.Values.Text = resources.GetString("lblDescription.Values.Text")
        '
        'tboAddrReadOutput
        '
        resources.ApplyResources(Me.tboAddrReadOutput, "tboAddrReadOutput")
        Me.tboAddrReadOutput.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn1})
        Me.tboAddrReadOutput.Name = "tboAddrReadOutput"
        '
        'btn1
        '
        resources.ApplyResources(Me.btn1, "btn1")
        Me.btn1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'gboCommands
        '
        resources.ApplyResources(Me.gboCommands, "gboCommands")
        Me.gboCommands.Name = "gboCommands"
        '
        'gboCommands.Panel
        '
        resources.ApplyResources(Me.gboCommands.Panel, "gboCommands.Panel")
        Me.gboCommands.Panel.Controls.Add(Me.edtWriteOutput)
        Me.gboCommands.Values.Description = resources.GetString("gboCommands.Values.Description")
        Me.gboCommands.Values.Heading = resources.GetString("gboCommands.Values.Heading")
        Me.gboCommands.Values.ImageTransparentColor = CType(resources.GetObject("gboCommands.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'edtWriteOutput
        '
        resources.ApplyResources(Me.edtWriteOutput, "edtWriteOutput")
        Me.edtWriteOutput.Caption = "Attivazione"
        Me.edtWriteOutput.CaptionExtra = "(1 bit)"
        Me.edtWriteOutput.CurrentConfig = Nothing
        Me.edtWriteOutput.Name = "edtWriteOutput"
        '
        'OutputEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gboStatus)
        Me.Controls.Add(Me.gboCommands)
        Me.Name = "OutputEditor"
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.Panel.ResumeLayout(False)
        Me.gboStatus.Panel.PerformLayout()
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.ResumeLayout(False)
        CType(Me.gboCommands.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboCommands.Panel.ResumeLayout(False)
        CType(Me.gboCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboCommands.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboStatus As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents gboCommands As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents edtWriteOutput As Soldabex.Configurator.FiveAddressEditor
End Class
