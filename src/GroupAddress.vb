''' <summary>
''' Wraps a group address packed into one Int32, indirizzo: the main number is the value divided by
''' 2048, and the middle number is the remainder divided by 256. Strings such as "1/2/3", "1/515" or
''' "2563" become a GroupAddress through the narrowing CType operator, which Parse, TryParse and the
''' string constructor all use. As3Level and As2Level turn the value back into text, and comparison
''' and equality look only at indirizzo.
''' </summary>
<Serializable()>
Public Structure GroupAddress
    Public indirizzo As Int32

    Public ReadOnly Property As3Level() As String
        Get
            ' Zero shows as an empty string here, and so also through ToString, while As2Level
            ' shows it as "0/0".
            If indirizzo = 0 Then
                Return String.Empty
            End If

            Dim main As Int32
            Dim middle As Int32
            Dim sub1 As Int32
            Dim test As Int32
            test = indirizzo
            ' E.g. 2563: 2563 \ 2048 = 1, remainder 515; 515 \ 256 = 2, remainder 3; giving
            ' "1/2/3".
            main = test \ 2048
            test = test Mod 2048
            middle = test \ 256
            test = test Mod 256
            sub1 = test
            Return main & "/" & middle & "/" & sub1
        End Get
    End Property

    Public ReadOnly Property As2Level() As String
        Get
            Dim main, sub1 As Int32
            ' The middle and sub numbers stay joined, so 2563 shows as "1/515".
            main = indirizzo \ 2048
            sub1 = indirizzo Mod 2048
            Return main & "/" & sub1
        End Get
    End Property

    Public ReadOnly Property MainGroup As Int32
        Get
            Return indirizzo \ 2048
        End Get
    End Property

    Public ReadOnly Property MiddleGroup As Int32
        Get
            Return (indirizzo Mod 2048) \ 256
        End Get
    End Property

    Public Sub New(s As Int32)
        Me.New()
        indirizzo = s
    End Sub

    Public Sub New(str As String)
        Me.New()
        indirizzo = CType(Parse(str), Int32)
    End Sub

    Public Shared Shadows Function Parse(ByVal value As String) As GroupAddress
        Return CType(value, GroupAddress)
    End Function

    Public Shared Function TryParse(strVal As String, ByRef value As GroupAddress) As Boolean
        Try
            ' Any failure, from the part count or from a non-numeric part, is caught and reported
            ' as False, and value then keeps whatever it held before.
            value = CType(strVal, GroupAddress)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Narrowing Operator CType(ByVal value As String) As GroupAddress
        If String.IsNullOrEmpty(value) Then
            Return New GroupAddress(0)
        Else
            ' '/', '.' and '-' all separate, and empty pieces are dropped, so "1//2" counts as two
            ' parts; parts are not range-checked, so "0/300/0" becomes 76800 and reads back as
            ' "37/4/0".
            Dim parts = value.Split(New Char() {"/"c, "."c, "-"c}, StringSplitOptions.RemoveEmptyEntries)
            If (parts.Length = 2) Then
                Return New GroupAddress((CType(parts(0), Int32) * 2048) + CType(parts(1), Int32))
            ElseIf (parts.Length = 3) Then
                Return New GroupAddress((CType(parts(0), Int32) * 2048) + (CType(parts(1), Int32) * 256) + CType(parts(2), Int32))
            ElseIf (parts.Length = 1) Then
                Return New GroupAddress(CType(parts(0), Int32))
            Else
                ' Four or more parts end here, while a non-numeric part throws from the Int32
                ' conversion instead.
                Throw New ArgumentException("Invalid format")
            End If
        End If
    End Operator

    Public Shared Narrowing Operator CType(ByVal value As GroupAddress) As Int32
        Return value.indirizzo
    End Operator

    Public Shared Operator =(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return i1.indirizzo = i2.indirizzo
    End Operator

    Public Shared Operator <>(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return Not i1 = i2
    End Operator

    Public Shared Operator <(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return i1.indirizzo < i2.indirizzo
    End Operator

    Public Shared Operator >=(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return Not i1 < i2
    End Operator

    Public Shared Operator >(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return i1.indirizzo > i2.indirizzo
    End Operator

    Public Shared Operator <=(ByVal i1 As GroupAddress, ByVal i2 As GroupAddress) As Boolean
        Return Not i1 > i2
    End Operator

    Public Overloads Function Equals(ByVal ind As GroupAddress) As Boolean
        Return ind = Me
    End Function

    Public Overloads Shared Function Equals(ByVal ind1 As GroupAddress, ByVal ind2 As GroupAddress) As Boolean
        Return ind1 = ind2
    End Function

    Public Overrides Function ToString() As String
        Return As3Level
    End Function
End Structure
