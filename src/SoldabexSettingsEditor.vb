' A settings editor form for a monitored object holding network, router port, PIN and status group
' address values. The constructor links each status key to its address text box; assigning
' CurrentObj copies the object's values into the controls, and UpdateMonitoredObject writes the
' edited text back. The buttons beside the address boxes open a popup listing Config's imported
' addresses, and the chosen one replaces that box's text. Once loaded, the local in and out port
' fields are kept equal.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms

Public Class SoldabexSettingsEditor
    Inherits MonitoredObjectEditor
    Sub New()
        ' Chiamata richiesta da Progettazione
        InitializeComponent()
        ' These keys must match the keys of the object's StatusAddresses, because both the
        ' CurrentObj setter and UpdateMonitoredObject look up the box by that key.
        _gboSts("ReadLowBattery") = tboAddrReadLowBattery
        _gboSts("ReadBatteryFault") = tboAddrReadBatteryFault
        _gboSts("ReadACMissing") = tboAddrReadACMissing
        _gboSts("ReadGsmMissing") = tboAddrReadGsmMissing
        _gboSts("ReadPstnMissing") = tboAddrReadPstnMissing
        _gboSts("ReadEthMissing") = tboAddrReadEthMissing
        _gboSts("ReadBusFault") = tboAddrReadBusFault
        _gboSts("ReadBusFuse") = tboAddrReadBusFuse
        _gboSts("ReadPFuse") = tboAddrReadPFuse
        _gboSts("ReadP1Fuse") = tboAddrReadP1Fuse
        _gboSts("ReadHornBattery") = tboAddrReadHornBattery
    End Sub

    Public Overrides Property Config() As SoldabexSettings
        Get
            Return MyBase.Config
        End Get
        Set(ByVal value As SoldabexSettings)
            MyBase.Config = value
        End Set
    End Property

    Public Overrides Property CurrentObj() As KnxMonitoredObject
        Get
            Return MyBase.CurrentObj
        End Get
        Set(ByVal value As KnxMonitoredObject)
            Dim mObj As SoldabexSettings
            _currentObj = value
            'Mostro gli indirizzi
            For Each s In _currentObj.StatusAddresses
                ' A status key with no mapped box throws here, and the empty Catch skips it, so
                ' that address is simply not shown.
                Try
                    _gboSts(s.Key).Text = _currentObj.StatusAddresses(s.Key).Address.ToString
                Catch ex As Exception
                End Try
            Next
            ' The object must be a SoldabexSettings; any other KnxMonitoredObject fails this
            ' conversion.
            mObj = value

            Me.tboPhAddress.Text = mObj.PhAddress
            Me.tboIpAddress.Text = mObj.IpAddress
            Me.tboSubnet.Text = mObj.SubnetMask
            Me.tboGateway.Text = mObj.DefaultGateway
            Me.tboDns.Text = mObj.Dns
            Me.tboIpLares.Text = mObj.LaresIpAddress
            ' NumericUpDown throws if the stored port lies outside the control's Minimum and
            ' Maximum.
            Me.nudLocalInPort.Value = mObj.Router1InPort
            Me.nudLocalOutPort.Value = mObj.Router1OutPort
            Me.nudRemoteInPort.Value = mObj.Router2InPort
            Me.nudRemoteOutPort.Value = mObj.Router2OutPort
            Me.KryptonTextBox1.Text = mObj.Pin
        End Set
    End Property

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' The handlers are attached only after load. After that, setting CurrentObj with in port
        ' 3671 and out port 3672 ends with both fields at 3672, because the out port is assigned
        ' last and copied back.
        AddHandler nudLocalInPort.ValueChanged, AddressOf nudLocalInPort_ValueChanged
        AddHandler nudLocalOutPort.ValueChanged, AddressOf nudLocalOutPort_ValueChanged
    End Sub
    Public Overrides Sub UpdateMonitoredObject()
        For Each s In CurrentObj.StatusAddresses
            Try
                ' If the text does not parse, the exception is swallowed and the previous address
                ' stays.
                CurrentObj.StatusAddresses(s.Key).Address = GroupAddress.Parse(_gboSts(s.Key).Text)
            Catch ex As Exception
            End Try
        Next
        Dim mObj As SoldabexSettings = CurrentObj
        mObj.PhAddress = Me.tboPhAddress.Text
        mObj.IpAddress = Me.tboIpAddress.Text
        mObj.SubnetMask = Me.tboSubnet.Text
        mObj.DefaultGateway = Me.tboGateway.Text
        mObj.Dns = Me.tboDns.Text
        mObj.LaresIpAddress = Me.tboIpLares.Text
        mObj.Router1InPort = Me.nudLocalInPort.Value
        mObj.Router1OutPort = Me.nudLocalOutPort.Value
        mObj.Router2InPort = Me.nudRemoteInPort.Value
        mObj.Router2OutPort = Me.nudRemoteOutPort.Value
        mObj.Pin = Me.KryptonTextBox1.Text
    End Sub

    Private Sub BtnChooseAddress_Click(sender As Object, e As EventArgs) Handles btn12.Click, btn11.Click, btn10.Click, btn8.Click, btn7.Click, btn6.Click, btn5.Click, btn4.Click, btn3.Click, btn2.Click, btn1.Click
        ' Nothing happens without a Config or without imported addresses.
        If Config IsNot Nothing Then
            If Config.ImportedAddresses Is Nothing Then
                Exit Sub
            End If
            Dim button = CType(sender, ButtonSpecAny)
            ' The button's owner is the text box it sits in, and that box's current text seeds the
            ' chooser.
            Dim chooser = New AddressChoserPopup(Config.ImportedAddresses, CType(button.Owner, Control).Text)
            Dim pop As Popup = New Popup(chooser)
            ' Tag carries the target box to the Closed handler, which has only the popup as
            ' sender.
            pop.Tag = CType(button.Owner, Control)
            pop.BackColor = Color.Transparent
            pop.Resizable = True
            AddHandler pop.Closed, AddressOf AddressChooserPopup_Closed
            pop.Show(CType(button.Owner, Control))
        End If
    End Sub

    Private Sub AddressChooserPopup_Closed(sender As Object, e As System.EventArgs)
        Dim pop As Popup = TryCast(sender, Popup)
        If pop Is Nothing Then Exit Sub
        ' The handler is detached so each popup's close is handled once.
        RemoveHandler pop.Closed, AddressOf AddressChooserPopup_Closed
        Dim chooser = TryCast(pop.Content, AddressChoserPopup)
        ' Only a chosen address overwrites the box; otherwise its text is left unchanged.
        If chooser.Edited.indirizzo <> Nothing Then
            Dim ctrl = CType(pop.Tag, Control)
            ctrl.Text = chooser.Edited.ToString
            ctrl.Focus()
        End If
    End Sub

    Private Sub nudLocalOutPort_ValueChanged(sender As Object, e As EventArgs)
        ' The two mirror handlers do not loop, because NumericUpDown raises ValueChanged only when
        ' the value actually changes.
        nudLocalInPort.Value = nudLocalOutPort.Value
    End Sub

    Private Sub nudLocalInPort_ValueChanged(sender As Object, e As EventArgs)
        nudLocalOutPort.Value = nudLocalInPort.Value
    End Sub

End Class
