''' <summary>
''' One second-level group holding the AddressNodes listed under it, with Middle as the number
''' AddressesTree compares against an address's middle part. The owning MainGroup passed to the
''' constructor is kept but not exposed, and the parameterless constructor leaves it Nothing.
''' </summary>
Public Class MiddleGroup
    Private _id As Integer
    Private _middle As Integer
    Private _addresses As IList(Of AddressNode) = New List(Of AddressNode)()

    Private _description As String
    Private _parent As MainGroup

    Public Sub New(parent As MainGroup)
        _parent = parent
    End Sub

    Public Sub New()

    End Sub

    Public Overridable Property Addresses() As IList(Of AddressNode)
        Get
            Return _addresses
        End Get
        Set(value As IList(Of AddressNode))
            _addresses = value
        End Set
    End Property

    Public Overridable Property Middle As Integer
        Get
            Return _middle
        End Get
        Set(value As Integer)
            _middle = value
        End Set
    End Property

    Public Overridable Property Description As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = value
        End Set
    End Property

End Class
