''' <summary>
''' Initial values of the Crc16Ccitt register.
''' </summary>
Public Enum InitialCrcValue
    Ccitt1D0F = &H1D0F
End Enum
