Imports System.Net
Imports System.Threading

Public Class CompileAndSendTests

    ''' <summary>
    ''' Tools > compile and send: the dialog's status and whether EEPROM and Send are enabled.
    ''' </summary>
    Private Shared Function Compile(ByVal shell As Shell) As Tuple(Of String, Boolean, Boolean)
        ' Stays Nothing if the callback never runs; the values are read inside it because the
        ' dialog is closed right after.
        Dim shown As Tuple(Of String, Boolean, Boolean) = Nothing
        Answering(Sub() shell.ToolStripMenuItem1.PerformClick(),
                  Sub(dialog)
                      shown = Tuple.Create(Find(Of TextBox)(dialog, "lblStatus").Text, Find(Of Button)(dialog, "btnEeprom").Enabled, Find(Of Button)(dialog, "btnSend").Enabled)
                      dialog.Close()
                  End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub CompileShowsCompiledAndTheImageOrTheConfigurationError()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        Dim shown = Compile(shell)
        ' An untouched Lares16IP configuration compiles, and a compiled image enables EEPROM.
        Assert.Equal(String.Format(My.Resources.CompiledSucc, vbCrLf), shown.Item1)
        Assert.True(shown.Item2)

        ' A pin with a letter is a configuration error: the status then starts with the error text
        ' formatted with an empty detail, and Send stays disabled.
        shell.CurrentConf.Pin = "12a"
        shown = Compile(shell)
        Assert.StartsWith(String.Format(My.Resources.CompiledError, vbCrLf, ""), shown.Item1)
        Assert.False(shown.Item3)
        Discard(shell)
    End Sub

    <Fact>
    Public Sub EepromShowsTheCompiledImageRowByRow()
        Dim form As New CompileAndSendForm(New SoldabexSettings With {.PanelModel = SoldabexSettings.Model.Lares16IP, .IpAddress = "10.1.2.3"})
        form.Show()
        Dim rows As String() = Nothing
        Answering(AddressOf Find(Of Button)(form, "btnEeprom").PerformClick,
                  Sub(eeprom)
                      rows = Find(Of ListBox)(eeprom).Single().Items.Cast(Of String)().ToArray()
                      eeprom.Close()
                  End Sub)
        Assert.Equal(8192, rows.Length)
        Assert.Matches("^000106C0  (.. ){11}0A 01 02 03 ", rows(&H106C))
        form.Close()
    End Sub

    <Fact>
    Public Sub CompileRefusesEmptyValuesBadPinsAndAddressesUsedTwice()
        Dim conf As New SoldabexSettings With {.PanelModel = SoldabexSettings.Model.Lares16IP, .Pin = "123456"}
        Dim image = New ConfiguratorConverter(conf).GetConfigBytes()
        ' Pin "123456" is stored one digit per byte, as 1 to 6 at &H106C4.
        Assert.Equal(New Byte() {1, 2, 3, 4, 5, 6}, image.Skip(&H106C4).Take(6).ToArray())

        conf.Pin = "1234567"
        Assert.Throws(Of SoldabexConfigException)(Sub() Call New ConfiguratorConverter(conf).GetConfigBytes())
        conf.Pin = ""
        conf.IpAddress = ""
        Assert.Throws(Of SoldabexConfigException)(Sub() Call New ConfiguratorConverter(conf).GetConfigBytes())
        conf.IpAddress = "10.0.0.1"

        ' Two zones may share an include address: the image is still built, and byte 4098 (2 *
        ' 2049) must read &HEF, that is &H6F plus &H80.
        conf.Zones(1).Addresses("WriteZoneInclude")(0) = New GroupAddress("1/0/1")
        conf.Zones(2).Addresses("WriteZoneInclude")(0) = New GroupAddress("1/0/1")
        Dim converter As New ConfiguratorConverter(conf)
        ' ToArray keeps a snapshot, so the next line checks that a second compile with the same
        ' converter gives the same bytes.
        image = converter.GetConfigBytes().ToArray()
        Assert.Equal(&H6F + &H80, CInt(image(2 * 2049)))
        Assert.Equal(image, converter.GetConfigBytes())
        ' The same address used for an area's insert command makes compiling throw.
        conf.Aree(1).Addresses("WriteAreaInsert")(0) = New GroupAddress("1/0/1")
        Assert.Throws(Of SoldabexConfigException)(Sub() Call New ConfiguratorConverter(conf).GetConfigBytes())
        ' With the area set back to address 0, the next throw comes from zone 3's alarm status
        ' reusing 1/0/1.
        conf.Aree(1).Addresses("WriteAreaInsert")(0) = New GroupAddress(0)
        conf.Zones(3).StatusAddresses("ReadZoneAlarm").Address = New GroupAddress("1/0/1")
        Assert.Throws(Of SoldabexConfigException)(Sub() Call New ConfiguratorConverter(conf).GetConfigBytes())
    End Sub

    <Fact>
    Public Sub SendProgramsTheCardOrReportsABadAddressOrATimeout()
        Dim conf As New SoldabexSettings With {.PanelModel = SoldabexSettings.Model.Lares16IP, .IpAddress = "127.0.0.2"}
        conf.Zones(1).Addresses("WriteZoneInclude")(0) = New GroupAddress("1/0/1")
        ' Card.Receive stops asking for blocks once it holds ImageSize bytes, so only that prefix
        ' of the image is compared.
        Dim expected = New ConfiguratorConverter(conf).GetConfigBytes().Take(Global.Card.ImageSize).ToArray()

        Dim received As Byte() = Nothing
        Dim cardThread As New Thread(Sub() received = Global.Card.Receive(IPAddress.Parse("127.0.0.2")))
        cardThread.Start()
        ' Gives the card thread time to bind port 8100 before the form sends.
        Thread.Sleep(300)
        Dim form As New CompileAndSendForm(conf)
        form.Show()
        Find(Of Button)(form, "btnSend").PerformClick()
        Dim instruction = Find(Of Label)(form, "lblIstruct")
        ' The OK button is enabled last; closing before that asks whether to stop programming.
        Dim okButton = Find(Of Button)(form, "btnOk")
        Assert.True(WaitFor(Function() Not okButton.Enabled, 10))
        ' Answering No to the stop question leaves the form open and programming going on.
        Answering(AddressOf form.Close, Sub(box) Find(Of Button)(box).Single(Function(b) b.Text = "No").PerformClick())
        Assert.True(form.Visible)
        ' ProgCompleted with OK enabled again marks the end; up to 30 seconds are allowed.
        Assert.True(WaitFor(Function() instruction.Text = My.Resources.ProgCompleted AndAlso okButton.Enabled, 30))
        ' Join before comparing, since received is written by the card thread.
        cardThread.Join()
        Assert.Equal(expected, received)
        form.Close()

        form = New CompileAndSendForm(conf)
        form.Show()
        Find(Of TextBox)(form, "tboIpCard").Text = "1.2.3.x"
        ' A malformed IP is rejected before any send, with a single message.
        Assert.Equal({"Wrong card Ip address."}, Messages(AddressOf Find(Of Button)(form, "btnSend").PerformClick))

        Find(Of TextBox)(form, "tboIpCard").Text = "127.0.0.3"
        Find(Of Button)(form, "btnSend").PerformClick()
        instruction = Find(Of Label)(form, "lblIstruct")
        Assert.True(WaitFor(Function() instruction.Text = "Timeout" AndAlso instruction.ForeColor = Color.Red, 10))
        Assert.Equal(Color.Red, instruction.ForeColor)
        form.Close()

        ' Each block fails to copy from a short image, so the exchange starts again until the timeout.
        form = New CompileAndSendForm(conf)
        form.Show()
        form.Buffer = New Byte(9) {}
        ' Answers for 6 seconds; the Join at the end waits for that period to run out.
        Dim handshakes As New Thread(Sub() AnswerHandshakes(IPAddress.Parse("127.0.0.2"), 6000))
        handshakes.Start()
        Thread.Sleep(300)
        Find(Of Button)(form, "btnSend").PerformClick()
        instruction = Find(Of Label)(form, "lblIstruct")
        Assert.True(WaitFor(Function() instruction.Text = "Timeout", 10))
        form.Close()
        handshakes.Join()
    End Sub

    ''' <summary>
    ''' Plays a card that answers every handshake and asks for a block, for the given time.
    ''' </summary>
    Private Shared Sub AnswerHandshakes(ByVal address As IPAddress, ByVal milliseconds As Integer)
        Using udp As New UdpClient()
            udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            udp.Client.Bind(New IPEndPoint(address, 8100))
            ' A 500 ms receive timeout lets the loop recheck the deadline; the SocketException it
            ' raises is swallowed below.
            udp.Client.ReceiveTimeout = 500
            Dim program As New IPEndPoint(IPAddress.Any, 0)
            Dim until = Date.Now.AddMilliseconds(milliseconds)
            While Date.Now < until
                Try
                    Dim packet = udp.Receive(program)
                    ' A 3-byte packet starting &HFF gets the handshake reply, and the program's
                    ' echo, starting &HF0, gets the block request &HFF 0 0, as in Card.Receive;
                    ' any other packet is ignored.
                    If packet.Length = 3 AndAlso packet(0) = &HFF Then udp.Send(New Byte() {&HF0, &HF1, &HF2}, 3, program)
                    If packet.Length = 3 AndAlso packet(0) = &HF0 Then udp.Send(New Byte() {&HFF, 0, 0}, 3, program)
                Catch ex As SocketException
                End Try
            End While
        End Using
    End Sub
End Class
