' Shows the group addresses of an AddressesTree as a tree and lets the user pick one. The
' constructor stores the tree and parses a preselected address. OnLoad then builds the nodes, tags
' each address node with its AddressNode, and selects a starting node. Selecting a node records a
' pending address. OK or a double click copies that address into Edited and into a value shared by
' every instance, and OK or cancel closes the hosting Popup.
Imports ComponentFactory.Krypton.Toolkit


Public Class AddressChoserPopup

    Private _root As AddressesTree
    Private _tempAddress As GroupAddress
    Private _edited As GroupAddress
    Private _selected As GroupAddress
    ''' <summary>
    ''' Shared, so the address confirmed in one popup becomes the fallback selection when any later
    ''' popup loads.
    ''' </summary>
    Private Shared _lastEdited As GroupAddress

    Public Sub New(ByVal root As AddressesTree, ByVal selected As String)
        ' Runs the parameterless constructor first, so the designer controls exist and their
        ' handlers are wired before the fields are set.
        Me.New()

        _root = root

        Dim addr As GroupAddress
        ' On a failed parse _selected is not assigned here.
        If GroupAddress.TryParse(selected, addr) Then
            _selected = addr
        End If
    End Sub

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        AddHandler btnOk.Click, AddressOf BtnOkClicked
        AddHandler btnAnnulla.Click, AddressOf BtnAnnullaClicked
        AddHandler tvwGroupAddresses.AfterSelect, AddressOf TvwAddressesAfterSelected
        AddHandler tvwGroupAddresses.NodeMouseDoubleClick, AddressOf TvwAddressesNodeDblClicked
    End Sub

    Public Property Edited As GroupAddress
        Get
            Return _edited
        End Get
        Set(ByVal value As GroupAddress)
            _edited = value
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim root As TreeNode = tvwGroupAddresses.Nodes.Add(_root.Name)

        Dim nodeToSel = root
        Dim r As Boolean

        ' Read before the tree is built; a positive indirizzo means an earlier popup confirmed an
        ' address.
        Dim alreadyEdited = _lastEdited.indirizzo > 0

        MyBase.OnLoad(e)

        With _root
            ' The three-level format adds a node for each middle group between the main group and
            ' its addresses. Otherwise addresses hang directly under the main group and show their
            ' two-level form.
            If .Format = AddressesTree.EtsFormat.ThreeLevels Then
                For Each mg As MainGroup In .MainGroups
                    Dim nodeMg = root.Nodes.Add(mg.Description)
                    For Each gm As MiddleGroup In mg.MiddleGroups
                        Dim nodeGm = nodeMg.Nodes.Add(gm.Description)
                        nodeGm.ImageIndex = 1
                        For Each addr In gm.Addresses
                            Dim nodeAddr = nodeGm.Nodes.Add(String.Format("{0} - {1}", addr.Description, addr.Address.As3Level))
                            nodeAddr.ImageIndex = 2
                            nodeAddr.Tag = addr
                            If (_selected.indirizzo > 0 AndAlso _selected = addr.Address) Then
                                nodeToSel = nodeAddr
                                r = True
                            End If
                            ' Once r is set by a match on the preselected address, later
                            ' _lastEdited matches can no longer move nodeToSel. A _selected match
                            ' found after a _lastEdited match still replaces it, so the explicit
                            ' preselection wins either way.
                            If Not r Then
                                If (alreadyEdited AndAlso addr.Address = _lastEdited) Then
                                    nodeToSel = nodeAddr
                                End If
                            End If
                        Next
                    Next
                Next
            Else
                For Each mg As MainGroup In .MainGroups
                    Dim nodeMg = root.Nodes.Add(mg.Description)
                    For Each gm As MiddleGroup In mg.MiddleGroups
                        For Each addr In gm.Addresses
                            Dim nodeAddr = nodeMg.Nodes.Add(String.Format("{0} - {1}", addr.Description, addr.Address.As2Level))
                            nodeAddr.ImageIndex = 2
                            nodeAddr.Tag = addr
                            If (_selected.indirizzo > 0 AndAlso _selected = addr.Address) Then
                                nodeToSel = nodeAddr
                                r = True
                            End If
                            If Not r Then
                                If (alreadyEdited AndAlso addr.Address = _lastEdited) Then
                                    nodeToSel = nodeAddr
                                End If
                            End If
                        Next
                    Next
                Next
            End If
        End With

        ' If nothing matched, nodeToSel is still the root node, so there is always a node for
        ' EnsureVisible.
        tvwGroupAddresses.SelectedNode = nodeToSel
        tvwGroupAddresses.SelectedNode.EnsureVisible()
    End Sub

    Private Sub BtnOkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Choosing a folder leaves _tempAddress as GroupAddress(0), so pressing OK without an
        ' address closes the popup and leaves Edited unchanged.
        If _tempAddress.indirizzo > 0 Then
            Edited = _tempAddress
            _lastEdited = _tempAddress
        End If
        CloseParent()
    End Sub

    Private Sub TvwAddressesAfterSelected(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        ' Only address nodes carry an AddressNode; a folder leaves no pending choice.
        Dim node = TryCast(e.Node.Tag, AddressNode)
        _tempAddress = If(node Is Nothing, New GroupAddress(0), node.Address)
    End Sub

    Private Sub TvwAddressesNodeDblClicked(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs)
        Dim node = TryCast(e.Node.Tag, AddressNode)
        If node IsNot Nothing Then
            _tempAddress = node.Address
            ' Reuses the OK path, so a double click on an address confirms it and closes in one
            ' step; double clicks on folder nodes are ignored here.
            BtnOkClicked(sender, e)
        End If
    End Sub

    Private Sub BtnAnnullaClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        CloseParent()
    End Sub

    Private Sub CloseParent()
        ' Closes only when the control's direct parent is a Popup; otherwise the buttons leave it
        ' open.
        Dim p = TryCast(Parent, Popup)
        If p IsNot Nothing Then
            p.Close()
        End If
    End Sub
End Class
