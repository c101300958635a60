''' <summary>
''' Maps named zone commands and status reads to address fields, and fills those fields from the
''' imported address list. The constructor keys one command editor into _gboCmds and the status text
''' boxes into _gboSts, and setting Config hands the settings on to every command editor. Each
''' address button opens a popup for its owner control, and closing the popup writes the chosen
''' address back there.
''' </summary>
Public Class ZoneEditor

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me._gboCmds("WriteZoneInclude") = Me.edtWriteZoneInclude

        Me._gboSts("ReadZoneAlarm") = Me.tboAddrReadZoneAlarm
        Me._gboSts("ReadZoneBypass") = Me.tboAddrReadZoneBypass
        Me._gboSts("ReadZoneTamper") = Me.tboAddrReadZoneTamper

        Me._gboSts("ReadZoneMemAlarm") = Me.tboAddrReadZoneMemAlarm
        Me._gboSts("ReadZoneMask") = Me.tboAddrReadZoneMask
        Me._gboSts("ReadZoneMemTamper") = Me.tboAddrReadZoneMemTamper

        Me._gboSts("ReadZoneMissing") = Me.tboAddrReadZoneMissing
        Me._gboSts("ReadZoneMemMask") = Me.tboAddrReadZoneMemMask

        SetLblText()
    End Sub

    Public Overrides Property Config As SoldabexSettings
        Get
            Return MyBase.Config
        End Get
        Set(value As SoldabexSettings)
            MyBase.Config = value

            ' Every value in _gboCmds must be a FiveAddressEditor, because the loop casts each one
            ' and any other control would throw.
            For Each editor As FiveAddressEditor In Me._gboCmds.Values
                editor.CurrentConfig = value
            Next

        End Set
    End Property

    Private Sub SetLblText()

        Me.edtWriteZoneInclude.Caption = My.Resources.lblText_InclExcl

    End Sub

    Private Sub BtnChooseAddress_Click(sender As Object, e As EventArgs) Handles btn7.Click, btn6.Click, btn5.Click, btn4.Click, btn3.Click, btn2.Click, btn1.Click, ButtonSpecAny1.Click
        If Me.Config IsNot Nothing Then

            ' Without imported addresses there is nothing to choose from, so no popup opens.
            If Me.Config.ImportedAddresses Is Nothing Then
                Return
            End If
            Dim PopupContent As New AddressChoserPopup(Me.Config.ImportedAddresses, CType(CType(sender, ButtonSpecAny).Owner, Control).Text)
            Dim Popup As New Popup(PopupContent)
            ' The owner control is kept in Tag so the Closed handler knows which field to write
            ' back to.
            Popup.Tag = CType(CType(sender, ButtonSpecAny).Owner, Control)
            Popup.BackColor = Color.Transparent
            Popup.Resizable = True
            AddHandler Popup.Closed, AddressOf AddressChooserPopup_Closed
            Popup.Show(CType(CType(sender, ButtonSpecAny).Owner, Control))

        End If
    End Sub

    Private Sub AddressChooserPopup_Closed(sender As Object, e As EventArgs)
        Dim Popup As Popup = TryCast(sender, Popup)
        If Popup Is Nothing Then
            Return
        End If
        ' Detached here because a new handler is attached for each popup that is opened.
        RemoveHandler Popup.Closed, AddressOf AddressChooserPopup_Closed
        Dim PopupContent As AddressChoserPopup = TryCast(Popup.Content, AddressChoserPopup)
        ' The field's text is replaced and focused only when the chosen entry's indirizzo is not
        ' Nothing.
        If PopupContent.Edited.indirizzo <> Nothing Then
            With CType(Popup.Tag, Control)
                .Text = PopupContent.Edited.ToString()
                .Focus()
            End With
        End If
    End Sub

End Class
