' Converts a SoldabexSettings object to and from XML. Serialize builds a Soldabex root holding the
' card configuration, the Aree, Zone and Uscite collections, and the imported addresses as CDATA;
' Deserialize reads that same layout back from a file. Both directions pass each monitored object
' through a shared pair of helpers that write and read its Id, Name, Commands and Feedback, so
' element and attribute names on the two sides must stay in step. Attribute access goes through
' SetNodeAttribute and GetAttributeValue, and the latter turns empty attributes into Nothing.
Imports System.Xml
Imports System.Text
Imports System.IO


Public Class ConfSerializer

    ''' <summary>
    ''' Builds the document in memory only; saving it is left to the caller. The card itself is also
    ''' written as a monitored object inside CardConfiguration, so its commands and feedback sit
    ''' beside the network attributes.
    ''' </summary>
    Public Shared Function Serialize(ByVal card As SoldabexSettings) As XmlDocument
        Dim doc As XmlDocument = New XmlDocument
        Dim declarationXML As XmlDeclaration = doc.CreateXmlDeclaration("1.0", "utf-8", Nothing)
        doc.AppendChild(declarationXML)

        Dim RootNode As XmlElement = doc.CreateElement("Soldabex")
        doc.AppendChild(RootNode)

        Dim InfoNode As XmlElement = doc.CreateElement("CardConfiguration")
        SetNodeAttribute("PhAddress", card.PhAddress, InfoNode)
        SetNodeAttribute("IpAddress", card.IpAddress, InfoNode)
        SetNodeAttribute("SubnetMask", card.SubnetMask, InfoNode)
        SetNodeAttribute("DefaultGateway", card.DefaultGateway, InfoNode)
        SetNodeAttribute("Dns", card.Dns, InfoNode)
        SetNodeAttribute("PanelModel", card.PanelModel.ToString, InfoNode)
        SetNodeAttribute("PanelIpAddress", card.LaresIpAddress, InfoNode)
        ' The PIN is stored through Encrypt.Utils.SimpleEncrypt and Deserialize reverses it with
        ' SimpleDecrypt, so the two calls must stay paired.
        SetNodeAttribute("Pin", Encrypt.Utils.SimpleEncrypt(card.Pin), InfoNode)
        SetNodeAttribute("LocalOutPort", card.Router1OutPort.ToString, InfoNode)
        SetNodeAttribute("LocalInPort", card.Router1InPort.ToString, InfoNode)
        SetNodeAttribute("RemoteOutPort", card.Router2OutPort.ToString, InfoNode)
        SetNodeAttribute("RemoteInPort", card.Router2InPort.ToString, InfoNode)
        SerializeKnxMonitoredObject(doc, card, InfoNode)
        RootNode.AppendChild(InfoNode)


        Dim PartitionsNode As XmlElement = doc.CreateElement("Aree")
        For Each area As Partition In card.Aree.Values
            Dim areaNode As XmlElement = doc.CreateElement("Area")
            SerializeKnxMonitoredObject(doc, area, areaNode)
            PartitionsNode.AppendChild(areaNode)
        Next
        RootNode.AppendChild(PartitionsNode)


        Dim ZonesNode As XmlElement = doc.CreateElement("Zone")
        For Each zone As Zone In card.Zones.Values
            Dim zoneNode As XmlElement = doc.CreateElement("Zona")
            ' Zone area numbers are flattened to a comma list, e.g. {1, 3} becomes "1,3"; an empty
            ' or missing list becomes an empty attribute, which reads back as an empty list.
            SetNodeAttribute("Aree", IntArrayAsString(zone.Aree), zoneNode)
            SerializeKnxMonitoredObject(doc, zone, zoneNode)
            ZonesNode.AppendChild(zoneNode)
        Next
        RootNode.AppendChild(ZonesNode)

        Dim outputsNode As XmlElement = doc.CreateElement("Uscite")
        For Each output As Output In card.Uscite.Values
            Dim outputNode As XmlElement = doc.CreateElement("Uscita")
            SerializeKnxMonitoredObject(doc, output, outputNode)
            outputsNode.AppendChild(outputNode)
        Next
        RootNode.AppendChild(outputsNode)


        Dim addressesXmlNode As XmlElement = doc.CreateElement("ImportedAddresses")
        ' The imported file text goes in a CDATA section, so markup characters inside it need no
        ' escaping.
        Dim fileData As XmlCDataSection = doc.CreateCDataSection(card.EsfFile)
        addressesXmlNode.AppendChild(fileData)
        RootNode.AppendChild(addressesXmlNode)

        Return doc
    End Function

    ''' <summary>
    ''' Each command key becomes an element name, so keys must be valid XML names or CreateElement
    ''' throws; a command with two addresses yields the attributes Indirizzo1 and Indirizzo2.
    ''' </summary>
    Private Shared Sub SerializeKnxMonitoredObject(ByVal doc As XmlDocument, ByVal obj As KnxMonitoredObject, ByVal node As XmlElement)
        SetNodeAttribute("Id", obj.Index.ToString, node)
        SetNodeAttribute("Name", obj.Name, node)
        Dim AddressesNode As XmlElement = doc.CreateElement("Commands")
        For Each cmd As KeyValuePair(Of String, GroupAddress()) In obj.Addresses
            Dim binaryCommandNode As XmlElement = doc.CreateElement(cmd.Key)
            For i As Integer = 0 To cmd.Value.Length - 1
                SetNodeAttribute("Indirizzo" & (i + 1).ToString, cmd.Value(i).ToString, binaryCommandNode)
            Next
            AddressesNode.AppendChild(binaryCommandNode)
        Next

        node.AppendChild(AddressesNode)

        Dim StatusNode As XmlElement = doc.CreateElement("Feedback")
        For Each status As KeyValuePair(Of String, AddressPoller) In obj.StatusAddresses
            Dim singleStatus As XmlElement = doc.CreateElement(status.Key)
            SetNodeAttribute("Indirizzo", status.Value.Address.ToString, singleStatus)
            ' Boolean.ToString writes "True" or "False", which Boolean.Parse accepts on load.
            SetNodeAttribute("Polling", status.Value.Polling.ToString, singleStatus)
            StatusNode.AppendChild(singleStatus)
        Next
        node.AppendChild(StatusNode)
    End Sub

    Private Shared Function IntArrayAsString(values As IList(Of Integer)) As String
        If values IsNot Nothing Then
            Return String.Join(",", values.Select(Function(x) CStr(x)).ToArray())
        End If
        Return String.Empty
    End Function

    Public Shared Function Deserialize(ByVal fileName As String) As SoldabexSettings
        Dim doc As XmlDocument = New XmlDocument
        ' Clearing the resolver stops Load from fetching external DTDs or entities referenced by
        ' the file.
        doc.XmlResolver = Nothing
        doc.Load(fileName)
        Dim retValue As SoldabexSettings = New SoldabexSettings
        ' Sections are not checked for presence: a file without Soldabex, CardConfiguration or any
        ' collection element leaves a Nothing node, and the next call on it throws.
        Dim RootNode As XmlNode = doc.SelectSingleNode("Soldabex")
        Dim InfoNode As XmlNode = RootNode.SelectSingleNode("CardConfiguration")
        retValue.PhAddress = GetAttributeValue(InfoNode, "PhAddress")
        retValue.IpAddress = GetAttributeValue(InfoNode, "IpAddress")
        retValue.SubnetMask = GetAttributeValue(InfoNode, "SubnetMask")
        retValue.DefaultGateway = GetAttributeValue(InfoNode, "DefaultGateway")
        retValue.Dns = GetAttributeValue(InfoNode, "Dns")
        ' Missing attributes come back as Nothing, so Enum.Parse and Int32.Parse throw
        ' ArgumentNullException for an absent panel model or port.
        retValue.PanelModel = [Enum].Parse(GetType(SoldabexSettings.Model), GetAttributeValue(InfoNode, "PanelModel"))
        retValue.LaresIpAddress = GetAttributeValue(InfoNode, "PanelIpAddress")
        retValue.Pin = Encrypt.Utils.SimpleDecrypt(GetAttributeValue(InfoNode, "Pin"))
        retValue.Router1OutPort = Int32.Parse(GetAttributeValue(InfoNode, "LocalOutPort"))
        retValue.Router1InPort = Int32.Parse(GetAttributeValue(InfoNode, "LocalInPort"))
        retValue.Router2OutPort = Int32.Parse(GetAttributeValue(InfoNode, "RemoteOutPort"))
        retValue.Router2InPort = Int32.Parse(GetAttributeValue(InfoNode, "RemoteInPort"))
        DeserializeKnxMonitoredObject(InfoNode, retValue)


        'Aree
        Dim AreeNode As XmlNode = RootNode.SelectSingleNode("Aree")
        Dim areaNodes As XmlNodeList = AreeNode.SelectNodes("Area")
        For Each node As XmlNode In areaNodes
            Dim area As Partition = New Partition
            DeserializeKnxMonitoredObject(node, area)
            ' Objects are keyed by their Id; when two nodes share an Id, only the later one
            ' remains.
            retValue.Aree(area.Index) = area
        Next
        'Zone
        Dim ZoneNode As XmlNode = RootNode.SelectSingleNode("Zone")
        Dim zoneNodes As XmlNodeList = ZoneNode.SelectNodes("Zona")
        For Each node As XmlNode In zoneNodes
            Dim zone As Zone = New Zone
            DeserializeKnxMonitoredObject(node, zone)
            zone.Aree = StringAsIntArray(GetAttributeValue(node, "Aree"))
            retValue.Zones(zone.Index) = zone
        Next
        'Uscite
        Dim UsciteNode As XmlNode = RootNode.SelectSingleNode("Uscite")
        Dim outputNodes As XmlNodeList = UsciteNode.SelectNodes("Uscita")
        For Each node As XmlNode In outputNodes
            Dim output As Output = New Output
            DeserializeKnxMonitoredObject(node, output)
            retValue.Uscite(output.Index) = output
        Next
        'Esf File
        Dim EsfFileNode As XmlNode = RootNode.SelectSingleNode("ImportedAddresses")
        ' Expects the CDATA section written by Serialize to be the first child; any other node
        ' kind there makes DirectCast throw.
        Dim fileData As XmlCDataSection = DirectCast(EsfFileNode.FirstChild, XmlCDataSection)
        retValue.EsfFile = fileData.Value
        Return retValue
    End Function

    Private Shared Sub DeserializeKnxMonitoredObject(ByVal node As XmlNode, ByVal obj As KnxMonitoredObject)
        obj.Name = GetAttributeValue(node, "Name")
        obj.Index = CInt(GetAttributeValue(node, "Id"))
        Dim Commands As XmlNode = node.SelectSingleNode("Commands")
        Dim commandsList As XmlNodeList = Commands.ChildNodes

        For Each cmd As XmlNode In commandsList
            ' Reads exactly five addresses per command, Indirizzo1 to Indirizzo5, into an existing
            ' array, so obj.Addresses must already hold an array of at least five slots under each
            ' command name read.
            For i As Integer = 0 To 4
                obj.Addresses(cmd.Name)(i) = GroupAddress.Parse(GetAttributeValue(cmd, "Indirizzo" & (i + 1).ToString))
            Next

        Next
        Dim Feedback As XmlNode = node.SelectSingleNode("Feedback")
        Dim feedbackList As XmlNodeList = Feedback.ChildNodes

        For Each stat As XmlNode In feedbackList

            ' Feedback entries are assigned by key, so unlike commands they need no prior entry.
            obj.StatusAddresses(stat.Name) = New AddressPoller With {
                .Address = GroupAddress.Parse(GetAttributeValue(stat, "Indirizzo")),
                .Polling = Boolean.Parse(GetAttributeValue(stat, "Polling"))
            }
        Next

    End Sub

    Private Shared Function StringAsIntArray(ByVal [text] As String) As List(Of Integer)
        If String.IsNullOrEmpty(text) Then
            Return New List(Of Integer)()
        End If

        Dim words As String() = text.Split(New [Char]() {","c})

        ' Each piece goes through CInt, so "1,3" gives [1, 3], while an empty piece such as the
        ' one in "1,,3" throws.
        Return words.Select(Function(s) CInt(s)).ToList()
    End Function

    Private Shared Sub SetNodeAttribute(ByVal attrName As String, ByVal attrValue As String, ByVal node As XmlNode)
        ' The attribute is created from the node's owner document, so the node must already belong
        ' to a document.
        Dim attr As XmlAttribute = node.OwnerDocument.CreateAttribute(attrName)
        attr.Value = attrValue
        node.Attributes.Append(attr)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a missing node, a missing attribute or an empty value, so callers cannot
    ''' tell an empty attribute from an absent one.
    ''' </summary>
    Private Shared Function GetAttributeValue(ByVal node As XmlNode, ByVal name As String) As String
        If node Is Nothing OrElse String.IsNullOrEmpty(name) Then
            Return Nothing
        End If

        Dim result As String = Nothing
        Dim attr As XmlAttribute = node.Attributes(name)
        If attr IsNot Nothing Then
            result = attr.Value
            If result.Equals("") Then
                result = Nothing
            End If
        End If
        Return result
    End Function


    ''' <summary>
    ''' Appends every byte with a trailing separator, then trims the last one: {1, 2} with ","
    ''' builds "1,2," and returns "1,2"; an empty buffer returns an empty string.
    ''' </summary>
    Private Shared Function JoinBytes(ByVal buffer As Byte(), ByVal separator As String) As String
        Dim text As New StringBuilder
        For i As Integer = 0 To buffer.Length - 1
            text.AppendFormat("{0}{1}", buffer(i), separator)
        Next
        If text.Length > 0 Then
            text.Remove(text.Length - separator.Length, separator.Length)
        End If
        Return text.ToString
    End Function


End Class
