' A stand-in for the KNX interface card: it takes the configuration image that the program sends
' over UDP port 8100, playing the card's side of the exchange.
Imports System.IO

Public Module Card

    Public Const ImageSize As Integer = 83968

    ''' <summary>
    ''' Listens on address, port 8100, for one send and returns the image received. A receive that
    ''' waits more than 10 seconds throws a SocketException.
    ''' </summary>
    Public Function Receive(ByVal address As IPAddress) As Byte()
        Using udp As New UdpClient()
            ' ReuseAddress lets this bind beside the program's own bind on 0.0.0.0:8100.
            udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            udp.Client.Bind(New IPEndPoint(address, 8100))
            udp.Client.ReceiveTimeout = 10000

            Dim program As New IPEndPoint(IPAddress.Any, 0)
            Dim packet As Byte()
            Do
                packet = udp.Receive(program)
            Loop Until packet.Length = 3 AndAlso packet(0) = &HFF AndAlso packet(1) = &HFE AndAlso packet(2) = &HF2

            udp.Send(New Byte() {&HF0, &HF1, &HF2}, 3, program)
            ' the program echoes the handshake
            udp.Receive(program)

            Dim image As New MemoryStream()
            While image.Length < ImageSize
                udp.Send(New Byte() {&HFF, 0, 0}, 3, program)
                packet = udp.Receive(program)
                image.Write(packet, 0, packet.Length)
            End While
            udp.Send(New Byte() {&HFD, 0, 0}, 3, program)
            Return image.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' CardStandIn address file: receives one image on address and writes it to file.
    ''' </summary>
    Sub Main(ByVal args As String())
        Try
            Dim image As Byte() = Receive(IPAddress.Parse(args(0)))
            File.WriteAllBytes(args(1), image)
            Console.WriteLine("Received {0} bytes.", image.Length)
        Catch ex As SocketException
            Console.WriteLine("No answer from the program: {0}", ex.Message)
            Environment.ExitCode = 1
        End Try
    End Sub

End Module
