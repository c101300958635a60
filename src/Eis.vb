''' <summary>
''' KNX data types (EIS) that an imported group address can carry.
''' </summary>
Public Enum Eis
    Eis1
    Eis5
    Eis9
    Eis14U
End Enum
