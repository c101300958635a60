''' <summary>
''' One entry of CfgStructure's table: the length of a record, how many times it repeats and how
''' many fields it has. A Structure, not a class: see CfgStructure.
''' </summary>
Public Structure StructDef
    Public s_len As Integer
    Public max_ripet As Integer
    Public num_campi As Integer
End Structure
