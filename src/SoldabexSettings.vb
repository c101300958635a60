''' <summary>
''' Holds a panel's network defaults, port numbers, PIN and imported address tree, and registers
''' eleven polled status addresses under fixed keys at construction. Assigning PanelModel rebuilds
''' the Zones, Uscite and Aree tables with numbered default entries sized for that model. Assigning
''' EsfFile immediately runs an import whose result replaces ImportedAddresses. The tables start
''' empty, because the model field takes its zero value without the setter running.
''' </summary>
<Serializable()> _
Public Class SoldabexSettings
	Inherits KnxMonitoredObject

	''' <summary>
	''' These defaults last until a caller or deserialization overwrites them; no setter below
	''' checks the format, so any text or number is stored as given.
	''' </summary>
	Private _PhAddress As String = "15.15.255"
	Private _IpAddress As String = "192.168.2.92"
	Private _SubnetMask As String = "255.255.255.0"
	Private _DefaultGateway As String = "192.168.2.1"
	Private _Dns As String = "192.168.2.1"
	''' <summary>
	''' Starts as Nothing and changes only through its property, either directly or as a side effect
	''' of assigning EsfFile.
	''' </summary>
	Private _ImportedAddresses As AddressesTree
	Private _LaresIpAddress As String = "192.168.1.99"
	Private _Router1OutPort As Integer = 61900
	Private _Router1InPort As Integer = 61900
	Private _Router2OutPort As Integer = 1025
	Private _Router2InPort As Integer = 1024
	Private _Pin As String = String.Empty
	Private _esfFile As String = String.Empty

	Public Sub New()
		' The display name is read from the resource file, so it follows the current UI culture
		' rather than being a fixed literal.
		Name = My.Resources.Panel

		' Each poller gets a new, unset GroupAddress with polling on; assigning through the
		' indexer replaces any entry already under the same key instead of throwing.
		_statusAddresses("ReadLowBattery") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadBatteryFault") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}

		_statusAddresses("ReadACMissing") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadGsmMissing") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadPstnMissing") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadEthMissing") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}

		_statusAddresses("ReadBusFault") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadBusFuse") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadPFuse") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
		_statusAddresses("ReadP1Fuse") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}

    _statusAddresses("ReadHornBattery") = New AddressPoller() With {.Address = New GroupAddress(), .Polling = True}
  End Sub


  Public Property PhAddress() As String
    Get
      Return _PhAddress
    End Get
    Set(ByVal value As String)
      _PhAddress = value
    End Set
  End Property

  Public Property IpAddress() As String
    Get
      Return _IpAddress
    End Get
    Set(ByVal value As String)
      _IpAddress = value
    End Set
  End Property

  Public Property SubnetMask() As String
    Get
      Return _SubnetMask
    End Get
    Set(ByVal value As String)
      _SubnetMask = value
    End Set
  End Property

  Public Property DefaultGateway() As String
    Get
      Return _DefaultGateway
    End Get
    Set(ByVal value As String)
      _DefaultGateway = value
    End Set
  End Property

  Public Property Dns() As String
    Get
      Return _Dns
    End Get
    Set(ByVal value As String)
      _Dns = value
    End Set
  End Property

  Public Property ImportedAddresses() As AddressesTree
    Get
      Return _ImportedAddresses
    End Get
    Set(ByVal value As AddressesTree)
      _ImportedAddresses = value
    End Set
  End Property

  ''' <summary>
  ''' Defaults to Lares16IP, the zero member, without the setter running, so Zones, Uscite and Aree
  ''' stay empty until PanelModel is assigned.
  ''' </summary>
  Private _panelModel As Model
  Public Property PanelModel() As Model
    Get
      Return _panelModel
    End Get
    Set(ByVal value As Model)
      _panelModel = value
      ' Each known model rebuilds the tables from scratch, e.g. Lares48IP gives keys 1 to 48 in
      ' Zones and Uscite and 1 to 12 in Aree. Reassigning the same model still discards renamed
      ' entries, and any other value is stored but leaves the tables as they were.
      If value = Model.Lares16IP Then
        FillZones(16, 8)
      ElseIf value = Model.Lares48IP Then
        FillZones(48, 12)
      ElseIf value = Model.Lares128IP Then
        FillZones(128, 20)
      End If
    End Set
  End Property

  Public Property LaresIpAddress() As String
    Get
      Return _LaresIpAddress
    End Get
    Set(ByVal value As String)
      _LaresIpAddress = value
    End Set
  End Property

  Public Property Router1OutPort() As Integer
    Get
      Return _Router1OutPort
    End Get
    Set(ByVal value As Integer)
      _Router1OutPort = value
    End Set
  End Property

  Public Property Router1InPort() As Integer
    Get
      Return _Router1InPort
    End Get
    Set(ByVal value As Integer)
      _Router1InPort = value
    End Set
  End Property

  Public Property Router2OutPort() As Integer
    Get
      Return _Router2OutPort
    End Get
    Set(ByVal value As Integer)
      _Router2OutPort = value
    End Set
  End Property

  Public Property Router2InPort() As Integer
    Get
      Return _Router2InPort
    End Get
    Set(ByVal value As Integer)
      _Router2InPort = value
    End Set
  End Property

  Public Property Pin() As String
    Get
      Return _Pin
    End Get
    Set(ByVal value As String)
      _Pin = value
    End Set
  End Property

  ''' <summary>
  ''' The three tables are read-only only as references: callers can add or remove entries, and
  ''' FillZones clears and refills these same instances.
  ''' </summary>
  Private _aree As New Dictionary(Of Integer, Partition)
  Public ReadOnly Property Aree() As IDictionary(Of Integer, Partition)
    Get
      Return _aree
    End Get
  End Property

  Private _zone As New Dictionary(Of Integer, Zone)
  Public ReadOnly Property Zones() As IDictionary(Of Integer, Zone)
    Get
      Return _zone
    End Get
  End Property

  Private _uscite As New Dictionary(Of Integer, Output)
  Public ReadOnly Property Uscite() As IDictionary(Of Integer, Output)
    Get
      Return _uscite
    End Get
  End Property

  Public Property EsfFile() As String
    Get
      Return _esfFile
    End Get
    Set(ByVal value As String)
      _esfFile = value
      ' The path is stored before the import runs, so if Import throws, EsfFile already holds the
      ' new path while ImportedAddresses keeps its previous tree.
      ImportedAddresses = AddressesImportHelper.Import(value)
    End Set
  End Property

  ''' <summary>
  ''' Zones and outputs share one count and partitions use the second; keys run from 1, and each
  ''' Name is the resource format string filled with that index.
  ''' </summary>
  Private Sub FillZones(ByVal maxZones As Integer, ByVal maxParts As Integer)
    Zones.Clear()
    Uscite.Clear()
    Aree.Clear()

    For i = 1 To maxZones
      Zones(i) = New Zone() With {.Index = i, .Name = String.Format(My.Resources.ZoneFormat, i)}
      Uscite(i) = New Output() With {.Index = i, .Name = String.Format(My.Resources.OutputFormat, i)}
    Next

    For i = 1 To maxParts
      Aree(i) = New Partition() With {.Index = i, .Name = String.Format(My.Resources.AreaFormat, i)}
    Next
  End Sub

  ''' <summary>
  ''' String.Format writes the enum member's name, so a panel with Lares128IP prints as "Name
  ''' (Lares128IP)".
  ''' </summary>
  Public Overrides Function ToString() As String
    Return String.Format("{0} ({1})", Name, PanelModel)
  End Function

  Public Enum Model As Byte
    Lares16IP = 0
    Lares48IP = 20
    Lares128IP = 30
  End Enum

End Class
