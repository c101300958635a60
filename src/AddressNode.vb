''' <summary>
''' Holds one imported group address row: its address, description, data type, Eis value, priority
''' and related text, plus a Monitored flag, and a link back to the MiddleGroup that owns it. The
''' importer builds each node with its parent and then fills these properties, and AddressesTree
''' reads Address and Monitored when it looks nodes up. AddressPoller, in the same file, only pairs
''' a GroupAddress with a Polling flag.
''' </summary>
Public Class AddressNode
    Private _id As Int64
    Private _address As Int32
    Private _monitored As Boolean
    Private _description As String
    Private _dataType As String
    Private _eisType As Eis
    Private _prio As String
    Private _related As String

    Private _parent As MiddleGroup

    Public Sub New(parent As MiddleGroup)
        _parent = parent
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The address is kept as a bare Int32, and a fresh GroupAddress is built on each get, so
    ''' changing a returned copy does not alter the node; the setter keeps only the value's
    ''' indirizzo.
    ''' </summary>
    Public Overridable Property Address() As GroupAddress
        Get
            Return New GroupAddress(_address)
        End Get
        Set(ByVal value As GroupAddress)
            _address = value.indirizzo
        End Set
    End Property

    Public Overridable Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

    Public Overridable Property DataType() As String
        Get
            Return _dataType
        End Get
        Set(ByVal value As String)
            _dataType = value
        End Set
    End Property

    Public Overridable Property EisType() As Eis
        Get
            Return _eisType
        End Get
        Set(ByVal value As Eis)
            _eisType = value
        End Set
    End Property

    Public Overridable Property Monitored() As Boolean
        Get
            Return _monitored
        End Get
        Set(ByVal value As Boolean)
            _monitored = value
        End Set
    End Property

    Public Overridable Property Prio() As String
        Get
            Return _prio
        End Get
        Set(ByVal value As String)
            _prio = value
        End Set
    End Property

    Public Overridable Property Related() As String
        Get
            Return _related
        End Get
        Set(ByVal value As String)
            _related = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the parent middle group's description and this node's description with the platform
    ''' path separator, e.g. "Lights" and "Kitchen" give "Lights\Kitchen" on Windows; it needs a
    ''' node made with the parent constructor, since the parameterless one leaves the parent
    ''' Nothing.
    ''' </summary>
    Public Overridable ReadOnly Property Path As String
        Get
            Return System.IO.Path.Combine(_parent.Description, Description)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class

Public Class AddressPoller
    Public Property Address() As GroupAddress
        Get
            Return _Address
        End Get
        Set(value As GroupAddress)
            _Address = value
        End Set
    End Property
    Private _Address As GroupAddress
    Public Property Polling() As Boolean
        Get
            Return _Polling
        End Get
        Set(value As Boolean)
            _Polling = value
        End Set
    End Property
    Private _Polling As Boolean
End Class
