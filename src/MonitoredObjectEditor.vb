''' <summary>
''' Keeps a monitored object's command and status group addresses in step with editor controls, held
''' in two dictionaries keyed by name that derived editors fill in their constructors. Setting
''' CurrentObj copies the object's addresses into the controls. UpdateMonitoredObject, which also
''' runs on closing, writes them back into the same object. Every key in the object's Addresses and
''' StatusAddresses needs a matching dictionary entry, or the lookup throws.
''' </summary>
Public Class MonitoredObjectEditor
	Inherits WeifenLuo.WinFormsUI.Docking.DockContent

	Private _config As SoldabexSettings

	Protected _currentObj As KnxMonitoredObject

	Protected _gboCmds As New Dictionary(Of String, FiveAddressEditor)
	Protected _gboSts As New Dictionary(Of String, Control)

	Public Overridable Property CurrentObj() As KnxMonitoredObject
		Get
			Return _currentObj
		End Get
		Set(ByVal value As KnxMonitoredObject)
			_currentObj = value
			For Each pair As KeyValuePair(Of String, GroupAddress()) In _currentObj.Addresses
				_gboCmds(pair.Key).SetAddresses(pair.Value)
			Next
			For Each pair As KeyValuePair(Of String, AddressPoller) In _currentObj.StatusAddresses
				_gboSts(pair.Key).Text = _currentObj.StatusAddresses(pair.Key).Address.ToString()
			Next
		End Set
	End Property
	Public Overridable Property Config() As SoldabexSettings
		Get
			Return _config
		End Get
		Set(ByVal value As SoldabexSettings)
			_config = value
		End Set
	End Property

	Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
		' Runs before the base closing logic, so edits are written back even if a Closing handler
		' then cancels.
		UpdateMonitoredObject()
		MyBase.OnClosing(e)
	End Sub
	Public Overridable Sub UpdateMonitoredObject()
		For Each pair As KeyValuePair(Of String, GroupAddress()) In Me.CurrentObj.Addresses
			Dim arr As GroupAddress() = _gboCmds(pair.Key).GetAddresses()
			' Overwrites the five entries of the object's existing array instead of replacing it.
			Array.ConstrainedCopy(arr, 0, Me.CurrentObj.Addresses(pair.Key), 0, 5)
		Next
		For Each pair As KeyValuePair(Of String, AddressPoller) In Me.CurrentObj.StatusAddresses
			Me.CurrentObj.StatusAddresses(pair.Key).Address = GroupAddress.Parse(_gboSts(pair.Key).Text)
		Next

	End Sub
End Class
