''' <summary>
''' The project explorer's tree.
''' </summary>
Public Class TreeViewExt
    Inherits TreeView
End Class
