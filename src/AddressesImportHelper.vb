' Builds an AddressesTree from tab-separated text, read with TextFieldParser either from a string
' (Import) or from a file (ImportFromFile). The first row supplies only the tree name; every later
' row goes to Insert, which finds or creates the main group and middle group named in its first
' field and appends an AddressNode. FindMain and FindMiddle are List.Find predicates that compare
' against the shared _mainFinder and _middleFinder fields, so Insert must set the matching field
' right before each Find. AlreadyMonitored is read while inserting, so it must be filled before an
' import for nodes to come out monitored.
Imports System.IO
Imports System.Linq
Imports Microsoft.VisualBasic.FileIO

Public Class AddressesImportHelper

    Private Shared _mainFinder As String
    Private Shared _middleFinder As String

    ''' <summary>
    ''' Shared across all imports and never cleared here; Insert marks a new node Monitored when its
    ''' address is in this list.
    ''' </summary>
    Private Shared _alreadyMonitored As New List(Of GroupAddress)

    Public Shared ReadOnly Property AlreadyMonitored As List(Of GroupAddress)
        Get
            Return _alreadyMonitored
        End Get
    End Property

    Public Shared Function Import(esfContent As String) As AddressesTree
        Dim tree = New AddressesTree()
        ' Stays 0 until some row's first field splits on '.' into 2 or 3 parts; after that the
        ' tree's Format is fixed and later rows are not checked again, though Insert still handles
        ' each row by its own part count.
        Dim format = 0
        Dim sep = vbTab
        Using sr1 As New StringReader(esfContent)
            Using MyReader As New TextFieldParser(sr1)
                Dim currentRow() As String

                MyReader.SetDelimiters(sep)
                If Not MyReader.EndOfData Then
                    currentRow = MyReader.ReadFields
                    tree.Name = currentRow(0)
                End If
                tree.MainGroups.Clear()
                Do While Not MyReader.EndOfData
                    currentRow = MyReader.ReadFields
                    If format <= 0 Then
                        Dim firstField = currentRow(0)
                        Dim addr = firstField.Split("."c)
                        If addr.Length = 3 Then
                            format = 3
                            tree.Format = AddressesTree.EtsFormat.ThreeLevels
                        ElseIf addr.Length = 2 Then
                            format = 2
                            tree.Format = AddressesTree.EtsFormat.TwoLevels
                        End If
                    End If
                    Insert(currentRow, tree)
                Loop
            End Using
        End Using
        ' A source in which every row fails Insert's checks yields Nothing rather than an empty
        ' tree.
        If tree.MainGroups.Count <= 0 Then Return Nothing
        Return tree
    End Function

    Public Shared Sub ImportFromFile(esfFileName As String, root As AddressesTree)
        Dim sep = vbTab
        Using MyReader As New FileIO.TextFieldParser(esfFileName)
            Dim currentRow() As String

            MyReader.SetDelimiters(sep)
            If Not MyReader.EndOfData Then
                currentRow = MyReader.ReadFields
                root.Name = currentRow(0)
            End If
            ' The passed tree is emptied first, so this replaces its groups rather than merging
            ' with them, and the first row overwrites its name.
            root.MainGroups.Clear()
            Dim format As Int32 = 0

            Do While Not MyReader.EndOfData
                currentRow = MyReader.ReadFields

                If format <= 0 Then
                    Dim firstField = currentRow(0)
                    Dim addr = firstField.Split("."c)
                    If addr.Length = 3 Then
                        format = 3
                        root.Format = AddressesTree.EtsFormat.ThreeLevels
                    ElseIf addr.Length = 2 Then
                        format = 2
                        root.Format = AddressesTree.EtsFormat.TwoLevels
                    End If
                End If
                Insert(currentRow, root)
            Loop
        End Using
    End Sub

    Private Shared Sub Insert(ByVal parsedFields() As String, rootNode As AddressesTree)
        ' Rows without exactly five fields are skipped silently; the first field holds the
        ' dot-separated group names followed by the address, then come description, data type,
        ' priority and related text.
        If (parsedFields.Length <> 5) Then
            Return
        End If
        Dim insertString = parsedFields(0)
        Dim insertParts = insertString.Split("."c)
        ' Three parts mean main name, middle name and address, e.g. "Lights.Floor1.1/2/3"; a first
        ' field with any count other than 2 or 3, such as one whose name contains a dot, adds
        ' nothing.
        If insertParts.Length = 3 Then '3 level
            _mainFinder = insertParts(0)
            Dim lstMain As New List(Of MainGroup)()
            lstMain.AddRange(rootNode.MainGroups)
            Dim currMainGroup = lstMain.Find(AddressOf FindMain)
            If currMainGroup Is Nothing Then
                currMainGroup = New MainGroup()
                ' A new main group takes its Main number from the address of the row that creates
                ' it; later rows with the same name reuse that group whatever their address.
                Dim addrMain = GroupAddress.Parse(insertParts(2))
                currMainGroup.Main = addrMain.MainGroup
                currMainGroup.Description = insertParts(0)
                rootNode.MainGroups.Add(currMainGroup)
            End If
            _middleFinder = insertParts(1)
            Dim lstmiddleGroup As New List(Of MiddleGroup)()
            lstmiddleGroup.AddRange(currMainGroup.MiddleGroups)
            Dim currMiddleGroup = lstmiddleGroup.Find(AddressOf FindMiddle)
            If currMiddleGroup Is Nothing Then
                currMiddleGroup = New MiddleGroup(currMainGroup)
                Dim addrMiddle = GroupAddress.Parse(insertParts(2))
                currMiddleGroup.Middle = addrMiddle.MiddleGroup
                currMiddleGroup.Description = insertParts(1)
                currMainGroup.MiddleGroups.Add(currMiddleGroup)
            End If
            Dim n = New AddressNode(currMiddleGroup)
            n.Description = parsedFields(1)
            n.Address = GroupAddress.Parse(insertParts(2))
            n.DataType = parsedFields(2)
            n.EisType = GetDefaultEis(n.DataType)
            n.Prio = parsedFields(3)
            n.Related = parsedFields(4)
            ' True only when an equal address was put into AlreadyMonitored before this row was
            ' read.
            n.Monitored = AlreadyMonitored.Contains(n.Address)
            currMiddleGroup.Addresses.Add(n)
        ElseIf insertParts.Length = 2 Then
            _mainFinder = insertParts(0)
            Dim lstMain As New List(Of MainGroup)()
            lstMain.AddRange(rootNode.MainGroups)
            Dim currMainGroup2 = lstMain.Find(AddressOf FindMain)
            If currMainGroup2 Is Nothing Then
                currMainGroup2 = New MainGroup()
                Dim addrMain = GroupAddress.Parse(insertParts(1))
                currMainGroup2.Main = addrMain.MainGroup
                currMainGroup2.Description = insertParts(0)
                rootNode.MainGroups.Add(currMainGroup2)
            End If
            ' The only middle group of a two-level main group bears the main group's name.
            _middleFinder = insertParts(0)
            Dim lstmiddleGroup As New List(Of MiddleGroup)()
            lstmiddleGroup.AddRange(currMainGroup2.MiddleGroups)
            Dim currMiddleGroup2 = lstmiddleGroup.Find(AddressOf FindMiddle)
            If currMiddleGroup2 Is Nothing Then
                currMiddleGroup2 = New MiddleGroup(currMainGroup2)
                ' In two-level rows the middle group's Middle number still comes from the address,
                ' e.g. "2/600" parses to 4696 and gives Middle 2.
                Dim addrMiddle = GroupAddress.Parse(insertParts(1))
                currMiddleGroup2.Middle = addrMiddle.MiddleGroup
                currMiddleGroup2.Description = insertParts(0)
                currMainGroup2.MiddleGroups.Add(currMiddleGroup2)
            End If
            Dim n As New AddressNode(currMiddleGroup2)
            n.Description = parsedFields(1)
            n.Address = GroupAddress.Parse(insertParts(1))
            n.DataType = parsedFields(2)
            n.EisType = GetDefaultEis(n.DataType)
            n.Prio = parsedFields(3)
            n.Related = parsedFields(4)
            n.Monitored = AlreadyMonitored.Contains(n.Address)
            currMiddleGroup2.Addresses.Add(n)
        End If
    End Sub

    Private Shared Function GetDefaultEis(typeDesc As String) As Eis
        ' The checks run in this order on case-sensitive substrings, so "Uncertain (2 Byte)" gives
        ' Eis5, and text matching none of them falls back to Eis1.
        If typeDesc.Contains("EIS 1") Then Return Eis.Eis1
        If typeDesc.Contains("Uncertain (1 Byte)") Then Return Eis.Eis14U
        If typeDesc.Contains("Uncertain (2 Byte)") Then Return Eis.Eis5
        If typeDesc.Contains("Uncertain (4 Byte)") Then Return Eis.Eis9
        Return Eis.Eis1
    End Function

    ''' <summary>
    ''' Reads _mainFinder, which Insert sets just before calling Find; both sides are upper-cased
    ''' invariantly, so "lights" matches "Lights".
    ''' </summary>
    Private Shared Function FindMain(mg As MainGroup) As Boolean
        Return mg.Description.ToUpperInvariant() = _mainFinder.ToUpperInvariant()
    End Function

    Private Shared Function FindMiddle(mg As MiddleGroup) As Boolean
        Return mg.Description.ToUpperInvariant() = _middleFinder.ToUpperInvariant()
    End Function
End Class
