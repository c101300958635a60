<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiveAddressEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tboAddr5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn5 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddr1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddr4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddr3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.tboAddr2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.AutoSize = False
        Me.lblDescription.Location = New System.Drawing.Point(3, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(119, 26)
        Me.lblDescription.StateCommon.LongText.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.lblDescription.TabIndex = 87
        Me.lblDescription.Values.ExtraText = "(1 bit)"
        Me.lblDescription.Values.Text = "On/Off"
        '
        'tboAddr5
        '
        Me.tboAddr5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tboAddr5.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn5})
        Me.tboAddr5.Location = New System.Drawing.Point(464, 0)
        Me.tboAddr5.Name = "tboAddr5"
        Me.tboAddr5.Size = New System.Drawing.Size(80, 25)
        Me.tboAddr5.TabIndex = 86
        Me.tboAddr5.Tag = "4"
        '
        'btn5
        '
        Me.btn5.Text = "..."
        Me.btn5.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddr1
        '
        Me.tboAddr1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tboAddr1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn1})
        Me.tboAddr1.Location = New System.Drawing.Point(128, 0)
        Me.tboAddr1.Name = "tboAddr1"
        Me.tboAddr1.Size = New System.Drawing.Size(80, 25)
        Me.tboAddr1.TabIndex = 82
        Me.tboAddr1.Tag = "0"
        '
        'btn1
        '
        Me.btn1.Text = "..."
        Me.btn1.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddr4
        '
        Me.tboAddr4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tboAddr4.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn4})
        Me.tboAddr4.Location = New System.Drawing.Point(380, 0)
        Me.tboAddr4.Name = "tboAddr4"
        Me.tboAddr4.Size = New System.Drawing.Size(80, 25)
        Me.tboAddr4.TabIndex = 85
        Me.tboAddr4.Tag = "3"
        '
        'btn4
        '
        Me.btn4.Text = "..."
        Me.btn4.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddr3
        '
        Me.tboAddr3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tboAddr3.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn3})
        Me.tboAddr3.Location = New System.Drawing.Point(296, 0)
        Me.tboAddr3.Name = "tboAddr3"
        Me.tboAddr3.Size = New System.Drawing.Size(80, 25)
        Me.tboAddr3.TabIndex = 84
        Me.tboAddr3.Tag = "2"
        '
        'btn3
        '
        Me.btn3.Text = "..."
        Me.btn3.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'tboAddr2
        '
        Me.tboAddr2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tboAddr2.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btn2})
        Me.tboAddr2.Location = New System.Drawing.Point(212, 0)
        Me.tboAddr2.Name = "tboAddr2"
        Me.tboAddr2.Size = New System.Drawing.Size(80, 25)
        Me.tboAddr2.TabIndex = 83
        Me.tboAddr2.Tag = "1"
        '
        'btn2
        '
        Me.btn2.Text = "..."
        Me.btn2.UniqueName = "BBA8B8FB25C741C20B9AC9554B4D7F3C"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FiveAddressEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.tboAddr5)
        Me.Controls.Add(Me.tboAddr1)
        Me.Controls.Add(Me.tboAddr4)
        Me.Controls.Add(Me.tboAddr3)
        Me.Controls.Add(Me.tboAddr2)
        Me.Name = "FiveAddressEditor"
        Me.Size = New System.Drawing.Size(547, 26)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tboAddr5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn5 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddr1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddr4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn4 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddr3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn3 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents tboAddr2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems

End Class
