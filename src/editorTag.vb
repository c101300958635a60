''' <summary>
''' Holds an editor string, a target KnxMonitoredObject and a key, all settable through properties
''' after construction. ToString shows only the editor and the target, not the key.
''' </summary>
Public NotInheritable Class EditorTag
	Private _editor As String
	Private _target As KnxMonitoredObject
	Private _Key As String

	Public Sub New(editor As String, target As KnxMonitoredObject, key As String)
		Me._editor = editor
		Me._target = target
		Me.Key = key
	End Sub

	Public Property Key() As String
		Get
			Return _Key
		End Get
		Set
			_Key = Value
		End Set
	End Property

	Public Overloads Overrides Function ToString() As String
		Return String.Format("{{ Editor = {0}, target = {1} }}", _editor, _target)
	End Function

	Public Property Editor() As String
		Get
			Return _editor
		End Get
		Set
			_editor = Value
		End Set
	End Property
	Public Property target() As KnxMonitoredObject
		Get
			Return _target
		End Get
		Set
			_target = Value
		End Set
	End Property
End Class
