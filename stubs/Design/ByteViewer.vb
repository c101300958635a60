' Stand-in for System.ComponentModel.Design.ByteViewer, which Mono's System.Design.dll ships as an
' empty shell: a list with one row per 16 bytes, each with its offset, the bytes in hex and the
' same bytes as characters.
Imports System.Text

Namespace System.ComponentModel.Design

    Public Class ByteViewer
        Inherits ListBox

        Public Sub New()
            Font = New Font(FontFamily.GenericMonospace, 9)
            IntegralHeight = False
        End Sub

        Public Sub SetBytes(ByVal bytes As Byte())
            Dim rows As New List(Of Object)
            For offset = 0 To bytes.Length - 1 Step 16
                Dim count = Math.Min(16, bytes.Length - offset)
                Dim characters As New StringBuilder()
                For i = offset To offset + count - 1
                    characters.Append(If(bytes(i) >= 32 AndAlso bytes(i) < 127, ChrW(bytes(i)), "."c))
                Next
                rows.Add(String.Format("{0:X8}  {1,-47}  {2}", offset, BitConverter.ToString(bytes, offset, count).Replace("-", " "), characters))
            Next
            BeginUpdate()
            Items.Clear()
            Items.AddRange(rows.ToArray())
            EndUpdate()
        End Sub
    End Class
End Namespace
