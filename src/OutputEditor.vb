''' <summary>
''' Edits an output object through one command editor and one status text box, registered under the
''' keys the base class looks up. A chooser button opens a popup of the configured imported
''' addresses. When the popup closes, the chosen address is written into the control that owns the
''' button.
''' </summary>
Public Class OutputEditor
	Public Sub New()
		' Chiamata richiesta dalla finestra di progettazione.
		InitializeComponent()
		' These keys must equal the object's Addresses and StatusAddresses keys.
		_gboCmds("WriteOutput") = Me.edtWriteOutput
		_gboSts("ReadOutput") = Me.tboAddrReadOutput
		SetLblText()
	End Sub
	Public Overrides Property Config() As SoldabexSettings
		Get
			Return MyBase.Config
		End Get
		Set(ByVal value As SoldabexSettings)
			MyBase.Config = value
			For Each editor As FiveAddressEditor In _gboCmds.Values
				editor.CurrentConfig = value
			Next
		End Set
	End Property
	Private Sub SetLblText()
		Me.edtWriteOutput.Caption = My.Resources.Resources.lblText_Activation
	End Sub
#Region "Eventi"

	Private Sub BtnChooseAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
		' With no settings or imported addresses there is nothing to choose from, so no popup
		' opens.
		If Me.Config Is Nothing Then
			Return
		End If
		If Me.Config.ImportedAddresses Is Nothing Then
			Return
		End If
		Dim chooser As AddressChoserPopup = New AddressChoserPopup(Me.Config.ImportedAddresses, DirectCast(DirectCast(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control).Text)
		Dim addressPopup As Popup = New Popup(chooser)
		' The owner control is stored in Tag so the close handler knows which control to fill.
		addressPopup.Tag = DirectCast(DirectCast(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control)
		addressPopup.BackColor = Color.Transparent
		addressPopup.Resizable = True
		AddHandler addressPopup.Closed, AddressOf AddressChooserPopup_Closed
		addressPopup.Show(DirectCast(DirectCast(sender, ComponentFactory.Krypton.Toolkit.ButtonSpecAny).Owner, Control))
	End Sub
	Private Sub AddressChooserPopup_Closed(ByVal sender As Object, ByVal e As EventArgs)
		Dim addressPopup As Popup = TryCast(sender, Popup)
		If addressPopup Is Nothing Then
			Return
		End If
		RemoveHandler addressPopup.Closed, AddressOf AddressChooserPopup_Closed
		Dim choser As AddressChoserPopup = TryCast(addressPopup.Content, AddressChoserPopup)
		' If Edited.indirizzo is zero, the control's text is left unchanged.
		If choser.Edited.indirizzo <> 0 Then
			Dim ctrl As Control = DirectCast(addressPopup.Tag, Control)
			ctrl.Text = choser.Edited.ToString()
			ctrl.Focus()
		End If
	End Sub

#End Region
End Class
