''' <summary>
''' Defines Partition and Zone, both derived from KnxMonitoredObject. Each constructor fills the
''' inherited _addresses map with named write entries, each an array of five new GroupAddress
''' instances. It fills _statusAddresses with named status entries, each an AddressPoller on a new
''' GroupAddress with Polling set to True. Zone also keeps a list of integers, Aree. Both render as
''' the name followed by the index in parentheses.
''' </summary>
Public Class Partition
    Inherits KnxMonitoredObject


    Sub New()
        ' Assigning through the indexer adds the key or replaces an existing value, so only the
        ' last array stored under a key remains.
        _addresses("WriteAreaInsert") = New GroupAddress() {New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress()}

        _addresses("WriteAreaImmediate") = New GroupAddress() {New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress()}

        _addresses("WriteAreaUninsert") = New GroupAddress() {New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress()}

        _statusAddresses("ReadAreaArmed") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadAreaAlarm") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadAreaTamper") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadAreaImmediate") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadAreaPrealarm") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadAreaReady") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
    End Sub

    Public Overrides Function ToString() As String
        ' For example, Name "North" with Index 2 gives "North (2)".
        Return String.Format("{0} ({1})", Name, Index)
    End Function

End Class
    Public Class Zone
    Inherits KnxMonitoredObject

    ''' <summary>
    ''' Starts as an empty list, so reading Aree before any assignment gives an empty list rather
    ''' than Nothing. The setter replaces the whole list.
    ''' </summary>
    Private _Aree As New List(Of Integer)
    Public Property Aree() As List(Of Integer)
        Get
            Return _Aree
        End Get
        Set(ByVal value As List(Of Integer))
            _Aree = value
        End Set
    End Property
    Sub New()
        _addresses("WriteZoneInclude") = New GroupAddress() {New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress(), New GroupAddress()}

        ' Like the partition entries, every zone status entry starts with polling on.
        _statusAddresses("ReadZoneAlarm") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneTamper") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneMask") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneMissing") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneBypass") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}

        _statusAddresses("ReadZoneMemAlarm") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneMemTamper") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
        _statusAddresses("ReadZoneMemMask") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}


    End Sub

    Public Overrides Function ToString() As String
        Return String.Format("{0} ({1})", Name, Index)
    End Function

End Class
