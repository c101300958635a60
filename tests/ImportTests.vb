Imports System.IO

Public Class ImportTests

    ''' <summary>
    ''' Two group addresses under one dotted path, one per tab-separated line after a first line;
    ''' the chooser steps below find Hall at child 0 and Kitchen at child 1 of the third tree level.
    ''' </summary>
    Private Const Esf As String = "Home" & vbCrLf &
        "Lights.Ground.1/0/1" & vbTab & "Hall" & vbTab & "EIS 1 'Switching' (1 Bit)" & vbTab & "Low" & vbTab & vbCrLf &
        "Lights.Ground.1/0/7" & vbTab & "Kitchen" & vbTab & "EIS 1 'Switching' (1 Bit)" & vbTab & "Low" & vbTab & vbCrLf

    <Fact>
    Public Sub ImportedGroupAddressesFillTheAddressBoxesThroughTheChooser()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        Dim esfFile = TempFile(".esf")
        File.WriteAllText(esfFile, Esf)
        ' Messages answers the file dialog with esfFile and collects every message box; only the
        ' completion message may appear, and the file's text is then kept unchanged on the
        ' project.
        Assert.Equal({My.Resources.ImportCompletedMsg}, Messages(AddressOf shell.tsmiGroupAddresses.PerformClick, esfFile))
        Assert.Equal(Esf, shell.CurrentConf.EsfFile)

        Dim row = CType(OpenItem(shell, "Zone", 0), ZoneEditor).edtWriteZoneInclude
        ' The address box holds a single button, which opens the chooser popup that ShownPopup
        ' then finds.
        Find(Of Button)(row.tboAddr1).Single().PerformClick()
        Dim chooser = CType(ShownPopup().Content, AddressChoserPopup)
        ' Four levels down reaches the second address in file order, 1/0/7.
        Dim kitchen = chooser.tvwGroupAddresses.Nodes(0).Nodes(0).Nodes(0).Nodes(1)
        chooser.tvwGroupAddresses.SelectedNode = kitchen
        chooser.btnOk.PerformClick()
        Pump()
        Assert.Equal("1/0/7", row.tboAddr1.Text)

        Find(Of Button)(row.tboAddr2).Single().PerformClick()
        chooser = CType(ShownPopup().Content, AddressChoserPopup)
        ' A node two levels down has children rather than an address, so accepting it leaves the
        ' box empty.
        chooser.tvwGroupAddresses.SelectedNode = chooser.tvwGroupAddresses.Nodes(0).Nodes(0)
        chooser.btnOk.PerformClick()
        Pump()
        Assert.Equal("", row.tboAddr2.Text)

        Find(Of Button)(row.tboAddr2).Single().PerformClick()
        chooser = CType(ShownPopup().Content, AddressChoserPopup)
        ' Double-clicking a leaf fills the box without pressing OK; Hall comes first, so 1/0/1.
        DoubleClick(chooser.tvwGroupAddresses, chooser.tvwGroupAddresses.Nodes(0).Nodes(0).Nodes(0).Nodes(0))
        Assert.Equal("1/0/1", row.tboAddr2.Text)
        Discard(shell)
    End Sub

    <Fact>
    Public Sub GroupAddressImportReportsAnEmptyFileOrNoProject()
        Dim empty = TempFile(".esf")
        File.WriteAllText(empty, "")
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        ' An empty file stops the import with a single message.
        Assert.Equal({My.Resources.EmptyFileMsg}, Messages(AddressOf shell.tsmiGroupAddresses.PerformClick, empty))
        Discard(shell)

        Dim esfFile = TempFile(".esf")
        File.WriteAllText(esfFile, Esf)
        shell = New Shell()
        shell.Show()
        Assert.Equal({My.Resources.CannotSaveFileMsg}, Messages(AddressOf shell.tsmiGroupAddresses.PerformClick, esfFile))
        Discard(shell)
    End Sub

    ''' <summary>
    ''' CRC-16 CCITT from &amp;H1D0F, worked bit by bit.
    ''' </summary>
    Private Shared Function Crc(ByVal data As Byte()) As Integer
        ' With no data the value stays &H1D0F; each byte is XORed into the high half and shifted
        ' out a bit at a time, folding in &H1021 whenever bit 15 was set, with And &HFFFF keeping
        ' 16 bits.
        Dim value = &H1D0F
        For Each b In data
            value = value Xor (CInt(b) << 8)
            For i = 1 To 8
                value = If((value And &H8000) <> 0, (value << 1) Xor &H1021, value << 1) And &HFFFF
            Next
        Next
        Return value
    End Function

    ''' <summary>
    ''' A frame: its length, the command, the body, then the CRC of all before it.
    ''' </summary>
    Private Shared Function Frame(ByVal command As Byte, ByVal body As Byte()) As Byte()
        ' The length counts the two length bytes, the zero and the command but not the CRC:
        ' Frame(3, {}) gives {0, 4, 0, 3} and two CRC bytes, six bytes in all.
        Dim length = 4 + body.Length
        Dim bytes = New Byte() {CByte(length >> 8), CByte(length And &HFF), 0, command}.Concat(body).ToArray()
        Dim check = Crc(bytes)
        Return bytes.Concat({CByte(check >> 8), CByte(check And &HFF)}).ToArray()
    End Function

    ''' <summary>
    ''' A whole-structure record of the given structure and index, of length bytes.
    ''' </summary>
    Private Shared Function Record(ByVal struct As Byte, ByVal index As Byte, ByVal length As Integer, ByVal fill As Action(Of Byte())) As Byte()
        Dim data(length - 1) As Byte
        fill(data)
        ' Six header bytes: zero, the structure, zero, the index, 255 and the record count, one
        ' here.
        Return New Byte() {0, struct, 0, index, 255, 1}.Concat(data).ToArray()
    End Function

    Private Shared Function KsiFile() As Byte()
        Dim zone = Record(&H23, 0, 58, Sub(d)
                                           ' Offset 12 and the name from offset 16 are read back
                                           ' below as the zone's areas and name.
                                           d(12) = 5
                                           Text.Encoding.ASCII.GetBytes("Front door").CopyTo(d, 16)
                                       End Sub)
        Dim area = Record(&H25, 1, 42, Sub(d) Text.Encoding.ASCII.GetBytes("Garage").CopyTo(d, 0))
        ' Two zones in one record are not listed, and the zone after them is.
        Dim repeated = New Byte() {0, &H23, 0, 2, 255, 2}.Concat(New Byte(2 * 58 - 1) {})
        ' 819 bytes, so the second port's two bytes at 817 and 818 end the array.
        Dim network(818) As Byte
        ' The records frame starts with two zero bytes, so these make a record header from offset
        ' 2: structure 33 at 3, then 255 and 1 at 6 and 7.
        network(3) = 33
        network(6) = 255
        network(7) = 1
        Dim ip = New Byte() {127, 0, 0, 2}
        ip.CopyTo(network, 765)
        BitConverter.GetBytes(CUShort(1024)).CopyTo(network, 813)
        BitConverter.GetBytes(CUShort(1025)).CopyTo(network, 817)
        Return Frame(3, {}).Concat(Frame(1, New Byte() {0, 0}.Concat(repeated).Concat(zone).Concat(area).ToArray())).
            Concat(Frame(1, network)).Concat(Frame(6, {})).ToArray()
    End Function

    <Fact>
    Public Sub PanelFileImportRenamesItemsAndTakesThePanelNetwork()
        Dim ksi = TempFile(".ksi")
        File.WriteAllBytes(ksi, KsiFile())
        Dim conf As New SoldabexSettings With {.PanelModel = SoldabexSettings.Model.Lares16IP}
        Dim importer As New SoldabexImporter With {.Conf = conf}
        importer.Show()
        Assert.Equal({My.Resources.ImportCompletedMsg}, Messages(AddressOf importer.btnBrowse.PerformClick, ksi))
        ' A second import of the same file still lists one zone, so entries are not added twice.
        Assert.Equal({My.Resources.ImportCompletedMsg}, Messages(AddressOf importer.btnBrowse.PerformClick, ksi))
        Assert.Equal(1, importer.lboZones.Items.Count)
        Assert.Equal(1, importer.lboZones.CheckedItems.Count)
        Assert.Equal(1, importer.lboAree.CheckedItems.Count)
        importer.btnOk.PerformClick()
        ' Record index 0 lands on Zones(1) and area index 1 on Aree(2): items are keyed one above
        ' their record index.
        Assert.Equal("Front door", conf.Zones(1).Name)
        Assert.Equal({1, 3}, conf.Zones(1).Aree)
        Assert.Equal("Garage", conf.Aree(2).Name)
        Assert.Equal("127.0.0.2", conf.LaresIpAddress)
        Assert.Equal(1024, conf.Router2InPort)
        Assert.Equal(1025, conf.Router2OutPort)
    End Sub

    <Fact>
    Public Sub PanelFileImportRefusesABadCrcOrNoProject()
        Dim bytes = KsiFile()
        ' Byte 10 is the first body byte of the second frame, after the six bytes of Frame(3, {})
        ' and its own four header bytes, so only that frame's CRC fails.
        bytes(10) = bytes(10) Xor CByte(1)
        Dim ksi = TempFile(".ksi")
        File.WriteAllBytes(ksi, bytes)
        Dim importer As New SoldabexImporter With {.Conf = New SoldabexSettings With {.PanelModel = SoldabexSettings.Model.Lares16IP}}
        importer.Show()
        Assert.Equal(My.Resources.WrongFileFormat, Messages(AddressOf importer.btnBrowse.PerformClick, ksi).First())
        importer.Dispose()

        Dim shell As New Shell()
        shell.Show()
        ' With no project made, the panel file command shows only the ProjectMissing message.
        Assert.Equal({My.Resources.ProjectMissing}, Messages(AddressOf shell.tsmiSoldabexAfc.PerformClick))
        Discard(shell)
    End Sub
End Class
