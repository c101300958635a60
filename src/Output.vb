''' <summary>
''' Registers five new group addresses under "WriteOutput" and one polled status address under
''' "ReadOutput", and prints as "Name (Index)", e.g. "Out 3 (3)".
''' </summary>
Public Class Output
	Inherits KnxMonitoredObject

    Public Sub New()
        _addresses("WriteOutput") = New GroupAddress() {New GroupAddress(), New GroupAddress(), New GroupAddress(), _
                                                        New GroupAddress(), New GroupAddress()}

        _statusAddresses("ReadOutput") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
    End Sub

    Public Overrides Function ToString() As String
		Return String.Format("{0} ({1})", Name, Index)
	End Function
End Class
