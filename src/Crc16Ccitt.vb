''' <summary>
''' Implements computation of CRC-16 CCITT (0x1021) checksums.
''' </summary>
Public Class Crc16Ccitt

    Const poly As UInt16 = &H1021
    Dim table As UInt16() = New UInt16(255) {}

    Public Function ComputeChecksum(ByVal bytes As Byte()) As UInt16
        Return ComputeChecksum(bytes, 0, bytes.Length)
    End Function

    ''' <summary>
    ''' Table-driven, MSB first: the high byte of crc XOR the data byte picks the entry, which is
    ''' XORed into crc shifted left eight. The range from start to start+length-1 must lie inside
    ''' bytes.
    ''' </summary>
    Public Function ComputeChecksum(ByVal bytes As Byte(), start As Integer, length As Integer) As UInt16

        Dim crc As UInt16 = initialValue
        For i As Integer = 0 To length - 1
            crc = CType((crc << 8) Xor table((crc >> 8) Xor (&HFF And bytes(i + start))), UInt16)
        Next
        Return crc
    End Function

    ''' <summary>
    ''' BitConverter returns the bytes in platform order, low byte first on little-endian machines.
    ''' </summary>
    Public Function ComputeChecksumBytes(ByVal bytes As Byte()) As Byte()
        Dim crc As UInt16 = ComputeChecksum(bytes)
        Return BitConverter.GetBytes(crc)
    End Function

    Dim initialValue As UInt16 = 0

    Public Sub New(ByVal initialValue As InitialCrcValue)
        Me.initialValue = CUShort(initialValue)
        ' Each entry divides i, placed in the high byte, by the polynomial over eight steps; e.g.
        ' i = 1 reaches 0x8000 on the last step, so table(1) = 0x1021.
        For i As Integer = 0 To table.Length - 1
            Dim tmp As UInt16 = 0
            Dim val As UInt16 = CType((i << 8), UInt16)
            For y As Integer = 0 To 7
                If ((tmp Xor val) And &H8000US) <> 0 Then
                    tmp = CType((tmp << 1) Xor poly, UInt16)
                Else
                    tmp <<= 1
                End If
                val <<= 1
            Next
            table(i) = tmp
        Next
    End Sub

End Class
