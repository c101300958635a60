' Shows a configuration as a tree in a dockable panel and reports which item the user wants to
' edit. BuildTree fills the tree from a SoldabexSettings object: one root node for the
' configuration, with an areas folder and a terminals folder, and the terminals folder holds the
' zones and outputs folders. The root node and every area, zone and output node carry an EditorTag
' in Tag. A double-click selects the node, and OnItemSelected turns its tag into
' ProjectItemSelectedEventArgs and raises ItemSelected. Folder nodes have no tag, so
' double-clicking them raises nothing.
Imports System.Windows.Forms
Imports WeifenLuo.WinFormsUI.Docking

Public Class ProjectExplorer
    Inherits DockContent



    Public Event ItemSelected As EventHandler(Of ProjectItemSelectedEventArgs)

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True
    End Sub

    Private ReadOnly Property SelectedNode() As TreeNode
        Get
            Return TreeView1.SelectedNode
        End Get
    End Property

    ''' <summary>
    ''' Expects a node to be selected already; the double-click handler sets SelectedNode before
    ''' calling this.
    ''' </summary>
    Protected Sub OnItemSelected()

        If (SelectedNode.Tag IsNot Nothing) Then

            ' The cast holds because BuildTree only ever stores EditorTag objects in Tag.
            Dim tag As EditorTag = DirectCast(SelectedNode.Tag, EditorTag)
            OnItemSelected(New ProjectItemSelectedEventArgs(tag.target, tag.Editor, tag.Key))
        End If

    End Sub

    Protected Sub OnItemSelected( _
     ByVal e As ProjectItemSelectedEventArgs)

        ' ItemSelectedEvent is the backing field VB generates for the event and is Nothing while
        ' no handler is attached.
        If (Me.ItemSelectedEvent IsNot Nothing) Then
            RaiseEvent ItemSelected(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' ObjectDisposedException is swallowed so that clearing after the tree has been disposed, for
    ''' example while the panel closes, does not throw.
    ''' </summary>
    Public Sub ClearTree()
        _currentConf = Nothing
        Try
            TreeView1.Nodes.Clear()
        Catch ex As ObjectDisposedException

        End Try
    End Sub

    Private _currentConf As SoldabexSettings
    ''' <summary>
    ''' Nodes are added without clearing first, so calling this twice without ClearTree leaves two
    ''' root nodes.
    ''' </summary>
    Public Sub BuildTree(ByVal conf As SoldabexSettings)
        If conf Is Nothing Then
            TreeView1.Nodes.Clear()
            Exit Sub
        End If
        _currentConf = conf
        ' Icons are looked up by key in ImageList1, and IndexOfKey gives -1 for a key that is not
        ' there.
        Dim confNode As TreeNode = TreeView1.Nodes.Add("Centrale", conf.ToString, ImageList1.Images.IndexOfKey("panel16.png"), ImageList1.Images.IndexOfKey("panel16.png"))
        confNode.Tag = New EditorTag("SoldabexSettingsEditor", conf, conf.Index.ToString)
        Dim areeNode As TreeNode = confNode.Nodes.Add("Aree", My.Resources.Areas, ImageList1.Images.IndexOfKey("folderClosed.png"), ImageList1.Images.IndexOfKey("folderClosed.png"))
        Dim terminalNode As TreeNode = confNode.Nodes.Add("Terminali", My.Resources.Terminals, ImageList1.Images.IndexOfKey("folderClosed.png"), ImageList1.Images.IndexOfKey("folderClosed.png"))
        Dim zonasNode As TreeNode = terminalNode.Nodes.Add("Zone", My.Resources.Zones, ImageList1.Images.IndexOfKey("folderClosed.png"), ImageList1.Images.IndexOfKey("folderClosed.png"))
        Dim uscitaNode As TreeNode = terminalNode.Nodes.Add("Uscite", My.Resources.Outputs, ImageList1.Images.IndexOfKey("folderClosed.png"), ImageList1.Images.IndexOfKey("folderClosed.png"))

        For Each area As Partition In conf.Aree.Values
            AddMonitoredObjectNode(New EditorTag("PartitionEditor", area, area.Index.ToString), areeNode, ImageList1.Images.IndexOfKey("partition16.png"))
        Next

        For Each zona As Zone In conf.Zones.Values
            AddMonitoredObjectNode(New EditorTag("ZoneEditor", zona, zona.Index.ToString), zonasNode, ImageList1.Images.IndexOfKey("zona16.png"))
        Next
        For Each uscita As Output In conf.Uscite.Values
            AddMonitoredObjectNode(New EditorTag("OutputEditor", uscita, uscita.Index.ToString), uscitaNode, ImageList1.Images.IndexOfKey("uscita16.png"))
        Next
        confNode.Expand()
    End Sub

    ''' <summary>
    ''' This overload uses the target's ToString as the node text.
    ''' </summary>
    Private Function AddMonitoredObjectNode(ByVal obj As EditorTag, ByVal parentNode As TreeNode, ByVal imageIndex As Integer) As TreeNode
        Return AddMonitoredObjectNode(obj, parentNode, obj.target.ToString, imageIndex)
    End Function
    Private Function AddMonitoredObjectNode(ByVal obj As EditorTag, ByVal parentNode As TreeNode, ByVal text As String, ByVal imageIndex As Integer) As TreeNode
        ' The node key is the target's Index as text, the same value the callers pass as the
        ' EditorTag key.
        Dim node As TreeNode = parentNode.Nodes.Add(obj.target.Index.ToString, text, imageIndex, imageIndex)
        node.Tag = obj
        Return node
    End Function


    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        TreeView1.SelectedNode = e.Node
        OnItemSelected()
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        ' Selects on any mouse button, so a right-click also moves the selection; over empty space
        ' GetNodeAt gives Nothing and the selection is cleared.
        TreeView1.SelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub btnCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapse.Click
        TreeView1.CollapseAll()
        ' CollapseAll also closes the root, and EnsureVisible on its first child expands the root
        ' again so the top folders stay visible; the checks skip an empty tree or a root with no
        ' children.
        If TreeView1.Nodes.Count > 0 AndAlso TreeView1.Nodes(0).Nodes.Count > 0 Then
            If TreeView1.Nodes(0).Nodes(0) IsNot Nothing Then
                TreeView1.Nodes(0).Nodes(0).EnsureVisible()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The root at Level 0 keeps its panel icon, while deeper nodes switch to fixed ImageList1
    ''' positions on collapse (2) and expand (3).
    ''' </summary>
    Private Sub TreeView1_BeforeCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        If e.Node.Level > 0 Then
            e.Node.SelectedImageIndex = 2
            e.Node.ImageIndex = 2
        End If
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        If e.Node.Level > 0 Then
            e.Node.SelectedImageIndex = 3
            e.Node.ImageIndex = 3
        End If
    End Sub

End Class
