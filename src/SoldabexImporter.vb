' Lets the user pick a configuration file, check which of its zones, outputs and areas to import,
' and copy them into the SoldabexSettings object held in Conf. Browsing reads the whole file,
' walks its CRC-checked frames and decodes the recognised records into three checked list boxes of
' ZoneData and AreaData items. The same pass also writes the IP address and two ports straight
' into Conf and keeps the customer description in _confName. Conf must be assigned before
' browsing, since its PanelModel sets the list limits. OK then writes the ticked items, and the
' description, into Conf.
Imports ComponentFactory.Krypton.Toolkit

Public Class SoldabexImporter

    ''' <summary>
    ''' Filled from the customer-data record during a browse and copied to Conf.Name on OK; stays
    ''' Nothing, or keeps an earlier browse's value, if the file has no such record.
    ''' </summary>
    Dim _confName As String

#Region "Members"
    ''' <summary>
    ''' One list item for a zone or an output; output items reuse ZoneNum for the output number.
    ''' </summary>
    Private Class ZoneData
        Public Property ZoneNum As Integer
        Public Property Desc As String
        Public Property Aree As List(Of Integer)
        Public Property PanelNum As Integer

        ''' <summary>
        ''' The list boxes show this text, e.g. "Ingresso (Zona 5, Area 1,3)"; a missing Aree list
        ''' leaves the area part empty.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Format("{0} (Zona {1}, Area {2})", Desc, ZoneNum, If(Aree Is Nothing, "", String.Join(",", Aree)))
        End Function
    End Class

    Private Class AreaData
        Public Property Desc As String
        Public Property Num As Integer

        Public Overrides Function ToString() As String
            Return Desc
        End Function
    End Class
#End Region

#Region "Properties"
    ''' <summary>
    ''' Must be set by the caller before browsing: PanelModel is read there, and the address and
    ''' port properties are overwritten during a browse, not only on OK.
    ''' </summary>
    Public Property Conf As SoldabexSettings
