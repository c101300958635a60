' Compiles a card's settings into a byte image when the form loads, then streams that image to the
' card over UDP port 8100 in 256-byte blocks. A Send click parses the address, binds the socket
' and starts a background thread and a 5-second timer. The thread performs a handshake and answers
' each request packet with the next block, and the helper methods pass every control change back
' to the UI thread. The transfer ends in NotifyEndAndClose, which is reached by the card's stop
' packet, by running out of image data or by the timer, and which aborts the worker thread.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Timers
Imports ComponentFactory.Krypton.Toolkit

Public Class CompileAndSendForm

    ''' <summary>
    ''' Size of the image that is streamed: 83968 / 256 gives exactly 328 blocks. The worker's
    ''' bounds check uses this constant, not the length of the compiled array.
    ''' </summary>
    Private Const BufferSize As Integer = 83968
    Private _buffer As Byte()
    ''' <summary>
    ''' Set only by the settings constructor. OnLoad reads it without a null check, so the form must
    ''' be created through that constructor.
    ''' </summary>
    Private _card As SoldabexSettings
    Private _comportName As String
    ''' <summary>
    ''' Offset of the next block to send. It is not reset when the worker restarts after an error,
    ''' so a new handshake resumes from the block it had reached.
    ''' </summary>
    Private _bufferIndex As Integer = 0
    ''' <summary>
    ''' Started once when sending begins and never restarted per block, so the whole exchange must
    ''' finish within 5000 ms or the timeout is reported. Its Elapsed event runs on a thread-pool
    ''' thread.
    ''' </summary>
    Private _timer1 As New System.Timers.Timer(5000)
    ''' <summary>
    ''' The worker thread replaces this socket after a failed exchange, and OnClosed closes
    ''' whichever instance is current.
    ''' </summary>
    Private _receiver As UdpClient
    Private _listenThread As Thread
    ''' <summary>
    ''' Written only by the worker thread, and reset to Idle at the start of every handshake
    ''' attempt.
    ''' </summary>
    Private _state As SendingState = SendingState.Idle
    Private _cardAddress As IPAddress

    Private Const UdpPort As Integer = 8100

    Public Enum SendingState
        Idle
        Sending
        Completed
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so the designer controls exist before the settings
    ''' are stored.
    ''' </summary>
    Public Sub New(ByVal card As SoldabexSettings)
        Me.New()
        Me._card = card
    End Sub

    Public Property Buffer() As Byte()
        Get
            Return _buffer
        End Get
        Set(ByVal value As Byte())
            _buffer = value
        End Set
    End Property

    ''' <summary>
    ''' Compiling on load means a conversion failure appears on the status label with Send disabled,
    ''' before any transfer starts. The EEPROM button is enabled only after a successful compile.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        tboIpCard.Text = _card.IpAddress

        AddHandler _timer1.Elapsed, AddressOf Timer1_Tick

        Try
            ' compile configuration
            Buffer = New ConfiguratorConverter(_card).GetConfigBytes()
            Me.btnEeprom.Enabled = True
            Me.lblStatus.Text = String.Format(My.Resources.CompiledSucc, vbCrLf)
        Catch ex As SoldabexConfigException
            Me.lblStatus.StateCommon.Content.Color1 = Color.Red
            Me.btnSend.Enabled = False
            Me.lblStatus.Text = String.Format(My.Resources.CompiledError, vbCrLf, ex.Message)
        Catch ex As Exception
            Me.lblStatus.StateCommon.Content.Color1 = Color.Red
            Me.btnSend.Enabled = False
            Me.lblStatus.Text = String.Format(My.Resources.CompiledError, vbCrLf, ex.Message)
        End Try

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' A disabled OK button means blocks are still being sent, so closing asks for
        ' confirmation; answering No keeps the form open.
        If Me.btnOk.Enabled = False Then
            If MessageBox.Show(My.Resources.ConfirmCancelProgramming, My.Resources.ConfirmCaption, MessageBoxButtons.YesNo, _
                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' Stops the timeout, aborts the worker and releases port 8100 so the port can be bound again
    ''' later.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        _timer1.Stop()
        KillThread()

        If _receiver IsNot Nothing Then
            _receiver.Close()
        End If

        MyBase.OnClosed(e)
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        KillThread()
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click

        Dim cardAddress As IPAddress

        ' Parse Ip address
        If IPAddress.TryParse(tboIpCard.Text, cardAddress) = False Then
            KryptonMessageBox.Show("Wrong card Ip address.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        _cardAddress = cardAddress

        Me.lblProgress.Visible = True
        Me.ProgressBar1.Visible = True
        Me.lblIstruct.Text = My.Resources.PushProgBtn
        ' Disabling Send keeps a second click from binding the port again and starting a second
        ' worker.
        Me.btnSend.Enabled = False

        _receiver = New UdpClient(UdpPort, AddressFamily.InterNetwork)
        _receiver.EnableBroadcast = True

        _listenThread = New Thread(AddressOf ReceivingWorkerThread)
        _listenThread.Start()
        _timer1.Start()

    End Sub

    Private Sub ReceivingWorkerThread()

        Dim buf As Byte()
        Dim sender As IPEndPoint

        ' A failed exchange starts again from the handshake on a new socket; the loop ends when the
        ' thread is aborted, by the end of the transfer, the timeout or the form closing.
        Do
            _state = SendingState.Idle

            Try
                ' Handshake opener. No data goes out until the card answers with the three-byte
                ' idle sequence.
                Dim initRequest As Byte() = New Byte(2) {&HFF, &HFE, &HF2}
                sender = New IPEndPoint(_cardAddress, UdpPort)

                ' send intialization sequence
                _receiver.Send(initRequest, 3, sender)

                While True

                    ' Receive blocks, then overwrites sender with the endpoint the packet came
                    ' from, so replies go to whichever host answered.
                    buf = _receiver.Receive(sender)

                    ' A packet that does not match what the current state expects is ignored, and
                    ' the loop waits for the next one.
                    If _state = SendingState.Idle Then ' idle state

                        If IsIdleSequence(buf) Then
                            ' reply with the same sequence
                            _receiver.Send(buf, 3, sender)
                            ' and move to sending state
                            _state = SendingState.Sending
                        End If

                    ElseIf _state = SendingState.Sending Then ' sending state

                        If IsSendSequence(buf) Then

                            ' Only whole blocks are sent. The last block starts at 83712 and 83712
                            ' + 256 = 83968 passes the check. The next request finds 84224 > 83968
                            ' and marks the transfer completed.
                            If (_bufferIndex + 256) <= BufferSize Then ' there are data to be sent
                                Dim data As Byte() = New Byte(256 - 1) {}
                                System.Buffer.BlockCopy(_buffer, _bufferIndex, data, 0, 256)
                                _receiver.Send(data, 256, sender)

                                ' The OK button is disabled only on the first block, which makes
                                ' OnClosing ask for confirmation during the transfer.
                                If (_bufferIndex = 0) Then ' fist set of datas
                                    ' change form state
                                    SetControlText(lblStatus, My.Resources.ProgInProgress)
                                    SetControlText(lblIstruct, My.Resources.ProgInProgress)
                                    SetControlEnable(btnOk, False)
                                End If

                                ' update progress
                                Dim progress As Integer = CInt((100 * _bufferIndex / BufferSize))
                                SetControlText(lblProgress, String.Format("{0} %", progress))
                                SetProgressValue(progress)

                                _bufferIndex += 256
                            Else
                                ' there aren't datas to be sent
                                _state = SendingState.Completed
                            End If
                        End If

                        ' A stop packet ends the transfer at once, even if blocks remain.
                        If IsStopSequence(buf) Then ' last message received
                            _state = SendingState.Completed
                            NotifyEndAndClose(My.Resources.ProgCompleted, Color.Black)
                        End If

                    ElseIf _state = SendingState.Completed Then ' completed state
                        ' Reached on the first packet that arrives after the image ran out, and
                        ' that packet triggers the completion report.
                        NotifyEndAndClose(My.Resources.ProgCompleted, Color.Black)
                    End If

                End While
            Catch ex As ThreadAbortException
                ' ThreadAbortException is raised again after this handler, so the socket is closed
                ' and the Do loop is left.
                _receiver.Close()
            Catch ex As Exception
                ' Any other failure, such as a socket error, closes the socket and binds a fresh
                ' one. The Do loop then repeats the handshake with the state back at Idle.
                _receiver.Close()

                _receiver = New UdpClient(UdpPort, AddressFamily.InterNetwork)
            End Try
        Loop

    End Sub

    ''' <summary>
    ''' Called from both the worker thread and the timer thread, so every control change goes
    ''' through the Invoke helpers. When the worker calls it, KillThread aborts the calling thread
    ''' itself.
    ''' </summary>
    Private Sub NotifyEndAndClose(ByVal message As String, ByVal labelColor As Color)
        _timer1.Stop()
        SetControlText(lblIstruct, message)
        SetControlForeColor(lblIstruct, labelColor)
        SetControlText(btnOk, "OK")
        SetControlEnable(btnOk, True)
        KillThread()
    End Sub

    Public Delegate Sub SetControlEnableDelegate(ByVal ctl As Control, ByVal enable As Boolean)
    ''' <summary>
    ''' Invoke blocks until the UI thread runs the delegate, which re-enters this method with
    ''' InvokeRequired false. The other three setters follow the same pattern.
    ''' </summary>
    Private Sub SetControlEnable(ByVal ctl As Control, ByVal enable As Boolean)

        If Me.InvokeRequired Then
            Dim mi As New SetControlEnableDelegate(AddressOf SetControlEnable)
            Me.Invoke(mi, New Object() {ctl, enable})
        Else
            ctl.Enabled = enable
        End If
    End Sub

    Public Delegate Sub SetControlForeColorDelegate(ByVal ctl As KryptonLabel, ByVal foreColor As Color)
    ''' <summary>
    ''' Colours the label through the Krypton short-text state instead of ForeColor.
    ''' </summary>
    Private Sub SetControlForeColor(ByVal ctl As KryptonLabel, ByVal foreColor As Color)

        If Me.InvokeRequired Then
            Dim mi As New SetControlForeColorDelegate(AddressOf SetControlForeColor)
            Me.Invoke(mi, New Object() {ctl, foreColor})
        Else
            ctl.StateCommon.ShortText.Color1 = foreColor
        End If
    End Sub

    Public Delegate Sub SetControlTextDelegate(ByVal ctl As Control, ByVal text As String)
    Private Sub SetControlText(ByVal ctl As Control, ByVal text As String)

        If Me.InvokeRequired Then
            Dim mi As New SetControlTextDelegate(AddressOf SetControlText)
            Me.Invoke(mi, New Object() {ctl, text})
        Else
            ctl.Text = text
        End If
    End Sub

    Public Delegate Sub SetProgressValueDelegate(ByVal value As Integer)
    ''' <summary>
    ''' Receives values from the worker's progress step, which stay between 0 and 99.
    ''' </summary>
    Private Sub SetProgressValue(ByVal value As Integer)
        If Me.InvokeRequired Then
            Dim mi As New SetProgressValueDelegate(AddressOf SetProgressValue)
            Me.Invoke(mi, New Object() {value})
        Else
            ProgressBar1.Value = value
        End If
    End Sub


    Private Sub btnEeprom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEeprom.Click
        ' Passes the compiled image to the EEPROM dialog. The button is enabled only after a
        ' successful compile, so the image exists.
        Dim eepromDialog = New EepromForm(Buffer)
        eepromDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Marks every key press as handled, so typing cannot change the status label.
    ''' </summary>
    Private Sub lblStatus_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles lblStatus.KeyPress
        e.Handled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs)
        NotifyEndAndClose("Timeout", Color.Red)
        _timer1.Stop()
    End Sub

    ''' <summary>
    ''' Errors from Abort are ignored. The field is never cleared, so each later call aborts the
    ''' same thread again.
    ''' </summary>
    Private Sub KillThread()
        If _listenThread IsNot Nothing Then
            Try
                _listenThread.Abort()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Matches only an exact three-byte packet, and any other length returns False. IsSendSequence
    ''' and IsStopSequence apply the same rule to their own bytes.
    ''' </summary>
    Private Function IsIdleSequence(ByVal buffer As Byte()) As Boolean

        If buffer.Length <> 3 Then Return False
        If buffer(0) <> &HF0 Then Return False
        If buffer(1) <> &HF1 Then Return False
        If buffer(2) <> &HF2 Then Return False
        
        Return True
    End Function

    Private Function IsSendSequence(ByVal buffer As Byte()) As Boolean

        If buffer.Length <> 3 Then Return False
        If buffer(0) <> &HFF Then Return False
        If buffer(1) <> &H0 Then Return False
        If buffer(2) <> &H0 Then Return False

        Return True
    End Function

    Private Function IsStopSequence(ByVal buffer As Byte()) As Boolean

        If buffer.Length <> 3 Then Return False
        If buffer(0) <> &HFD Then Return False
        If buffer(1) <> &H0 Then Return False
        If buffer(2) <> &H0 Then Return False

        Return True
    End Function

    Private Sub CompileAndSendForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
