''' <summary>
''' Root of the imported hierarchy: a name, a list of MainGroup objects, each holding MiddleGroups
''' of AddressNodes, and the Format found on import. TryGetMonitoredNode and IsMonitored look up an
''' Int32 address by splitting it into main and middle numbers with GroupAddress. They then descend
''' only into groups whose Main and Middle numbers match and scan the nodes there for the same
''' indirizzo.
''' </summary>
Public Class AddressesTree
    Private _id As Integer
    Private _projectId As Integer
    Private _name As String
    Private _mainGroups As IList(Of MainGroup) = New List(Of MainGroup)()

    ''' <summary>
    ''' ThreeLevels is 0, so a tree reports ThreeLevels until an import sets Format.
    ''' </summary>
    Public Enum EtsFormat
        ThreeLevels = 0
        TwoLevels = 1
    End Enum

    Public Overridable Property MainGroups() As IList(Of MainGroup)
        Get
            Return _mainGroups
        End Get
        Set(ByVal value As IList(Of MainGroup))
            _mainGroups = value
        End Set
    End Property

    Private _format As EtsFormat
    Public Overridable Property Format As EtsFormat
        Get
            Return _format
        End Get
        Set(value As EtsFormat)
            _format = value
        End Set
    End Property

    Public Overridable Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Overridable Property ProjectId As Integer
        Get
            Return _projectId
        End Get
        Set(value As Integer)
            _projectId = value
        End Set
    End Property

    Public Overridable Function TryGetMonitoredNode(address As Int32) As AddressNode
        ' E.g. 2563 gives main 1 and middle 2, so only main groups with Main 1, and within them
        ' middle groups with Middle 2, are searched.
        Dim gAddress As New GroupAddress(address)
        Dim mainGroup, middleGroup As Integer
        mainGroup = gAddress.MainGroup
        middleGroup = gAddress.MiddleGroup
        For Each main As MainGroup In MainGroups
            If main.Main = mainGroup Then
                For Each middle As MiddleGroup In main.MiddleGroups
                    If middle.Middle = middleGroup Then
                        For Each node As AddressNode In middle.Addresses
                            ' The first node with this address decides the result: an unmonitored
                            ' match returns Nothing at once, without looking at later nodes.
                            If node.Address.indirizzo = address Then
                                If (node.Monitored) Then Return node
                                Return Nothing
                            End If
                        Next
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    Public Overridable Function IsMonitored(address As Int32) As Boolean
        Dim gAddress As New GroupAddress(address)
        Dim mainGroup, middleGroup As Integer
        mainGroup = gAddress.MainGroup
        middleGroup = gAddress.MiddleGroup
        For Each main As MainGroup In MainGroups
            If main.Main = mainGroup Then
                For Each middle As MiddleGroup In main.MiddleGroups
                    If middle.Middle = middleGroup Then
                        For Each node As AddressNode In middle.Addresses
                            If node.Address.indirizzo = address Then
                                ' As in TryGetMonitoredNode, the first matching node decides, and
                                ' an address found nowhere counts as not monitored.
                                Return node.Monitored
                            End If
                        Next
                    End If
                Next
            End If
        Next
        Return False
    End Function

End Class
