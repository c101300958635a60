''' <summary>
''' Base for named, indexed objects that keep two keyed tables: arrays of group addresses per role,
''' and one address poller per status role. Derived classes fill both tables in their constructors.
''' </summary>
Public Class KnxMonitoredObject
    Private _Name As String = String.Empty
    Private _Index As Integer

	''' <summary>
	''' Both dictionaries are created with the object and exposed read-only, so callers can still
	''' add, replace or remove entries through Addresses and StatusAddresses; only the references
	''' cannot be swapped.
	''' </summary>
	Protected _addresses As New Dictionary(Of String, GroupAddress())
    Protected _statusAddresses As New Dictionary(Of String, AddressPoller)

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return _Index
        End Get
        Set(ByVal value As Integer)
            _Index = value
        End Set
    End Property

    Public ReadOnly Property Addresses() As Dictionary(Of String, GroupAddress())
        Get
            Return _addresses
        End Get
    End Property

    Public ReadOnly Property StatusAddresses() As Dictionary(Of String, AddressPoller)
        Get
            Return _statusAddresses
        End Get
    End Property

End Class
