''' <summary>
''' Holds four integer identifiers as plain read/write properties with no validation, so each starts
''' at zero and any value, including a negative one, is stored exactly as given.
''' </summary>
Public Class CfgHeader
	Private _StructId As Integer
	Private _IndexId As Integer
	Private _SubIndexId As Integer
	Private _Ripetiz As Integer

	Public Property StructId() As Integer
		Get
			Return _StructId
		End Get
		Set(ByVal value As Integer)
			_StructId = value
		End Set
	End Property

	Public Property IndexId() As Integer
		Get
			Return _IndexId
		End Get
		Set(ByVal value As Integer)
			_IndexId = value
		End Set
	End Property

	Public Property SubIndexId() As Integer
		Get
			Return _SubIndexId
		End Get
		Set(ByVal value As Integer)
			_SubIndexId = value
		End Set
	End Property

	Public Property Ripetiz() As Integer
		Get
			Return _Ripetiz
		End Get
		Set(ByVal value As Integer)
			_Ripetiz = value
		End Set
	End Property
End Class
