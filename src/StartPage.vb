Imports WeifenLuo.WinFormsUI.Docking

''' <summary>
''' The document shown at start and by View > Start page.
''' </summary>
Public Class StartPage
    Inherits DockContent

    Public Sub New()
        Me.Text = "Start Page"
    End Sub
End Class
