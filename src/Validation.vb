''' <summary>
''' Checks of the text typed in the editors' address boxes.
''' </summary>
Public NotInheritable Class Validation

    ''' <summary>
    ''' True for an empty box, and for a group address in one of the forms GroupAddress.Parse
    ''' takes whose parts are all in the KNX range: main 0-31, middle 0-7, sub 0-255; a two-level
    ''' sub 0-2047; a single number 0-65535.
    ''' </summary>
    Public Shared Function GroupAddress(ByVal text As String) As Boolean
        If String.IsNullOrEmpty(text) Then Return True
        Dim parts = text.Split(New Char() {"/"c, "."c, "-"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim max As Integer()
        Select Case parts.Length
            Case 1 : max = {65535}
            Case 2 : max = {31, 2047}
            Case 3 : max = {31, 7, 255}
            Case Else : Return False
        End Select
        For i As Integer = 0 To parts.Length - 1
            Dim value As Integer
            If Not Integer.TryParse(parts(i), value) OrElse value < 0 OrElse value > max(i) Then Return False
        Next
        Return True
    End Function
End Class
