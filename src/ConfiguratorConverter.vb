' Builds the 128 KiB configuration image for a card from a SoldabexSettings object. GetConfigBytes
' resets the shared state and writes a two-byte header. It then fills the network settings, the
' write-command mappings and the read and polling entries, in that order, all into the single
' _buffer. The image has a table indexed by group address, with two bytes per address: a command
' code and a device index. It also has a scene area at SceneOffset for addresses that drive
' several devices, and a polling table at PollingOffset that lists the status addresses of each
' read command. Empty network fields, a bad PIN or an address claimed by clashing commands raise
' SoldabexConfigException.
Imports System.Net
Imports System.Text
Imports System.ComponentModel

Public NotInheritable Class ConfiguratorConverter
    ''' <summary>
    ''' Header bytes that GetConfigBytes writes at offsets 0 and 1 of the image.
    ''' </summary>
    Private Const CardType As Byte = &H2
    Private Const CardVersion As Byte = &H1
    ''' <summary>
    ''' Total image size, &amp;H20000 bytes. _buffer is allocated once with this length and reused
    ''' on every call.
    ''' </summary>
    Private Const MemSize As Integer = &H20000
    ''' <summary>
    ''' Start of the scene area. Each scene is a count byte followed by that many device indices,
    ''' packed back to back.
    ''' </summary>
    Private Const SceneOffset As Integer = &H10004
    Private Const PinOffset As Integer = &H106C4
    ''' <summary>
    ''' Each UDP port takes two bytes, so the three ports sit at offsets two apart.
    ''' </summary>
    Private ReadOnly Router1InPortOffset As Integer = &H10638
    Private ReadOnly Router2InPortOffset As Integer = &H1063A
    Private ReadOnly Router2OutPortOffset As Integer = &H1063C
    ''' <summary>
    ''' Each IPv4 field takes four bytes, so these offsets step by 4 from &amp;H106CB to
    ''' &amp;H106DB.
    ''' </summary>
    Private Const IpAddressOffset As Integer = &H106CB
    Private Const SubnetMaskOffset As Integer = &H106CF
    Private Const GatewayOffset As Integer = &H106D3
    Private Const DnsOffset As Integer = &H106D7
    Private Const LaresIpAddressOffset As Integer = &H106DB
    Private Const ModelOffset As Integer = &H106DF
    Private Const PhAddressOffset As Integer = &H106E0
    ''' <summary>
    ''' Base of the polling table. The values in _pollingPointer are added to it to find each read
    ''' command's region.
    ''' </summary>
    Private Const PollingOffset As Integer = &H13880
    ''' <summary>
    ''' Added to a write command code to mark a mapping entry whose second byte is a scene start
    ''' rather than a device index. Every registered write code is below &amp;H80, so the addition
    ''' only sets the high bit.
    ''' </summary>
    Private Const GroupCmdFlag As Byte = &H80
    Private _card As SoldabexSettings
    Private _buffer As Byte() = New Byte(MemSize - 1) {}
    ''' <summary>
    ''' For each command name, maps the group addresses collected in FillWriteCommands to the device
    ''' indices each address drives. The inner dictionaries are created once in the constructor and
    ''' emptied by ClearTempValues.
    ''' </summary>
    Private _commands As Dictionary(Of String, Dictionary(Of GroupAddress, List(Of Integer))) = New Dictionary(Of String, Dictionary(Of GroupAddress, List(Of Integer)))
    Private _commandCodes As Dictionary(Of String, Byte) = New Dictionary(Of String, Byte)
    ''' <summary>
    ''' Offsets, relative to PollingOffset, of the first slot of each read command's polling region.
    ''' The keys match the read command names in _commandCodes.
    ''' </summary>
    Private _pollingPointer As Dictionary(Of String, Integer) = New Dictionary(Of String, Integer)

    Public Sub New(card As SoldabexSettings)
        _card = card
        ' Codes written into the first byte of a mapping entry. These names are also the keys used
        ' by the settings' address and status dictionaries, so a name missing here makes the
        ' lookups in FillWriteCommands and FillReadCommands throw KeyNotFoundException.
        _commandCodes("ReadZoneAlarm") = &H1
        _commandCodes("ReadZoneTamper") = &H2
        _commandCodes("ReadZoneMask") = &H3
        _commandCodes("ReadZoneMissing") = &H4
        _commandCodes("ReadZoneBypass") = &H5
        _commandCodes("ReadZoneMemAlarm") = &H6
        _commandCodes("ReadZoneMemTamper") = &H7
        _commandCodes("ReadZoneMemMask") = &H8
        _commandCodes("ReadOutput") = &HE
        _commandCodes("ReadAreaArmed") = &H15
        _commandCodes("ReadAreaImmediate") = &H16
        _commandCodes("ReadAreaReady") = &H17
        _commandCodes("ReadAreaAlarm") = &H18
        _commandCodes("ReadAreaTamper") = &H19
        _commandCodes("ReadAreaPrealarm") = &H1A
        _commandCodes("ReadLowBattery") = &H1F
        _commandCodes("ReadBatteryFault") = &H20
        _commandCodes("ReadACMissing") = &H21
        _commandCodes("ReadGsmMissing") = &H22
        _commandCodes("ReadPstnMissing") = &H23
        _commandCodes("ReadEthMissing") = &H24
        _commandCodes("ReadBusFault") = &H25
        _commandCodes("ReadBusFuse") = &H26
        _commandCodes("ReadPFuse") = &H27
        _commandCodes("ReadP1Fuse") = &H28
        _commandCodes("ReadHornBattery") = &H29

        _commandCodes("WriteZoneInclude") = &H6F
        _commandCodes("WriteOutput") = &H7C
        _commandCodes("WriteAreaInsert") = &H65
        _commandCodes("WriteAreaImmediate") = &H66
        _commandCodes("WriteAreaUninsert") = &H67


        ' FillWriteCommands indexes _commands by name, so an empty address map must already exist
        ' for every command.
        For Each key In _commandCodes.Keys
            _commands(key) = New Dictionary(Of GroupAddress, List(Of Integer))
        Next
        ClearTempValues()
    End Sub

    ''' <summary>
    ''' Produces the full image. The returned array is the converter's own buffer, so a later call
    ''' clears and rewrites the same instance; a caller that needs to keep a result must copy it.
    ''' </summary>
    Public Function GetConfigBytes() As Byte()
        ' Must run first. _commands still holds addresses from a previous call, and those
        ' leftovers would turn single-target addresses into scenes or report false conflicts.
        ClearTempValues()
        '1. inizializza
        _buffer(0) = CardType
        _buffer(1) = CardVersion


        ' Write mappings are filled before read mappings. FillReadCommands rejects any address
        ' used by both, so neither kind overwrites the other.
        FillGeneralSettings()
        FillWriteCommands()
        FillReadCommands()
        Return _buffer
    End Function

    ''' <summary>
    ''' The polling regions are fixed. Zones and outputs get 400 bytes each (200 entries of 2
    ''' bytes), areas 30 bytes each (15 entries), and panel statuses 2 bytes each. The buffer, the
    ''' address lists of every command and these pointers are reset here.
    ''' </summary>
    Private Sub ClearTempValues()
        Array.Clear(_buffer, 0, _buffer.Length)
        For Each cmdDict In _commands.Values
            cmdDict.Clear()
        Next
        _pollingPointer("ReadZoneAlarm") = 0
        _pollingPointer("ReadZoneTamper") = 400
        _pollingPointer("ReadZoneMask") = 800
        _pollingPointer("ReadZoneMissing") = 1200
        _pollingPointer("ReadZoneBypass") = 1600
        _pollingPointer("ReadZoneMemAlarm") = 2000
        _pollingPointer("ReadZoneMemTamper") = 2400
        _pollingPointer("ReadZoneMemMask") = 2800
        _pollingPointer("ReadOutput") = 3200
        ' Zones and outputs fill 3600 bytes (9 regions of 400). The area regions follow, and the
        ' panel statuses start at 3600 + 180 = 3780.
        Dim index = 3600
        _pollingPointer("ReadAreaArmed") = index
        _pollingPointer("ReadAreaImmediate") = index + 30
        _pollingPointer("ReadAreaReady") = index + 60
        _pollingPointer("ReadAreaAlarm") = index + 90
        _pollingPointer("ReadAreaTamper") = index + 120
        _pollingPointer("ReadAreaPrealarm") = index + 150
        index = index + 180
        _pollingPointer("ReadLowBattery") = index
        _pollingPointer("ReadBatteryFault") = index + 2
        _pollingPointer("ReadACMissing") = index + 4
        _pollingPointer("ReadGsmMissing") = index + 6
        _pollingPointer("ReadPstnMissing") = index + 8
        _pollingPointer("ReadEthMissing") = index + 10
        _pollingPointer("ReadBusFault") = index + 12
        _pollingPointer("ReadBusFuse") = index + 14
        _pollingPointer("ReadPFuse") = index + 16
        _pollingPointer("ReadP1Fuse") = index + 18
        _pollingPointer("ReadHornBattery") = index + 20
    End Sub

    ''' <summary>
    ''' All four network fields are checked for emptiness before any of them is parsed, so an empty
    ''' field is reported by name instead of as a parse failure.
    ''' </summary>
    Private Sub FillGeneralSettings()
        CheckAndThrow("Indirizzo IP", _card.IpAddress)
        CheckAndThrow("Maschera di sottorete", _card.SubnetMask)
        CheckAndThrow("Gateway", _card.DefaultGateway)
        CheckAndThrow("Dns", _card.Dns)
        FillIpAddress(IpAddressOffset, _card.IpAddress)
        FillIpAddress(SubnetMaskOffset, _card.SubnetMask)
        FillIpAddress(GatewayOffset, _card.DefaultGateway)
        FillIpAddress(DnsOffset, _card.Dns)


        CheckAndThrow("Indirizzo scheda Lares", _card.LaresIpAddress)
        FillIpAddress(LaresIpAddressOffset, _card.LaresIpAddress)

        ' FillUdpPort stores each port most significant byte first.
        FillUdpPort(Router1InPortOffset, CType(_card.Router1InPort, UInt16))
        FillUdpPort(Router2InPortOffset, CType(_card.Router2InPort, UInt16))
        FillUdpPort(Router2OutPortOffset, CType(_card.Router2OutPort, UInt16))

        ' PhAddress is expected as three dot-separated numbers. PhMsb packs the first two into one
        ' byte and PhLsb takes the third.
        CheckAndThrow("Indirizzo fisico", _card.PhAddress)
        _buffer(PhAddressOffset) = PhMsb(_card.PhAddress)
        _buffer(PhAddressOffset + 1) = PhLsb(_card.PhAddress)

        ' An empty PIN leaves the six PIN bytes at zero from the earlier clear. A given PIN pads
        ' its unused positions with &HFF instead.
        FillPin(PinOffset, _card.Pin)
        _buffer(ModelOffset) = _card.PanelModel
    End Sub

    ''' <summary>
    ''' Rejects Nothing and empty strings. Whitespace passes this check and is left to the later
    ''' parsing.
    ''' </summary>
    Private Sub CheckAndThrow(fieldName As String, value As String)
        If String.IsNullOrEmpty(value) Then
            Throw New SoldabexConfigException(String.Format("Il valore per ""{0}"" non può essere vuoto.", fieldName))
        End If
    End Sub

    Private Sub FillIpAddress(offset As Integer, inputString As String)
        Dim addr As IPAddress
        If IPAddress.TryParse(inputString, addr) Then
            Dim data As Byte() = addr.GetAddressBytes()
            _buffer(offset) = data(0)
            _buffer(offset + 1) = data(1)
            _buffer(offset + 2) = data(2)
            _buffer(offset + 3) = data(3)
        Else
            Throw New SoldabexConfigException(String.Format("Configurazione IP errata. {0} non è un valore valido", inputString))
        End If
    End Sub

    ''' <summary>
    ''' Stores the port big-endian. BitConverter returns host order, so on a little-endian host the
    ''' reversal turns 3671 (&amp;HE57) into &amp;H0E followed by &amp;H57.
    ''' </summary>
    Private Sub FillUdpPort(offset As Integer, port As UInt16)
        Dim data As Byte() = BitConverter.GetBytes(port)
        Array.Reverse(data)
        _buffer(offset) = data(0)
        _buffer(offset + 1) = data(1)
    End Sub

    ''' <summary>
    ''' All six slots are set to &amp;HFF first, so positions beyond a short PIN read as unused.
    ''' Each digit is then stored as its numeric value, e.g. "1234" gives 1, 2, 3, 4, &amp;HFF,
    ''' &amp;HFF.
    ''' </summary>
    Private Sub FillPin(offset As Integer, pin As String)
        If String.IsNullOrEmpty(pin) Then Return
        ' Length is checked before any byte is written. A non-digit is only found during the copy,
        ' after the earlier digits are already in the buffer.
        If pin.Length > 6 Then
            Throw New SoldabexConfigException("Pin Errato. Deve essere una stringa di max 6 caratteri numerici.")
        End If
        'clearpin
        For i = 0 To 5
            _buffer(offset + i) = &HFF
        Next

        Dim pinC As Char() = pin.ToCharArray()
        For i = 0 To pinC.Length - 1
            If Char.IsDigit(pinC(i)) Then
                _buffer(offset + i) = Byte.Parse(pinC(i))
            Else
                Throw New SoldabexConfigException("Pin Errato. Deve essere una stringa di max 6 caratteri numerici.")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Collects, for each write command, the devices each group address drives, then encodes the
    ''' mapping table. An address that drives one device gets a direct entry; an address that drives
    ''' several gets a scene. Zones, outputs and areas are visited in that order, and the conflict
    ''' checks only see the commands gathered so far.
    ''' </summary>
    Private Sub FillWriteCommands()

        For Each zone In _card.Zones.Values

            ' Each device exposes five address slots per command. A slot value of 0 means unused
            ' and is skipped.
            Dim addrList As GroupAddress() = zone.Addresses("WriteZoneInclude")
            Dim cmdName As String = "WriteZoneInclude"

            For i As Integer = 0 To 4
                If addrList(i).indirizzo <> 0 Then
                    ' An address already listed under another write command is rejected. Repeating
                    ' it under WriteZoneInclude is allowed and merges those zones into one scene.
                    Dim msg As String = WriteAddressUsedTwice(cmdName, addrList(i))
                    If Not String.IsNullOrEmpty(msg) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. Utilizzato l'indirizzo {0} come comando {1} per la zona ""{2}"" ma {3}", addrList(i), "inclusione/esclusione", zone.ToString(), msg))
                    End If

                    If Not _commands(cmdName).ContainsKey(addrList(i)) Then
                        _commands(cmdName)(addrList(i)) = New List(Of Integer)
                    End If
                    _commands(cmdName)(addrList(i)).Add(zone.Index)
                End If
            Next
        Next
        For Each output In _card.Uscite.Values

            Dim cmdName As String = "WriteOutput"
            Dim addrList As GroupAddress() = output.Addresses(cmdName)

            For i As Integer = 0 To 4
                If addrList(i).indirizzo <> 0 Then
                    ' Outputs use a looser check that skips WriteOutput itself, so several outputs
                    ' may share one address and become a scene.
                    Dim msg As String = WriteReleAddressUsedForDifferentCommand(addrList(i))
                    If Not String.IsNullOrEmpty(msg) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. Utilizzato l'indirizzo {0} come comando {1} per l'uscita ""{2}"" ma {3}", addrList(i), "attivazione", output.ToString(), msg))
                    End If

                    If Not _commands(cmdName).ContainsKey(addrList(i)) Then
                        _commands(cmdName)(addrList(i)) = New List(Of Integer)
                    End If
                    _commands(cmdName)(addrList(i)).Add(output.Index)
                End If
            Next
        Next
        For Each area In _card.Aree.Values
            ' Area commands come from the keys of area.Addresses, so each key must be a name
            ' registered in the constructor or the _commands lookup throws KeyNotFoundException.
            For Each areaCommand In area.Addresses
                Dim command As String = areaCommand.Key
                For i As Integer = 0 To 4
                    Dim ga As GroupAddress = areaCommand.Value(i)
                    If ga.indirizzo <> 0 Then
                        Dim str As String = WriteAddressUsedTwice(command, ga)
                        If Not String.IsNullOrEmpty(str) Then
                            Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. Utilizzato l'indirizzo {0} come comando {1} per la device {2} ma {3}", ga, command, area.ToString(), str))
                        End If

                        If Not _commands(command).ContainsKey(ga) Then
                            _commands(command)(ga) = New List(Of Integer)
                        End If
                        _commands(command)(ga).Add(area.Index)
                    End If
                Next
            Next
        Next

        ' Direct entries: byte 2*address holds the command code and the next byte holds the single
        ' device index. For example, address 10 driving zone 3 with WriteZoneInclude writes &H6F
        ' at byte 20 and 3 at byte 21.
        For Each cmdDict In _commands
            ' Single-target addresses are removed in a second loop because a Dictionary cannot be
            ' changed while it is being enumerated. After this pass, only multi-target addresses
            ' remain.
            Dim keyToDelete As New List(Of GroupAddress)
            For Each keyVal In cmdDict.Value
                If keyVal.Value.Count <= 1 Then
                    _buffer(2 * keyVal.Key.indirizzo) = _commandCodes(cmdDict.Key)
                    _buffer(2 * keyVal.Key.indirizzo + 1) = keyVal.Value(0)
                    keyToDelete.Add(keyVal.Key)
                End If
            Next
            For Each key As GroupAddress In keyToDelete
                cmdDict.Value.Remove(key)
            Next
        Next

        'ora siamo nel caso dello scenario.
        Dim sceneCount As Integer = 0
        ' Each remaining address becomes a scene. The mapping entry gets the flagged code plus the
        ' scene's start offset within the scene area, and the scene area gets a count byte
        ' followed by the device indices. For example, a first scene for zones 2 and 5 writes 2,
        ' 2, 5 at SceneOffset+0..2, and the next scene starts at 3.
        For Each cmdDict In _commands
            For Each keyVal In cmdDict.Value
                ' The scene start is stored in one byte, so all packed scenes must end below
                ' offset 256 of the scene area. The check counts the count byte plus the indices
                ' before anything is written.
                If sceneCount + keyVal.Value.Count + 1 >= 256 Then
                    Throw New SoldabexConfigException("Superato il limite massimo di indirizzi scenario")
                End If

                _buffer(2 * keyVal.Key.indirizzo) = _commandCodes(cmdDict.Key) + GroupCmdFlag
                _buffer(2 * keyVal.Key.indirizzo + 1) = sceneCount
                _buffer(SceneOffset + sceneCount) = keyVal.Value.Count
                sceneCount += 1
                For i As Integer = 0 To keyVal.Value.Count - 1
                    _buffer(SceneOffset + sceneCount + i) = keyVal.Value(i)
                Next
                sceneCount += keyVal.Value.Count
            Next

        Next

    End Sub

    ''' <summary>
    ''' Registers status addresses. Each one gets a mapping entry (the read code plus the device
    ''' index, or 0 for the panel) and is stored, most significant byte first, in the polling slot
    ''' of its command. Panel, zone, output and area statuses are handled in that order with the
    ''' same two conflict checks.
    ''' </summary>
    Private Sub FillReadCommands()
        'gestisco prima i read command della centrale
        For Each readCommand In _card.StatusAddresses
            Dim readAddress As GroupAddress = readCommand.Value.Address
            Dim commandName As String = readCommand.Key
            If readAddress.indirizzo <> 0 Then
                ' A status address may not appear in any write slot of any device.
                ' ReadAddressUsedInWriteCommands scans the settings directly, so it does not
                ' depend on _commands.
                Dim str As String = ReadAddressUsedInWriteCommands(readAddress)
                If Not String.IsNullOrEmpty(str) Then
                    Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato sia come comando di scrittura ({1}) che come comando di lettura ({2} per la centrale)", readAddress, str, commandName))
                End If
                ' The same address under another read command is rejected on any device, but
                ' entries with the same command name are skipped on every device.
                str = AddressUsedInDifferentReadCommand(commandName, readAddress)
                If Not String.IsNullOrEmpty(str) Then
                    Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato come stato per {1} sulla centrale e {2}.", readAddress, commandName, str))
                End If

                '2 byte per comando => moltiplica address per 2
                _buffer(2 * readAddress.indirizzo) = _commandCodes(commandName)
                _buffer(2 * readAddress.indirizzo + 1) = 0
                ' Each panel status has a single two-byte slot at its pointer.
                _buffer(PollingOffset + _pollingPointer(commandName)) = Msb(readAddress)
                _buffer(PollingOffset + _pollingPointer(commandName) + 1) = Lsb(readAddress)
            End If
        Next


        'gestisco i read command delle zone
        For Each zone In _card.Zones.Values
            For Each readCommand In zone.StatusAddresses
                Dim readAddress As GroupAddress = readCommand.Value.Address
                Dim commandName As String = readCommand.Key
                If readAddress.indirizzo <> 0 Then
                    Dim str As String = ReadAddressUsedInWriteCommands(readAddress)
                    If Not String.IsNullOrEmpty(str) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato sia come comando di scrittura ({1}) che come comando di lettura ({2} per la zona {3})", readAddress, str, commandName, zone))
                    End If
                    str = AddressUsedInDifferentReadCommand(commandName, readAddress)
                    If Not String.IsNullOrEmpty(str) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato come stato ({1}) per {2} e {3}.", readAddress, commandName, str, zone))
                    End If

                    '2 byte per comando => moltiplica address per 2
                    _buffer(2 * readAddress.indirizzo) = _commandCodes(commandName)
                    _buffer(2 * readAddress.indirizzo + 1) = zone.Index
                    ' Zone slots are two bytes per zone, starting at zone 1. For example,
                    ' ReadZoneTamper for zone 3 lands at PollingOffset + 400 + 4. Each region
                    ' holds 200 zones.
                    _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (zone.Index - &H1)) = Msb(readAddress)
                    _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (zone.Index - &H1) + 1) = Lsb(readAddress)
                End If
            Next
        Next
        'gestisco i read command delle uscite
        For Each output In _card.Uscite.Values
            ' Outputs have a single status command, looked up by the fixed key ReadOutput.
            Dim readAddress As GroupAddress = output.StatusAddresses("ReadOutput").Address
            Dim commandName As String = "ReadOutput"
            If readAddress.indirizzo <> 0 Then
                Dim str As String = ReadAddressUsedInWriteCommands(readAddress)
                If Not String.IsNullOrEmpty(str) Then
                    Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato sia come comando di scrittura ({1}) che come comando di lettura ({2} per l'uscita {3})", readAddress, str, commandName, output))
                End If
                str = AddressUsedInDifferentReadCommand(commandName, readAddress)
                If Not String.IsNullOrEmpty(str) Then
                    Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato come stato ({1}) per {2} e {3}.", readAddress, commandName, str, output))
                End If

                '2 byte per comando => moltiplica address per 2
                _buffer(2 * readAddress.indirizzo) = _commandCodes(commandName)
                _buffer(2 * readAddress.indirizzo + 1) = output.Index
                _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (output.Index - &H1)) = Msb(readAddress)
                _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (output.Index - &H1) + 1) = Lsb(readAddress)
            End If
        Next
        'gestisco READ delle aree
        For Each area In _card.Aree.Values
            For Each readCommand In area.StatusAddresses
                Dim readAddress As GroupAddress = readCommand.Value.Address
                Dim commandName As String = readCommand.Key
                If readAddress.indirizzo <> 0 Then
                    Dim str As String = ReadAddressUsedInWriteCommands(readAddress)
                    If Not String.IsNullOrEmpty(str) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato sia come comando di scrittura ({1}) che come comando di lettura ({2} per la zona {3})", readAddress, str, commandName, area))
                    End If
                    str = AddressUsedInDifferentReadCommand(commandName, readAddress)
                    If Not String.IsNullOrEmpty(str) Then
                        Throw New SoldabexConfigException(String.Format("Errore nell'assegnazione degli indirizzi. L'indirizzo {0} è utilizzato come stato ({1}) per {2} e {3}.", readAddress, commandName, str, area))
                    End If

                    '2 byte per comando => moltiplica address per 2
                    _buffer(2 * readAddress.indirizzo) = _commandCodes(commandName)
                    ' Areas store their index minus one in the mapping entry, so area 1 writes 0.
                    ' The polling slot uses the same 2*(Index-1) spacing as zones, with 15 areas
                    ' per 30-byte region.
                    _buffer(2 * readAddress.indirizzo + 1) = area.Index - 1
                    _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (area.Index - &H1)) = Msb(readAddress)
                    _buffer(PollingOffset + _pollingPointer(commandName) + 2 * (area.Index - &H1) + 1) = Lsb(readAddress)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Msb and Lsb split the group address into its high and low bytes, e.g. &amp;H0A0B gives
    ''' &amp;H0A and &amp;H0B.
    ''' </summary>
    Private Function Msb(address As GroupAddress) As Byte
        Return CType((address.indirizzo >> &H8) And &HFF, Byte)
    End Function

    Private Function Lsb(address As GroupAddress) As Byte
        Return CType((address.indirizzo) And &HFF, Byte)
    End Function

    ''' <summary>
    ''' Packs the first two parts into one byte as first*16 + second, masked to eight bits, e.g.
    ''' "1.1.5" gives &amp;H11. Fewer than two parts throws IndexOutOfRangeException, and a
    ''' non-numeric part fails in CInt.
    ''' </summary>
    Private Function PhMsb(phAddress As String) As Byte
        Dim parts As String() = phAddress.Split("."c)
        Dim area As Integer = CInt(parts(0))
        area = area << 4
        area = area + CInt(parts(1))
        Return CType(area And &HFF, Byte)
    End Function

    ''' <summary>
    ''' Converts the third part to a byte. A value above 255 or a missing third part throws.
    ''' </summary>
    Private Function PhLsb(phAddress As String) As Byte
        Dim parts As String() = phAddress.Split("."c)
        Return CType(parts(2), Byte)
    End Function

    Private Class AreaCmd
        Public Property CmdName As String
        Public Property AreaNum As Integer
    End Class


    ''' <summary>
    ''' Returns the name of the first write command that uses the address, with the device appended,
    ''' or an empty string when none matches. The search covers the panel, zones, outputs and areas
    ''' in that order.
    ''' </summary>
    Private Function ReadAddressUsedInWriteCommands(readAddress As GroupAddress) As String
        Dim str As String = ScanWriteAddresses(readAddress, _card.Addresses)
        If Not String.IsNullOrEmpty(str) Then
            Return String.Format("{0} per la centrale", str)
        End If
        For Each zone In _card.Zones.Values
            str = ScanWriteAddresses(readAddress, zone.Addresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per la zona {1}", str, zone)
            End If
        Next
        For Each output In _card.Uscite.Values
            str = ScanWriteAddresses(readAddress, output.Addresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per l'uscita {1}", str, output)
            End If
        Next
        For Each area In _card.Aree.Values
            str = ScanWriteAddresses(readAddress, area.Addresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per l'area {1}", str, area)
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Compares all five slots of every command with =, so each array must have at least five
    ''' entries.
    ''' </summary>
    Private Function ScanWriteAddresses(addrToFind As GroupAddress, writeAddresses As Dictionary(Of String, GroupAddress())) As String
        For Each writeCommand In writeAddresses
            For i As Integer = 0 To 4
                If writeCommand.Value(i) = addrToFind Then
                    Return writeCommand.Key
                End If
            Next
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Uses the same search order as ReadAddressUsedInWriteCommands, but over status addresses and
    ''' ignoring entries under the command being checked.
    ''' </summary>
    Private Function AddressUsedInDifferentReadCommand(readCommand As String, readAddress As GroupAddress) As String
        Dim str As String = ScanReadAddress(readCommand, readAddress, _card.StatusAddresses)
        If Not String.IsNullOrEmpty(str) Then
            Return String.Format("{0} per la centrale", str)
        End If
        For Each zone In _card.Zones.Values
            str = ScanReadAddress(readCommand, readAddress, zone.StatusAddresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per la zona {1}", str, zone)
            End If
        Next
        For Each output In _card.Uscite.Values
            str = ScanReadAddress(readCommand, readAddress, output.StatusAddresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per l'uscita {1}", str, output)
            End If
        Next
        For Each area In _card.Aree.Values
            str = ScanReadAddress(readCommand, readAddress, area.StatusAddresses)
            If Not String.IsNullOrEmpty(str) Then
                Return String.Format("{0} per l'area {1}", str, area)
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Matching by name means the entry being registered, which carries the same name, never
    ''' matches itself.
    ''' </summary>
    Private Function ScanReadAddress(cmdName As String, addrToFind As GroupAddress, readAddresses As Dictionary(Of String, AddressPoller)) As String
        For Each readCommand In readAddresses
            If readCommand.Key = cmdName Then
                Continue For
            End If
            If readCommand.Value.Address = addrToFind Then
                Return readCommand.Key
            End If

        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Only looks at addresses collected so far in _commands, so a clash is reported on the later
    ''' of the two devices. Each stored list holds at least one index, so trimming the last two
    ''' characters always removes the trailing separator.
    ''' </summary>
    Private Function WriteAddressUsedTwice(commandKey As String, ga As GroupAddress) As String
        For Each command As KeyValuePair(Of String, Dictionary(Of GroupAddress, List(Of Integer))) In _commands
            'il comando esistente è quello che sto cercando.
            If command.Key = commandKey Then
                Continue For
            End If
            If command.Value.ContainsKey(ga) Then
                Dim sb As New StringBuilder
                sb.AppendFormat("L'indirizzo {0} è già utilizzato per il comando {1}", ga, command.Key)
                For Each idx In command.Value(ga)
                    sb.AppendFormat("{0}, ", idx)
                Next
                sb.Remove(sb.Length - 2, 2)
                Return sb.ToString()
            End If
        Next
        Return String.Empty
    End Function


    ''' <summary>
    ''' Works like WriteAddressUsedTwice but skips a fixed set of names. Of those names, only
    ''' WriteOutput is a key of _commands, so an output address may be shared with other outputs but
    ''' not with zone or area write commands.
    ''' </summary>
    Private Function WriteReleAddressUsedForDifferentCommand(ga As GroupAddress) As String

        Dim oldWriteCommands As String() = {"WritePanelRele", "WritePanelOC1", "WritePanelOC2", "WriteOutput"}
        For Each command As KeyValuePair(Of String, Dictionary(Of GroupAddress, List(Of Integer))) In _commands
            'il comando esistente è tra quelli ereditati dal vecchio software che potevano essere associati a comandi uguali.
            If oldWriteCommands.Contains(command.Key) Then
                Continue For
            End If
            If command.Value.ContainsKey(ga) Then
                Dim sb As StringBuilder = New StringBuilder
                sb.AppendFormat("L'indirizzo {0} è già utilizzato per il comando {1}", ga, command.Key)
                For Each idx In command.Value(ga)
                    sb.AppendFormat("{0}, ", idx)
                Next
                sb.Remove(sb.Length - 2, 2)
                Return sb.ToString()
            End If
        Next
        Return String.Empty
    End Function

End Class
