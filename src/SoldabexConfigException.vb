''' <summary>
''' Exception that carries only a caller-supplied message.
''' </summary>
Public Class SoldabexConfigException

  Inherits System.Exception

  Sub New(ByVal message As String)
    MyBase.New(message)
  End Sub

End Class
