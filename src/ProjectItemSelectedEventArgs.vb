''' <summary>
''' Carries a KnxMonitoredObject plus editor and key strings as event data; the constructor stores
''' all three, and read-only properties return them unchanged.
''' </summary>
Public Class ProjectItemSelectedEventArgs
    Inherits EventArgs

    Private _item As KnxMonitoredObject
    Private _editor As String
    Private _key As String

    ''' <summary>
    ''' Arguments are stored as given without checks, so any property returns Nothing when Nothing
    ''' was passed.
    ''' </summary>
    Sub New(item As KnxMonitoredObject, editor As String, key As String)
        _item = item
        _editor = editor
        _key = key
    End Sub

    Public ReadOnly Property Item As KnxMonitoredObject
        Get
            Return _item
        End Get
    End Property

    Public ReadOnly Property Editor As String
        Get
            Return _editor
        End Get
    End Property

    Public ReadOnly Property Key As String
        Get
            Return _key
        End Get
    End Property
End Class
