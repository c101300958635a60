<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SoldabexSettingsEditor
    Inherits Soldabex.Configurator.MonitoredObjectEditor

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SoldabexSettingsEditor))
        Me.gboStatus = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadHornBattery = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn12 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadP1Fuse = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn11 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadPFuse = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn10 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadBusFuse = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn8 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadBusFault = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn7 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadEthMissing = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn6 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadPstnMissing = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadGsmMissing = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadACMissing = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadBatteryFault = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddrReadLowBattery = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.gboGeneralSettings = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudRemoteInPort = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.nudRemoteOutPort = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.nudLocalInPort = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.nudLocalOutPort = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboIpAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboSubnet = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboGateway = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboDns = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny18 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboPhAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny19 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboIpLares = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.KryptonTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.kcsComm = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboStatus.Panel.SuspendLayout()
        Me.gboStatus.SuspendLayout()
        CType(Me.gboGeneralSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gboGeneralSettings.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboGeneralSettings.Panel.SuspendLayout()
        Me.gboGeneralSettings.SuspendLayout()
        CType(Me.kcsComm, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel11)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadHornBattery)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel10)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadP1Fuse)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel9)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadPFuse)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel7)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadBusFuse)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel6)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadBusFault)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel5)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadEthMissing)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel4)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadPstnMissing)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel3)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadGsmMissing)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel2)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadACMissing)
        Me.gboStatus.Panel.Controls.Add(Me.KryptonLabel1)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadBatteryFault)
        Me.gboStatus.Panel.Controls.Add(Me.lblDescription)
        Me.gboStatus.Panel.Controls.Add(Me.tboAddrReadLowBattery)
        Me.gboStatus.Values.Description = resources.GetString("gboStatus.Values.Description")
        Me.gboStatus.Values.Heading = resources.GetString("gboStatus.Values.Heading")
        Me.gboStatus.Values.ImageTransparentColor = CType(resources.GetObject("gboStatus.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'KryptonLabel11
        '
        resources.ApplyResources(Me.KryptonLabel11, "KryptonLabel11")
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel11.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel11.Values.ExtraText = resources.GetString("KryptonLabel11.Values.ExtraText")
        Me.KryptonLabel11.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel11.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel11.Values.Text = resources.GetString("KryptonLabel11.Values.Text")
        '
        'tboAddrReadHornBattery
        '
        resources.ApplyResources(Me.tboAddrReadHornBattery, "tboAddrReadHornBattery")
        Me.tboAddrReadHornBattery.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn12})
        Me.tboAddrReadHornBattery.Name = "tboAddrReadHornBattery"
        '
        'btn12
        '
        resources.ApplyResources(Me.btn12, "btn12")
        Me.btn12.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel10
        '
        resources.ApplyResources(Me.KryptonLabel10, "KryptonLabel10")
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel10.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel10.Values.ExtraText = resources.GetString("KryptonLabel10.Values.ExtraText")
        Me.KryptonLabel10.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel10.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel10.Values.Text = resources.GetString("KryptonLabel10.Values.Text")
        '
        'tboAddrReadP1Fuse
        '
        resources.ApplyResources(Me.tboAddrReadP1Fuse, "tboAddrReadP1Fuse")
        Me.tboAddrReadP1Fuse.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn11})
        Me.tboAddrReadP1Fuse.Name = "tboAddrReadP1Fuse"
        '
        'btn11
        '
        resources.ApplyResources(Me.btn11, "btn11")
        Me.btn11.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel9
        '
        resources.ApplyResources(Me.KryptonLabel9, "KryptonLabel9")
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel9.Values.ExtraText = resources.GetString("KryptonLabel9.Values.ExtraText")
        Me.KryptonLabel9.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel9.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel9.Values.Text = resources.GetString("KryptonLabel9.Values.Text")
        '
        'tboAddrReadPFuse
        '
        resources.ApplyResources(Me.tboAddrReadPFuse, "tboAddrReadPFuse")
        Me.tboAddrReadPFuse.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn10})
        Me.tboAddrReadPFuse.Name = "tboAddrReadPFuse"
        '
        'btn10
        '
        resources.ApplyResources(Me.btn10, "btn10")
        Me.btn10.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel7
        '
        resources.ApplyResources(Me.KryptonLabel7, "KryptonLabel7")
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel7.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel7.Values.ExtraText = resources.GetString("KryptonLabel7.Values.ExtraText")
        Me.KryptonLabel7.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel7.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel7.Values.Text = resources.GetString("KryptonLabel7.Values.Text")
        '
        'tboAddrReadBusFuse
        '
        resources.ApplyResources(Me.tboAddrReadBusFuse, "tboAddrReadBusFuse")
        Me.tboAddrReadBusFuse.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn8})
        Me.tboAddrReadBusFuse.Name = "tboAddrReadBusFuse"
        '
        'btn8
        '
        resources.ApplyResources(Me.btn8, "btn8")
        Me.btn8.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel6
        '
        resources.ApplyResources(Me.KryptonLabel6, "KryptonLabel6")
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel6.Values.ExtraText = resources.GetString("KryptonLabel6.Values.ExtraText")
        Me.KryptonLabel6.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel6.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel6.Values.Text = resources.GetString("KryptonLabel6.Values.Text")
        '
        'tboAddrReadBusFault
        '
        resources.ApplyResources(Me.tboAddrReadBusFault, "tboAddrReadBusFault")
        Me.tboAddrReadBusFault.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn7})
        Me.tboAddrReadBusFault.Name = "tboAddrReadBusFault"
        '
        'btn7
        '
        resources.ApplyResources(Me.btn7, "btn7")
        Me.btn7.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel5
        '
        resources.ApplyResources(Me.KryptonLabel5, "KryptonLabel5")
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel5.Values.ExtraText = resources.GetString("KryptonLabel5.Values.ExtraText")
        Me.KryptonLabel5.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel5.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel5.Values.Text = resources.GetString("KryptonLabel5.Values.Text")
        '
        'tboAddrReadEthMissing
        '
        resources.ApplyResources(Me.tboAddrReadEthMissing, "tboAddrReadEthMissing")
        Me.tboAddrReadEthMissing.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn6})
        Me.tboAddrReadEthMissing.Name = "tboAddrReadEthMissing"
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
        Me.KryptonLabel4.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel4.Values.ExtraText = resources.GetString("KryptonLabel4.Values.ExtraText")
        Me.KryptonLabel4.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel4.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel4.Values.Text = resources.GetString("KryptonLabel4.Values.Text")
        '
        'tboAddrReadPstnMissing
        '
        resources.ApplyResources(Me.tboAddrReadPstnMissing, "tboAddrReadPstnMissing")
        Me.tboAddrReadPstnMissing.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn5})
        Me.tboAddrReadPstnMissing.Name = "tboAddrReadPstnMissing"
        '
        'btn5
        '
        resources.ApplyResources(Me.btn5, "btn5")
        Me.btn5.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'KryptonLabel3
        '
        resources.ApplyResources(Me.KryptonLabel3, "KryptonLabel3")
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel3.Values.ExtraText = resources.GetString("KryptonLabel3.Values.ExtraText")
        Me.KryptonLabel3.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel3.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel3.Values.Text = resources.GetString("KryptonLabel3.Values.Text")
        '
        'tboAddrReadGsmMissing
        '
        resources.ApplyResources(Me.tboAddrReadGsmMissing, "tboAddrReadGsmMissing")
        Me.tboAddrReadGsmMissing.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn4})
        Me.tboAddrReadGsmMissing.Name = "tboAddrReadGsmMissing"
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
        Me.KryptonLabel2.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel2.Values.ExtraText = resources.GetString("KryptonLabel2.Values.ExtraText")
        Me.KryptonLabel2.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel2.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel2.Values.Text = resources.GetString("KryptonLabel2.Values.Text")
        '
        'tboAddrReadACMissing
        '
        resources.ApplyResources(Me.tboAddrReadACMissing, "tboAddrReadACMissing")
        Me.tboAddrReadACMissing.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn3})
        Me.tboAddrReadACMissing.Name = "tboAddrReadACMissing"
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
        Me.KryptonLabel1.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonLabel1.Values.ExtraText = resources.GetString("KryptonLabel1.Values.ExtraText")
        Me.KryptonLabel1.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel1.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel1.Values.Text = resources.GetString("KryptonLabel1.Values.Text")
        '
        'tboAddrReadBatteryFault
        '
        resources.ApplyResources(Me.tboAddrReadBatteryFault, "tboAddrReadBatteryFault")
        Me.tboAddrReadBatteryFault.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn2})
        Me.tboAddrReadBatteryFault.Name = "tboAddrReadBatteryFault"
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
        Me.lblDescription.StateCommon.LongText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.lblDescription.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDescription.Values.ExtraText = resources.GetString("lblDescription.Values.ExtraText")
        Me.lblDescription.Values.ImageTransparentColor = CType(resources.GetObject("lblDescription.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.lblDescription.Values.Text = resources.GetString("lblDescription.Values.Text")
        '
        'tboAddrReadLowBattery
        '
        resources.ApplyResources(Me.tboAddrReadLowBattery, "tboAddrReadLowBattery")
        Me.tboAddrReadLowBattery.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn1})
        Me.tboAddrReadLowBattery.Name = "tboAddrReadLowBattery"
        '
        'btn1
        '
        resources.ApplyResources(Me.btn1, "btn1")
        Me.btn1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'gboGeneralSettings
        '
        resources.ApplyResources(Me.gboGeneralSettings, "gboGeneralSettings")
        Me.gboGeneralSettings.Name = "gboGeneralSettings"
        '
        'gboGeneralSettings.Panel
        '
        resources.ApplyResources(Me.gboGeneralSettings.Panel, "gboGeneralSettings.Panel")
        Me.gboGeneralSettings.Panel.Controls.Add(Me.Label4)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.Label3)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.Label2)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.Label1)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.nudRemoteInPort)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.nudRemoteOutPort)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.nudLocalInPort)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.nudLocalOutPort)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel23)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel20)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel26)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel28)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel29)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel27)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboIpAddress)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboSubnet)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboGateway)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboDns)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel30)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboPhAddress)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonLabel21)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.tboIpLares)
        Me.gboGeneralSettings.Panel.Controls.Add(Me.KryptonTextBox1)
        Me.gboGeneralSettings.Values.Description = resources.GetString("gboGeneralSettings.Values.Description")
        Me.gboGeneralSettings.Values.Heading = resources.GetString("gboGeneralSettings.Values.Heading")
        Me.gboGeneralSettings.Values.ImageTransparentColor = CType(resources.GetObject("gboGeneralSettings.Values.ImageTransparentColor"), System.Drawing.Color)
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'nudRemoteInPort
        '
        resources.ApplyResources(Me.nudRemoteInPort, "nudRemoteInPort")
        Me.nudRemoteInPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRemoteInPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRemoteInPort.Name = "nudRemoteInPort"
        Me.nudRemoteInPort.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'nudRemoteOutPort
        '
        resources.ApplyResources(Me.nudRemoteOutPort, "nudRemoteOutPort")
        Me.nudRemoteOutPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRemoteOutPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRemoteOutPort.Name = "nudRemoteOutPort"
        Me.nudRemoteOutPort.Value = New Decimal(New Integer() {1025, 0, 0, 0})
        '
        'nudLocalInPort
        '
        resources.ApplyResources(Me.nudLocalInPort, "nudLocalInPort")
        Me.nudLocalInPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLocalInPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLocalInPort.Name = "nudLocalInPort"
        Me.nudLocalInPort.Value = New Decimal(New Integer() {61899, 0, 0, 0})
        '
        'nudLocalOutPort
        '
        resources.ApplyResources(Me.nudLocalOutPort, "nudLocalOutPort")
        Me.nudLocalOutPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudLocalOutPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLocalOutPort.Name = "nudLocalOutPort"
        Me.nudLocalOutPort.Value = New Decimal(New Integer() {61899, 0, 0, 0})
        '
        'KryptonLabel23
        '
        resources.ApplyResources(Me.KryptonLabel23, "KryptonLabel23")
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Values.ExtraText = resources.GetString("KryptonLabel23.Values.ExtraText")
        Me.KryptonLabel23.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel23.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel23.Values.Text = resources.GetString("KryptonLabel23.Values.Text")
        '
        'KryptonLabel20
        '
        resources.ApplyResources(Me.KryptonLabel20, "KryptonLabel20")
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Values.ExtraText = resources.GetString("KryptonLabel20.Values.ExtraText")
        Me.KryptonLabel20.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel20.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel20.Values.Text = resources.GetString("KryptonLabel20.Values.Text")
        '
        'KryptonLabel26
        '
        resources.ApplyResources(Me.KryptonLabel26, "KryptonLabel26")
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Values.ExtraText = resources.GetString("KryptonLabel26.Values.ExtraText")
        Me.KryptonLabel26.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel26.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel26.Values.Text = resources.GetString("KryptonLabel26.Values.Text")
        '
        'KryptonLabel28
        '
        resources.ApplyResources(Me.KryptonLabel28, "KryptonLabel28")
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Values.ExtraText = resources.GetString("KryptonLabel28.Values.ExtraText")
        Me.KryptonLabel28.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel28.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel28.Values.Text = resources.GetString("KryptonLabel28.Values.Text")
        '
        'KryptonLabel29
        '
        resources.ApplyResources(Me.KryptonLabel29, "KryptonLabel29")
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Values.ExtraText = resources.GetString("KryptonLabel29.Values.ExtraText")
        Me.KryptonLabel29.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel29.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel29.Values.Text = resources.GetString("KryptonLabel29.Values.Text")
        '
        'KryptonLabel27
        '
        resources.ApplyResources(Me.KryptonLabel27, "KryptonLabel27")
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Values.ExtraText = resources.GetString("KryptonLabel27.Values.ExtraText")
        Me.KryptonLabel27.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel27.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel27.Values.Text = resources.GetString("KryptonLabel27.Values.Text")
        '
        'tboIpAddress
        '
        resources.ApplyResources(Me.tboIpAddress, "tboIpAddress")
        Me.tboIpAddress.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.tboIpAddress.Name = "tboIpAddress"
        '
        'ButtonSpecAny1
        '
        resources.ApplyResources(Me.ButtonSpecAny1, "ButtonSpecAny1")
        Me.ButtonSpecAny1.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'tboSubnet
        '
        resources.ApplyResources(Me.tboSubnet, "tboSubnet")
        Me.tboSubnet.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny2})
        Me.tboSubnet.Name = "tboSubnet"
        '
        'ButtonSpecAny2
        '
        resources.ApplyResources(Me.ButtonSpecAny2, "ButtonSpecAny2")
        Me.ButtonSpecAny2.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'tboGateway
        '
        resources.ApplyResources(Me.tboGateway, "tboGateway")
        Me.tboGateway.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny3})
        Me.tboGateway.Name = "tboGateway"
        '
        'ButtonSpecAny3
        '
        resources.ApplyResources(Me.ButtonSpecAny3, "ButtonSpecAny3")
        Me.ButtonSpecAny3.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'tboDns
        '
        resources.ApplyResources(Me.tboDns, "tboDns")
        Me.tboDns.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny18})
        Me.tboDns.Name = "tboDns"
        '
        'ButtonSpecAny18
        '
        resources.ApplyResources(Me.ButtonSpecAny18, "ButtonSpecAny18")
        Me.ButtonSpecAny18.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'KryptonLabel30
        '
        resources.ApplyResources(Me.KryptonLabel30, "KryptonLabel30")
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Values.ExtraText = resources.GetString("KryptonLabel30.Values.ExtraText")
        Me.KryptonLabel30.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel30.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel30.Values.Text = resources.GetString("KryptonLabel30.Values.Text")
        '
        'tboPhAddress
        '
        resources.ApplyResources(Me.tboPhAddress, "tboPhAddress")
        Me.tboPhAddress.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny19})
        Me.tboPhAddress.Name = "tboPhAddress"
        '
        'ButtonSpecAny19
        '
        resources.ApplyResources(Me.ButtonSpecAny19, "ButtonSpecAny19")
        Me.ButtonSpecAny19.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'KryptonLabel21
        '
        resources.ApplyResources(Me.KryptonLabel21, "KryptonLabel21")
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Values.ExtraText = resources.GetString("KryptonLabel21.Values.ExtraText")
        Me.KryptonLabel21.Values.ImageTransparentColor = CType(resources.GetObject("KryptonLabel21.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.KryptonLabel21.Values.Text = resources.GetString("KryptonLabel21.Values.Text")
        '
        'tboIpLares
        '
        resources.ApplyResources(Me.tboIpLares, "tboIpLares")
        Me.tboIpLares.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny4})
        Me.tboIpLares.Name = "tboIpLares"
        '
        'ButtonSpecAny4
        '
        resources.ApplyResources(Me.ButtonSpecAny4, "ButtonSpecAny4")
        Me.ButtonSpecAny4.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'KryptonTextBox1
        '
        resources.ApplyResources(Me.KryptonTextBox1, "KryptonTextBox1")
        Me.KryptonTextBox1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny5})
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        '
        'ButtonSpecAny5
        '
        resources.ApplyResources(Me.ButtonSpecAny5, "ButtonSpecAny5")
        Me.ButtonSpecAny5.UniqueName = "78C660520E1F42451E831982881932C1"
        '
        'SoldabexSettingsEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gboStatus)
        Me.Controls.Add(Me.gboGeneralSettings)
        Me.Name = "SoldabexSettingsEditor"
        CType(Me.gboStatus.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.Panel.ResumeLayout(False)
        Me.gboStatus.Panel.PerformLayout()
        CType(Me.gboStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboStatus.ResumeLayout(False)
        CType(Me.gboGeneralSettings.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboGeneralSettings.Panel.ResumeLayout(False)
        Me.gboGeneralSettings.Panel.PerformLayout()
        CType(Me.gboGeneralSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboGeneralSettings.ResumeLayout(False)
        CType(Me.kcsComm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboStatus As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadLowBattery As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents gboGeneralSettings As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadHornBattery As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn12 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadP1Fuse As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn11 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadPFuse As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn10 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadBusFuse As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn8 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadBusFault As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn7 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadEthMissing As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn6 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadPstnMissing As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn5 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadGsmMissing As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn4 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadACMissing As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddrReadBatteryFault As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboPhAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny19 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel30 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboDns As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny18 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboGateway As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboSubnet As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboIpAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel27 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny5 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboIpLares As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButtonSpecAny4 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kcsComm As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudRemoteInPort As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents nudRemoteOutPort As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents nudLocalInPort As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents nudLocalOutPort As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
End Class
