''' <summary>
''' Holds three command editors in _gboCmds and six status text boxes in _gboSts under string keys,
''' then sets the command editors' captions from resources. Setting Config passes the new settings
''' to every editor in _gboCmds. Each of six buttons opens a popup listing the imported addresses,
''' seeded with its owning control's text. When that popup closes, the chosen address is written
''' back into the same control.
''' </summary>
Public Class PartitionEditor

    Public Sub New()
        InitializeComponent()

        _gboCmds("WriteAreaInsert") = Me.edtWriteAreaInsert
        _gboCmds("WriteAreaImmediate") = Me.edtWriteAreaImmediate
        _gboCmds("WriteAreaUninsert") = Me.edtWriteAreaUninsert

        _gboSts("ReadAreaArmed") = Me.tboAddrReadAreaArmed
        _gboSts("ReadAreaImmediate") = Me.tboAddrReadAreaImmediate
        _gboSts("ReadAreaAlarm") = Me.tboAddrReadAreaAlarm
        _gboSts("ReadAreaPrealarm") = Me.tboAddrReadAreaPrealarm
        _gboSts("ReadAreaTamper") = Me.tboAddrReadAreaTamper
        _gboSts("ReadAreaReady") = Me.tboAddrReadAreaReady

        Me.SetLblText()
    End Sub


    Public Overrides Property Config() As SoldabexSettings
        Get
            Return MyBase.Config
        End Get
        Set(ByVal value As SoldabexSettings)
            ' The base value is set before the sub-editors are updated, and every value in
            ' _gboCmds must be a FiveAddressEditor for the loop's cast to succeed.
            MyBase.Config = value
            For Each SubEdt As FiveAddressEditor In _gboCmds.Values
                SubEdt.CurrentConfig = value
            Next
        End Set
    End Property

    Public Overrides Property CurrentObj() As KnxMonitoredObject
        Get
            Return MyBase.CurrentObj
        End Get
        Set(ByVal value As KnxMonitoredObject)
            MyBase.CurrentObj = value
        End Set
    End Property

    Private Sub SetLblText()
        Me.edtWriteAreaUninsert.Caption = My.Resources.lblText_Uninsert
        Me.edtWriteAreaInsert.Caption = My.Resources.lblText_OverallIns
        Me.edtWriteAreaImmediate.Caption = My.Resources.lblText_InstantIns
    End Sub

    Private Sub BtnChooseAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click
        ' With no settings or no imported addresses there is nothing to choose from, so no popup
        ' opens.
        If Me.Config Is Nothing OrElse Me.Config.ImportedAddresses Is Nothing Then
            Exit Sub
        End If

        Dim chooser As New AddressChoserPopup(Config.ImportedAddresses, CType(CType(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control).Text)
        Dim pop As New Popup(chooser)
        ' The Closed handler receives only the popup, so the owning control travels in Tag.
        pop.Tag = CType(CType(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control)
        pop.BackColor = Color.Transparent
        pop.Resizable = True
        AddHandler pop.Closed, AddressOf AddressChooserPopup_Closed
        pop.Show(CType(CType(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control))
    End Sub

    Private Sub AddressChooserPopup_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pop As Popup = TryCast(sender, Popup)
        If pop Is Nothing Then
            Exit Sub
        End If
        ' Detaching here means each popup triggers this handler at most once.
        RemoveHandler pop.Closed, AddressOf AddressChooserPopup_Closed
        Dim chooser As AddressChoserPopup = TryCast(pop.Content, AddressChoserPopup)

        ' An indirizzo of zero leaves the control's text and focus unchanged.
        If chooser.Edited.indirizzo <> 0 Then
            Dim Tb As Control = CType(pop.Tag, Control)
            Tb.Text = chooser.Edited.ToString()
            Tb.Focus()
        End If
    End Sub

End Class
