''' <summary>
''' One top-level group: its name in Description, its number in Main, and the MiddleGroups under it.
''' AddressesTree matches Main against an address's main part, and the importer finds groups by
''' Description, ignoring case.
''' </summary>
Public Class MainGroup
    Private _id As Integer
    Private _main As Integer
    Private _description As String
    Private _middleGroups As IList(Of MiddleGroup) = New List(Of MiddleGroup)()

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = value
        End Set
    End Property

    Public Overridable Property Main() As Integer
        Get
            Return _main
        End Get
        Set(ByVal value As Integer)
            _main = value
        End Set
    End Property

    Public Property MiddleGroups() As IList(Of MiddleGroup)
        Get
            Return _middleGroups
        End Get
        Set(ByVal value As IList(Of MiddleGroup))
            _middleGroups = value
        End Set
    End Property

End Class
