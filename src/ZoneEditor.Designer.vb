Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZoneEditor
    Inherits MonitoredObjectEditor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZoneEditor))
        Me.gboCommands = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.edtWriteZoneInclude = New Soldabex.Configurator.FiveAddressEditor()
        Me.gboStatus = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneMemTamper = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn7 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneMemAlarm = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneBypass = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneMemMask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadZoneMissing = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneMask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneTamper = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadZoneAlarm = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.gboCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboCommands.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboCommands.Panel.SuspendLayout()
        Me.gboCommands.SuspendLayout()
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboStatus.Panel.SuspendLayout()
        Me.gboStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboCommands
        '
        resources.ApplyResources(Me.gboCommands, "gboCommands")
        Me.gboCommands.Name = "gboCommands"
        '
        'gboCommands.Panel
        '
        resources.ApplyResources(Me.gboCommands.Panel, "gboCommands.Panel")
        Me.gboCommands.Panel.Controls.Add(Me.edtWriteZoneInclude)
        Me.gboCommands.Values.Description = resources.GetString("gboCommands.Values.Description")
        Me.gboCommands.Values.Heading = resources.GetString("gboCommands.Values.Heading")
        Me.gboCommands.Values.ImageTransparentColor = CType(resources.GetObject("gboCommands.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'edtWriteZoneInclude
        '
        resources.ApplyResources(Me.edtWriteZoneInclude, "edtWriteZoneInclude")
        Me.edtWriteZoneInclude.Caption = "Inclus. / Esclus."
        Me.edtWriteZoneInclude.CaptionExtra = "(1 bit)"
        Me.edtWriteZoneInclude.CurrentConfig = Nothing
        Me.edtWriteZoneInclude.Name = "edtWriteZoneInclude"
        '
        'gboStatus
        '
        resources.ApplyResources(Me.gboStatus, "gboStatus")
        Me.gboStatus.Name = "gboStatus"
        '
        'gboStatus.Panel
        '
        resources.ApplyResources(Me.gboStatus.Panel, "gboStatus.Panel")
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel8)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneMemTamper)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel9)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneMemAlarm)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel4)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneBypass)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel5)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel3)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneMemMask)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneMissing)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel2)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneMask)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel1)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneTamper)
        Me.gboStatus.Panel.Controls.Add(Me.lblDescription)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadZoneAlarm)
        Me.gboStatus.Values.Description = resources.GetString("gboStatus.Values.Description")
        Me.gboStatus.Values.Heading = resources.GetString("gboStatus.Values.Heading")
        Me.gboStatus.Values.ImageTransparentColor = CType(resources.GetObject("gboStatus.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'KryptonLabel8
        '
        resources.ApplyResources(Me.KryptonLabel8, "KryptonLabel8")
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel8.Values.ExtraText = resources.GetString("KryptonLabel8.Values.ExtraText")
        Me.KryptonLabel8.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel8.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel8.Values.Text = resources.GetString("KryptonLabel8.Values.Text")
        '
        'tboAddrReadZoneMemTamper
        '
        resources.ApplyResources(Me.tboAddrReadZoneMemTamper, "tboAddrReadZoneMemTamper")
        Me.tboAddrReadZoneMemTamper.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn7})
        Me.tboAddrReadZoneMemTamper.Name = "tboAddrReadZoneMemTamper"
        '
        'btn7
        '
        resources.ApplyResources(Me.btn7, "btn7")
        Me.btn7.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel9
        '
        resources.ApplyResources(Me.KryptonLabel9, "KryptonLabel9")
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.Values.ExtraText = resources.GetString("KryptonLabel9.Values.ExtraText")
        Me.KryptonLabel9.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel9.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel9.Values.Text = resources.GetString("KryptonLabel9.Values.Text")
        '
        'tboAddrReadZoneMemAlarm
        '
        resources.ApplyResources(Me.tboAddrReadZoneMemAlarm, "tboAddrReadZoneMemAlarm")
        Me.tboAddrReadZoneMemAlarm.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn6})
        Me.tboAddrReadZoneMemAlarm.Name = "tboAddrReadZoneMemAlarm"
        '
        'btn6
        '
        resources.ApplyResources(Me.btn6, "btn6")
        Me.btn6.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel4
        '
        resources.ApplyResources(Me.KryptonLabel4, "KryptonLabel4")
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel4.Values.ExtraText = resources.GetString("KryptonLabel4.Values.ExtraText")
        Me.KryptonLabel4.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel4.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel4.Values.Text = resources.GetString("KryptonLabel4.Values.Text")
        '
        'tboAddrReadZoneBypass
        '
        resources.ApplyResources(Me.tboAddrReadZoneBypass, "tboAddrReadZoneBypass")
        Me.tboAddrReadZoneBypass.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn5})
        Me.tboAddrReadZoneBypass.Name = "tboAddrReadZoneBypass"
        '
        'btn5
        '
        resources.ApplyResources(Me.btn5, "btn5")
        Me.btn5.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel5
        '
        resources.ApplyResources(Me.KryptonLabel5, "KryptonLabel5")
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.Values.ExtraText = resources.GetString("KryptonLabel5.Values.ExtraText")
        Me.KryptonLabel5.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel5.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel5.Values.Text = resources.GetString("KryptonLabel5.Values.Text")
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.Values.ExtraText = resources.GetString("KryptonLabel3.Values.ExtraText")
        Me.KryptonLabel3.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel3.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'tboAddrReadZoneMemMask
        '
        resources.ApplyResources(Me.tboAddrReadZoneMemMask, "tboAddrReadZoneMemMask")
        Me.tboAddrReadZoneMemMask.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.tboAddrReadZoneMemMask.Name = "tboAddrReadZoneMemMask"
        '
        'ButtonSpecAny1
        '
        resources.ApplyResources(Me.ButtonSpecAny1, "ButtonSpecAny1")
        Me.ButtonSpecAny1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadZoneMissing
        '
        resources.ApplyResources(Me.tboAddrReadZoneMissing, "tboAddrReadZoneMissing")
        Me.tboAddrReadZoneMissing.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn4})
        Me.tboAddrReadZoneMissing.Name = "tboAddrReadZoneMissing"
        '
        'btn4
        '
        resources.ApplyResources(Me.btn4, "btn4")
        Me.btn4.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.Values.ExtraText = resources.GetString("KryptonLabel2.Values.ExtraText")
        Me.KryptonLabel2.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel2.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'tboAddrReadZoneMask
        '
        resources.ApplyResources(Me.tboAddrReadZoneMask, "tboAddrReadZoneMask")
        Me.tboAddrReadZoneMask.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn3})
        Me.tboAddrReadZoneMask.Name = "tboAddrReadZoneMask"
        '
        'btn3
        '
        resources.ApplyResources(Me.btn3, "btn3")
        Me.btn3.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel1
        '
        resources.ApplyResources(Me.KryptonLabel1, "KryptonLabel1")
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.Values.ExtraText = resources.GetString("KryptonLabel1.Values.ExtraText")
        Me.KryptonLabel1.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel1.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'tboAddrReadZoneTamper
        '
        resources.ApplyResources(Me.tboAddrReadZoneTamper, "tboAddrReadZoneTamper")
        Me.tboAddrReadZoneTamper.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn2})
        Me.tboAddrReadZoneTamper.Name = "tboAddrReadZoneTamper"
        '
        'btn2
        '
        resources.ApplyResources(Me.btn2, "btn2")
        Me.btn2.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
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
        'tboAddrReadZoneAlarm
        '
        resources.ApplyResources(Me.tboAddrReadZoneAlarm, "tboAddrReadZoneAlarm")
        Me.tboAddrReadZoneAlarm.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn1})
        Me.tboAddrReadZoneAlarm.Name = "tboAddrReadZoneAlarm"
        '
        'btn1
        '
        resources.ApplyResources(Me.btn1, "btn1")
        Me.btn1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'ZoneEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gboStatus)
        Me.Controls.Add(Me.gboCommands)
        Me.Name = "ZoneEditor"
        CType(Me.gboCommands.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboCommands.Panel.ResumeLayout(False)
        CType(Me.gboCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboCommands.ResumeLayout(False)
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.Panel.ResumeLayout(False)
        Me.gboStatus.Panel.PerformLayout()
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboCommands As KryptonGroupBox
    Friend WithEvents edtWriteZoneInclude As FiveAddressEditor
    Friend WithEvents gboStatus As KryptonGroupBox
    Friend WithEvents KryptonLabel8 As KryptonLabel
    Friend WithEvents tboAddrReadZoneMemTamper As KryptonTextBox
    Friend WithEvents btn7 As ButtonSpecAny
    Friend WithEvents KryptonLabel9 As KryptonLabel
    Friend WithEvents tboAddrReadZoneMemAlarm As KryptonTextBox
    Friend WithEvents btn6 As ButtonSpecAny
    Friend WithEvents KryptonLabel4 As KryptonLabel
    Friend WithEvents tboAddrReadZoneBypass As KryptonTextBox
    Friend WithEvents btn5 As ButtonSpecAny
    Friend WithEvents KryptonLabel3 As KryptonLabel
    Friend WithEvents tboAddrReadZoneMissing As KryptonTextBox
    Friend WithEvents btn4 As ButtonSpecAny
    Friend WithEvents KryptonLabel2 As KryptonLabel
    Friend WithEvents tboAddrReadZoneMask As KryptonTextBox
    Friend WithEvents btn3 As ButtonSpecAny
    Friend WithEvents KryptonLabel1 As KryptonLabel
    Friend WithEvents tboAddrReadZoneTamper As KryptonTextBox
    Friend WithEvents btn2 As ButtonSpecAny
    Friend WithEvents lblDescription As KryptonLabel
    Friend WithEvents tboAddrReadZoneAlarm As KryptonTextBox
    Friend WithEvents btn1 As ButtonSpecAny
    Friend WithEvents KryptonLabel5 As KryptonLabel
    Friend WithEvents tboAddrReadZoneMemMask As KryptonTextBox
    Friend WithEvents ButtonSpecAny1 As ButtonSpecAny
End Class
