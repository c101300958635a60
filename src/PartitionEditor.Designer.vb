<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartitionEditor
    Inherits Soldabex.Configurator.MonitoredObjectEditor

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartitionEditor))
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.edtWriteAreaUninsert = New Soldabex.Configurator.FiveAddressEditor()
        Me.edtWriteAreaImmediate = New Soldabex.Configurator.FiveAddressEditor()
        Me.edtWriteAreaInsert = New Soldabex.Configurator.FiveAddressEditor()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.tboAddrReadAreaReady = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadAreaPrealarm = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadAreaImmediate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadAreaTamper = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadAreaAlarm = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddrReadAreaArmed = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.Panel.SuspendLayout()
        Me.KryptonGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonGroupBox1
        '
        resources.ApplyResources(Me.KryptonGroupBox1, "KryptonGroupBox1")
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        resources.ApplyResources(Me.KryptonGroupBox1.Panel, "KryptonGroupBox1.Panel")
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.edtWriteAreaUninsert)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.edtWriteAreaImmediate)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.edtWriteAreaInsert)
        Me.KryptonGroupBox1.Values.Description = resources.GetString("KryptonGroupBox1.Values.Description")
        Me.KryptonGroupBox1.Values.Heading = resources.GetString("KryptonGroupBox1.Values.Heading")
        Me.KryptonGroupBox1.Values.ImageTransparentColor = CType(resources.GetObject("KryptonGroupBox1.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'edtWriteAreaUninsert
        '
        resources.ApplyResources(Me.edtWriteAreaUninsert, "edtWriteAreaUninsert")
        Me.edtWriteAreaUninsert.Caption = "Uninsert"
        Me.edtWriteAreaUninsert.CaptionExtra = "(1 bit)"
        Me.edtWriteAreaUninsert.CurrentConfig = Nothing
        Me.edtWriteAreaUninsert.Name = "edtWriteAreaUninsert"
        '
        'edtWriteAreaImmediate
        '
        resources.ApplyResources(Me.edtWriteAreaImmediate, "edtWriteAreaImmediate")
        Me.edtWriteAreaImmediate.Caption = "Immediate"
        Me.edtWriteAreaImmediate.CaptionExtra = "(1 bit)"
        Me.edtWriteAreaImmediate.CurrentConfig = Nothing
        Me.edtWriteAreaImmediate.Name = "edtWriteAreaImmediate"
        '
        'edtWriteAreaInsert
        '
        resources.ApplyResources(Me.edtWriteAreaInsert, "edtWriteAreaInsert")
        Me.edtWriteAreaInsert.Caption = "Insert"
        Me.edtWriteAreaInsert.CaptionExtra = "(1 bit)"
        Me.edtWriteAreaInsert.CurrentConfig = Nothing
        Me.edtWriteAreaInsert.Name = "edtWriteAreaInsert"
        '
        'KryptonGroupBox2
        '
        resources.ApplyResources(Me.KryptonGroupBox2, "KryptonGroupBox2")
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        '
        'KryptonGroupBox2.Panel
        '
        resources.ApplyResources(Me.KryptonGroupBox2.Panel, "KryptonGroupBox2.Panel")
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaReady)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaPrealarm)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaImmediate)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaTamper)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaAlarm)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.tboAddrReadAreaArmed)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.lblDescription)
        Me.KryptonGroupBox2.Values.Description = resources.GetString("KryptonGroupBox2.Values.Description")
        Me.KryptonGroupBox2.Values.Heading = resources.GetString("KryptonGroupBox2.Values.Heading")
        Me.KryptonGroupBox2.Values.ImageTransparentColor = CType(resources.GetObject("KryptonGroupBox2.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'tboAddrReadAreaReady
        '
        resources.ApplyResources(Me.tboAddrReadAreaReady, "tboAddrReadAreaReady")
        Me.tboAddrReadAreaReady.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn6})
        Me.tboAddrReadAreaReady.Name = "tboAddrReadAreaReady"
        Me.tboAddrReadAreaReady.Tag = "ReadAreaArmed"
        '
        'btn6
        '
        resources.ApplyResources(Me.btn6, "btn6")
        Me.btn6.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadAreaPrealarm
        '
        resources.ApplyResources(Me.tboAddrReadAreaPrealarm, "tboAddrReadAreaPrealarm")
        Me.tboAddrReadAreaPrealarm.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn5})
        Me.tboAddrReadAreaPrealarm.Name = "tboAddrReadAreaPrealarm"
        Me.tboAddrReadAreaPrealarm.Tag = "ReadAreaArmed"
        '
        'btn5
        '
        resources.ApplyResources(Me.btn5, "btn5")
        Me.btn5.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadAreaImmediate
        '
        resources.ApplyResources(Me.tboAddrReadAreaImmediate, "tboAddrReadAreaImmediate")
        Me.tboAddrReadAreaImmediate.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn4})
        Me.tboAddrReadAreaImmediate.Name = "tboAddrReadAreaImmediate"
        Me.tboAddrReadAreaImmediate.Tag = "ReadAreaArmed"
        '
        'btn4
        '
        resources.ApplyResources(Me.btn4, "btn4")
        Me.btn4.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadAreaTamper
        '
        resources.ApplyResources(Me.tboAddrReadAreaTamper, "tboAddrReadAreaTamper")
        Me.tboAddrReadAreaTamper.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn3})
        Me.tboAddrReadAreaTamper.Name = "tboAddrReadAreaTamper"
        Me.tboAddrReadAreaTamper.Tag = "ReadAreaArmed"
        '
        'btn3
        '
        resources.ApplyResources(Me.btn3, "btn3")
        Me.btn3.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadAreaAlarm
        '
        resources.ApplyResources(Me.tboAddrReadAreaAlarm, "tboAddrReadAreaAlarm")
        Me.tboAddrReadAreaAlarm.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn2})
        Me.tboAddrReadAreaAlarm.Name = "tboAddrReadAreaAlarm"
        Me.tboAddrReadAreaAlarm.Tag = "ReadAreaArmed"
        '
        'btn2
        '
        resources.ApplyResources(Me.btn2, "btn2")
        Me.btn2.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddrReadAreaArmed
        '
        resources.ApplyResources(Me.tboAddrReadAreaArmed, "tboAddrReadAreaArmed")
        Me.tboAddrReadAreaArmed.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn1})
        Me.tboAddrReadAreaArmed.Name = "tboAddrReadAreaArmed"
        Me.tboAddrReadAreaArmed.Tag = "ReadAreaArmed"
        '
        'btn1
        '
        resources.ApplyResources(Me.btn1, "btn1")
        Me.btn1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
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
        'KryptonLabel2
        '
        resources.ApplyResources(Me.KryptonLabel2, "KryptonLabel2")
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.Values.ExtraText = resources.GetString("KryptonLabel2.Values.ExtraText")
        Me.KryptonLabel2.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel2.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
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
        'KryptonLabel6
        '
        resources.ApplyResources(Me.KryptonLabel6, "KryptonLabel6")
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.Values.ExtraText = resources.GetString("KryptonLabel6.Values.ExtraText")
        Me.KryptonLabel6.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel6.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel6.Values.Text = resources.GetString("KryptonLabel6.Values.Text")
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
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Values.ExtraText = resources.GetString("lblDescription.Values.ExtraText")
        Me.lblDescription.Values.ImageTransparentColor = CType(resources.GetObject("lblDescription.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.lblDescription.Values.Text = resources.GetString("lblDescription.Values.Text")
        '
        'PartitionEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.KryptonGroupBox2)
        Me.Controls.Add(Me.KryptonGroupBox1)
        Me.Name = "PartitionEditor"
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.KryptonGroupBox2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.Panel.ResumeLayout(False)
        Me.KryptonGroupBox2.Panel.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents edtWriteAreaUninsert As FiveAddressEditor
    Friend WithEvents edtWriteAreaImmediate As FiveAddressEditor
    Friend WithEvents edtWriteAreaInsert As FiveAddressEditor
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadAreaReady As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn6 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddrReadAreaPrealarm As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn5 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddrReadAreaImmediate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn4 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddrReadAreaTamper As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddrReadAreaAlarm As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddrReadAreaArmed As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
