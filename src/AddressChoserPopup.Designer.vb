<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressChoserPopup
    Inherits System.Windows.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddressChoserPopup))
        Me.headerGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.tvwGroupAddresses = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.headerGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.headerGroup1.Panel.SuspendLayout()
        Me.headerGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'headerGroup1
        '
        resources.ApplyResources(Me.headerGroup1, "headerGroup1")
        Me.headerGroup1.AllowButtonSpecToolTips = True
        Me.headerGroup1.Name = "headerGroup1"
        '
        'headerGroup1.Panel
        '
        resources.ApplyResources(Me.headerGroup1.Panel, "headerGroup1.Panel")
        Me.headerGroup1.Panel.Controls.Add(Me.tvwGroupAddresses)
        Me.headerGroup1.Panel.MinimumSize = New System.Drawing.Size(106, 80)
        Me.headerGroup1.ValuesPrimary.Heading = resources.GetString("headerGroup1.ValuesPrimary.Heading")
        Me.headerGroup1.ValuesPrimary.Image = My.Resources.Resources.dompict_GROUPADDRESS
        Me.headerGroup1.ValuesPrimary.ImageTransparentColor = CType(resources.GetObject("headerGroup1.ValuesPrimary.ImageTransparentColor"), System.Drawing.Color)
        Me.headerGroup1.ValuesSecondary.Heading = resources.GetString("headerGroup1.ValuesSecondary.Heading")
        Me.headerGroup1.ValuesSecondary.ImageTransparentColor = CType(resources.GetObject("headerGroup1.ValuesSecondary.ImageTransparentColor"), System.Drawing.Color)
        '
        'tvwGroupAddresses
        '
        resources.ApplyResources(Me.tvwGroupAddresses, "tvwGroupAddresses")
        Me.tvwGroupAddresses.ImageList = Me.ImageList1
        Me.tvwGroupAddresses.Name = "tvwGroupAddresses"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "dompict_MAINGROUP.ico")
        Me.ImageList1.Images.SetKeyName(1, "dompict_MIDDLEGROUP.ico")
        Me.ImageList1.Images.SetKeyName(2, "dompict_GROUPADDRESS.ico")
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Values.ExtraText = resources.GetString("btnOk.Values.ExtraText")
        Me.btnOk.Values.ImageTransparentColor = CType(resources.GetObject("btnOk.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.btnOk.Values.Text = resources.GetString("btnOk.Values.Text")
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Values.ExtraText = resources.GetString("btnAnnulla.Values.ExtraText")
        Me.btnAnnulla.Values.ImageTransparentColor = CType(resources.GetObject("btnAnnulla.Values.ImageTransparentColor"), System.Drawing.Color)
        Me.btnAnnulla.Values.Text = resources.GetString("btnAnnulla.Values.Text")
        '
        'AddressChoserPopup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.headerGroup1)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOk)
        Me.Name = "AddressChoserPopup"
        Me.headerGroup1.Panel.ResumeLayout(False)
        CType(Me.headerGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.headerGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents headerGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tvwGroupAddresses As TreeView
End Class