#End Region

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim oDlg As New OpenFileDialog
        oDlg.DefaultExt = "ksi"
        oDlg.Filter = "Basis config Files|*.ksi"

        Try
            If oDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim filename = oDlg.FileName
                tboFile.Text = filename
                ' A new browse replaces the lists, and the select-all boxes tick the new items below.
                lboZones.Items.Clear()
                lboOuts.Items.Clear()
                lboAree.Items.Clear()
                ' Clearing the boxes here makes the later set to True a real change, so each
                ' CheckedChanged handler runs and ticks the new items.
                chkSelectAllAree.Checked = False
                chkSelectAllZone.Checked = False
                chkSelectAllOuts.Checked = False

                Dim endAt As Integer
                Dim maxZones As Integer
                Dim maxAree As Integer

                ' maxZones (16/48/128) caps zone and output numbers, and maxAree (8/12/20) caps
                ' area numbers. Any other model leaves both at 0, so nothing is listed.
                If Conf.PanelModel = SoldabexSettings.Model.Lares16IP Then
                    maxZones = 16
                    maxAree = 8
                ElseIf Conf.PanelModel = SoldabexSettings.Model.Lares48IP Then
                    maxZones = 48
                    maxAree = 12
                ElseIf Conf.PanelModel = SoldabexSettings.Model.Lares128IP Then
                    maxZones = 128
                    maxAree = 20
                End If

                ' The whole file is held in memory, and idx walks through it frame by frame.
                Dim fileData() As System.Byte = My.Computer.FileSystem.ReadAllBytes(filename)
                ' One CRC object is reused for every frame.
                Dim crcObj = New Crc16Ccitt(InitialCrcValue.Ccitt1D0F)


                Dim idx As Integer = 0
                Dim checksum As UShort
                Dim s_len As Integer
                Dim _data() As Byte
                Dim cmd As Integer
                Dim CrcBuff() As Byte

                ' Each frame is a 2-byte big-endian length L, then L-2 bytes starting with the
                ' command, then a 2-byte big-endian CRC. For example, L = 16 spans 18 bytes, and
                ' the next frame starts 18 bytes on. The loop ends on a finish frame, or on an
                ' exception from reading past the end of the file; a CRC mismatch ends the browse.
                While True
                    'len & crc
                    s_len = (CInt(fileData(idx)) << 8) + fileData(idx + 1)
                    ' _data holds one frame from the command bytes onward, so record offsets below
                    ' are relative to the command.
                    ReDim _data(0 To s_len - 1)

                    Buffer.BlockCopy(fileData, idx + 2, _data, 0, s_len - 2) 'campo comando in poi

                    'comando
                    cmd = (CInt(_data(0)) << 8) + _data(1)
                    ReDim CrcBuff(0 To 1)
                    Buffer.BlockCopy(fileData, idx + (s_len), CrcBuff, 0, 2)
                    ' The stored CRC is big-endian; reversing it lets BitConverter read it in
                    ' little-endian machine order, e.g. bytes 0x12 0x34 become 0x34 0x12 and read
                    ' as 0x1234.
                    Array.Reverse(CrcBuff)

                    ' The CRC covers s_len bytes from idx, i.e. the length field, command and
                    ' payload but not the CRC itself; for L = 16 that is bytes idx to idx+15, with
                    ' the CRC at idx+16 and idx+17.
                    checksum = crcObj.ComputeChecksum(fileData, idx, s_len)
                    If checksum <> BitConverter.ToUInt16(CrcBuff, 0) Then
                        KryptonMessageBox.Show(My.Resources.WrongFileFormat, My.Resources.ErrorText, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' A start frame needs no work beyond the CRC check.
                    If cmd = CMD_START_PROGR Then
                    ElseIf cmd = CMD_WRITE Then
                        'options data
                        Dim offset As Int32 = 4

                        ' Records are read while offset is below s_len - 6; with L = 100 a record
                        ' header can start at offset 93 at the latest.
                        endAt = s_len - 6
                        'record data 
                        While endAt > offset

                            ' Each record header is 6 bytes: StructId and IndexId as big-endian
                            ' 16-bit values, then SubIndexId and Ripetiz as single bytes.
                            Dim newHeader = New CfgHeader
                            newHeader.StructId = (CInt(_data(offset)) << 8) + _data(offset + 1)
                            offset = offset + 2
                            newHeader.IndexId = (CInt(_data(offset)) << 8) + _data(offset + 1)
                            offset = offset + 2
                            newHeader.SubIndexId = _data(offset)
                            offset += 1
                            newHeader.Ripetiz = _data(offset)
                            offset += 1

                            ' Only whole-structure records (SubIndexId 255) with a known StructId,
                            ' an index below the table's repeat count and a repeat of 1 are
                            ' decoded. offset then moves on by the structure length from
                            ' CfgStructure, times the repeat count, so the file layout must match
                            ' that table. The table gives no length for a single field or an
                            ' unknown structure, so such a record ends the frame's records.
                            If newHeader.SubIndexId = 255 _
                                    AndAlso newHeader.StructId < MAX_NUM_STRUCT_ID Then

                                If newHeader.IndexId < CfgStructure.Item(newHeader.StructId).max_ripet _
                                AndAlso newHeader.Ripetiz = 1 Then

                                    If newHeader.StructId = _S_ZONA_LARES Then

                                        Dim zone As ZoneData
                                        ' IndexId is zero-based and list numbers are one-based, so
                                        ' IndexId 0 is zone 1.
                                        Dim zoneNum As Integer = 1 + newHeader.IndexId
                                        Dim zoneNameBuff = New Byte((32 - 1)) {}

                                        Dim stato As Byte = _data(offset)
                                        ' A state byte of 255 marks an unused zone, which is
                                        ' skipped but still stepped over.
                                        If stato <> 255 Then
                                            Dim zoneName As String

                                            Buffer.BlockCopy(_data, offset + 16, zoneNameBuff, 0, 32)
                                            ' An all-zero name falls back to a numbered label;
                                            ' otherwise the 32 bytes are decoded as Windows-1252
                                            ' and the trailing NUL padding is trimmed.
                                            If Array.TrueForAll(zoneNameBuff, Function(x) x = 0) Then
                                                zoneName = String.Format("Zona {0}", zoneNum)
                                            Else
                                                zoneName = System.Text.Encoding.GetEncoding(1252).GetString(zoneNameBuff).Trim(vbNullChar)
                                            End If

                                            zone = New ZoneData
                                            zone.Desc = zoneName
                                            zone.ZoneNum = zoneNum
                                            zone.Aree = New List(Of Integer)

                                            Dim areeMaskBuff = New Integer(0) {}
                                            Buffer.BlockCopy(_data, offset + 12, areeMaskBuff, 0, 4)
                                            ' BitArray reads the 4 bytes as a little-endian mask,
                                            ' and each set bit j adds area j+1, e.g. mask 0x05
                                            ' gives areas 1 and 3.
                                            Dim bitArr = New System.Collections.BitArray(areeMaskBuff)
                                            For j As Integer = 0 To 31
                                                If bitArr(j) Then
                                                    zone.Aree.Add(j + 1)
                                                End If
                                            Next

                                            ' Zones above the model's limit are decoded but not
                                            ' listed, e.g. zone 17 on a 16-zone model.
                                            If zoneNum <= maxZones Then
                                                lboZones.Items.Add(zone)
                                            End If
                                        End If

                                    ElseIf newHeader.StructId = _S_USCITA_LARES Then

                                        Dim output As ZoneData
                                        Dim outputNum As Integer = 1 + newHeader.IndexId
                                        Dim outputNameBuff = New Byte((32 - 1)) {}

                                        Buffer.BlockCopy(_data, offset + 10, outputNameBuff, 0, 32)
                                        Dim outputName As String
                                        If Array.TrueForAll(outputNameBuff, Function(x) x = 0) Then
                                            outputName = String.Format("Uscita {0}", outputNum)
                                        Else
                                            outputName = System.Text.Encoding.GetEncoding(1252).GetString(outputNameBuff).Trim(vbNullChar)
                                        End If

                                        ' Bit 0 of the byte 43 bytes into the record marks the
                                        ' output as enabled; disabled outputs are not listed.
                                        Dim enabled = (_data(offset + 10 + 32 + 1) And 1) = 1

                                        If enabled Then

                                            output = New ZoneData
                                            output.Desc = outputName
                                            output.ZoneNum = outputNum
                                            output.Aree = New List(Of Integer)

                                            Dim areeMaskBuff = New Integer(0) {}
                                            Buffer.BlockCopy(_data, offset + 12, areeMaskBuff, 0, 4)
                                            Dim bitArr = New System.Collections.BitArray(areeMaskBuff)
                                            For j As Integer = 0 To 31
                                                If bitArr(j) Then
                                                    output.Aree.Add(j + 1)
                                                End If
                                            Next

                                            If outputNum <= maxZones Then
                                                lboOuts.Items.Add(output)
                                            End If
                                        End If


                                    ElseIf newHeader.StructId = _S_PART_PRG_DATA Then

                                        Dim area As AreaData
                                        Dim areaNum As Integer = 1 + newHeader.IndexId
                                        Dim areaNameBuff = New Byte((32 - 1)) {}

                                        ' An area record starts with its 32-byte name, with the
                                        ' same numbered fallback as zones.
                                        Buffer.BlockCopy(_data, offset, areaNameBuff, 0, 32)
                                        Dim areaName As String
                                        If Array.TrueForAll(areaNameBuff, Function(x) x = 0) Then
                                            areaName = String.Format("Partizione {0}", areaNum)
                                        Else
                                            areaName = System.Text.Encoding.GetEncoding(1252).GetString(areaNameBuff).Trim(vbNullChar)
                                        End If

                                        area = New AreaData
                                        area.Desc = areaName
                                        area.Num = areaNum

                                        If areaNum <= maxAree Then
                                            lboAree.Items.Add(area)
                                        End If

                                    ElseIf newHeader.StructId = _S_DATI_CLIENTE Then
                                        ' The first 6 bytes are trimmed of spaces only, the next
                                        ' 32 of NUL padding only.
                                        Dim model = System.Text.Encoding.GetEncoding(1252).GetString(_data, offset, 6).Trim
                                        Dim desc As String = System.Text.Encoding.GetEncoding(1252).GetString(_data, offset + 6, 32).Trim(vbNullChar)
                                        _confName = desc
                                        ' The model and description are only written to the
                                        ' console; just the description is kept.
                                        Console.WriteLine(String.Format("Impianto: {0}; Desc: {1}", model, desc))
                                    ElseIf newHeader.StructId = 33 Then
                                        ' These offsets are fixed positions within _data, not
                                        ' relative to offset. The ports are read in machine
                                        ' (little-endian) order, unlike the big-endian headers.
                                        Dim ipAddr(3) As Byte
                                        Buffer.BlockCopy(_data, 767, ipAddr, 0, 4)
                                        Dim address As New System.Net.IPAddress(ipAddr)
                                        Me.Conf.LaresIpAddress = address.ToString

                                        Me.Conf.Router2InPort = BitConverter.ToUInt16(_data, 815)
                                        Me.Conf.Router2OutPort = BitConverter.ToUInt16(_data, 819)
                                    End If

                                    ' Only one structure was read, so the step is one structure
                                    ' length from CfgStructure.
                                    offset += CfgStructure.Item(newHeader.StructId).s_len
                                Else
                                    ' Records not decoded above are still stepped over whole, e.g.
                                    ' Ripetiz 3 with a structure length of 20 skips 60 bytes.
                                    offset += newHeader.Ripetiz * CfgStructure.Item(newHeader.StructId).s_len
                                End If

                            Else
                                ' Without a known length the next record's start can't be found,
                                ' so the frame's remaining bytes are left unread.
                                Exit While
                            End If

                        End While

                    ElseIf cmd = CMD_FINISH_PROGR Then
                        Exit While
                    End If

                    ' Moves past the length field and the L-2 data bytes, then past the 2 CRC
                    ' bytes, to the next frame.
                    idx += s_len + 2
                End While

                'import his value
                chkSelectAllAree.Checked = True
                chkSelectAllZone.Checked = True
                chkSelectAllOuts.Checked = True
                KryptonMessageBox.Show(My.Resources.ImportCompletedMsg, My.Resources.ImportCompletedText, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Any exception lands here, including reading past the end of the file; items already
            ' added stay in the lists unticked.
            KryptonMessageBox.Show(My.Resources.WrongFileFormat, My.Resources.ErrorText, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Returns the one-based positions of the set bits, e.g. mask 0x0A gives 2 and 4; bit 31 counts
    ''' too, since 1 &lt;&lt; 31 is the negative sign bit and the And still equals it.
    ''' </summary>
    Private Function GetBitPos(ByVal mask As Integer) As List(Of Integer)
        Dim lst As New List(Of Integer)
        For i = 0 To 32 - 1
            Dim int = 1 << i
            If (((int) And (mask)) = int) Then
                lst.Add(i + 1)
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Runs on user clicks and when the browse sets Checked in code, setting every current item to
    ''' the box's state.
    ''' </summary>
    Private Sub chkSelectAllAree_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectAllAree.CheckedChanged
        For i As Integer = 0 To lboAree.Items.Count - 1
            lboAree.SetItemChecked(i, Me.chkSelectAllAree.Checked)
        Next
    End Sub

    Private Sub chkSelectAllZone_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectAllZone.CheckedChanged
        For i As Integer = 0 To lboZones.Items.Count - 1
            lboZones.SetItemChecked(i, Me.chkSelectAllZone.Checked)
        Next
    End Sub

    Private Sub chkSelectAllOuts_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectAllOuts.CheckedChanged
        For i As Integer = 0 To lboOuts.Items.Count - 1
            lboOuts.SetItemChecked(i, Me.chkSelectAllOuts.Checked)
        Next
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Only ticked items are imported; OfType keeps the typed items in list order.
        Dim aree = (From itm As Object In lboAree.CheckedItems).OfType(Of AreaData).ToList
        Dim zones = (From itm As Object In lboZones.CheckedItems).OfType(Of ZoneData).ToList
        Dim outs = (From itm As Object In lboOuts.CheckedItems).OfType(Of ZoneData).ToList

        For Each area In aree
            ' Only area numbers that already exist in Conf are updated; the rest are ignored, and
            ' the same holds for zones and outputs.
            If Conf.Aree.ContainsKey(area.Num) Then
                Conf.Aree(area.Num).Name = area.Desc

            End If
        Next

        For Each zone In zones
            If Conf.Zones.ContainsKey(zone.ZoneNum) Then
                Conf.Zones(zone.ZoneNum).Name = zone.Desc
                ' The zone's area list object is assigned as it is, replacing the previous list.
                Conf.Zones(zone.ZoneNum).Aree = zone.Aree
            End If
        Next

        For Each output In outs
            If Conf.Uscite.ContainsKey(output.ZoneNum) Then
                Conf.Uscite(output.ZoneNum).Name = output.Desc
            End If
        Next

        ' Set even when nothing was ticked, from whatever the last browse left in _confName.
        Conf.Name = Me._confName

        ' Setting DialogResult tells the caller the import was accepted; closing without OK leaves
        ' it unset.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' StructId must be below this value to be decoded or skipped by length.
    ''' </summary>
    Private Const MAX_NUM_STRUCT_ID = 91
    Private Const CMD_WRITE = &H1
    Private Const CMD_START_PROGR = &H3
    Private Const CMD_FINISH_PROGR = &H6

    Private Const _S_ZONA_LARES = &H23
    Private Const _S_PART_PRG_DATA = &H25
    Private Const _S_USCITA_LARES = &H27
    Private Const _S_PRODOTTO = 0
    Private Const _S_DATI_CLIENTE = &HE
End Class
