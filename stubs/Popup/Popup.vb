' Stand-in for the outside Popup control: a drop-down that shows a control right under its owner.
Public Class Popup
    Inherits ToolStripDropDown

    Public ReadOnly Property Content As Control
    Public Property Resizable As Boolean

    Public Sub New(ByVal content As Control)
        Me.Content = content
        AutoSize = False
        Padding = Padding.Empty
        Size = content.Size
        Items.Add(New ToolStripControlHost(content) With {.AutoSize = False, .Margin = Padding.Empty, .Padding = Padding.Empty, .Size = content.Size})
    End Sub

    Public Overloads Sub Show(ByVal owner As Control)
        Show(owner, New Point(0, owner.Height))
    End Sub
End Class
