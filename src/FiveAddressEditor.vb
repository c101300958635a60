Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Public Class FiveAddressEditor

    ''' <summary>
    ''' Five cached addresses (indices 0 to 4), written only by the Validating handler at the slot
    ''' given by each box's Tag, so every Tag must be an integer from 0 to 4.
    ''' </summary>
    Private _addresses(4) As GroupAddress
    ''' <summary>
    ''' Stays Nothing until a caller assigns it, and while it or its imported address list is
    ''' missing the chooser popup never opens.
    ''' </summary>
    Private _currentConfig As SoldabexSettings = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Caption As String
        Get
            Return lblDescription.Values.Text
        End Get
        Set(ByVal value As String)
            lblDescription.Values.Text = value
        End Set
    End Property

    Public Property CaptionExtra As String
        Get
            Return lblDescription.Values.ExtraText
        End Get
        Set(ByVal value As String)
            lblDescription.Values.ExtraText = value
        End Set
    End Property

    <Browsable(False)> _
    Public Property CurrentConfig As SoldabexSettings
        Get
            Return _currentConfig
        End Get
        Set(ByVal value As SoldabexSettings)
            _currentConfig = value
        End Set
    End Property

    ''' <summary>
    ''' Only the five text boxes are emptied; addresses already cached in _addresses are kept.
    ''' </summary>
    Public Sub Clear()
        tboAddr1.Clear()
        tboAddr2.Clear()
        tboAddr3.Clear()
        tboAddr4.Clear()
        tboAddr5.Clear()
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Friend Function GetAddresses() As GroupAddress()
        Dim g(4) As GroupAddress
        g(0) = GroupAddress.Parse(tboAddr1.Text)
        g(1) = GroupAddress.Parse(tboAddr2.Text)
        g(2) = GroupAddress.Parse(tboAddr3.Text)
        g(3) = GroupAddress.Parse(tboAddr4.Text)
        g(4) = GroupAddress.Parse(tboAddr5.Text)
        Return g
    End Function

    <EditorBrowsable(EditorBrowsableState.Never)> _
    Friend Sub SetAddresses(ByVal value() As GroupAddress)
        ' The array needs at least five elements, and each boxes are looked up by name, so they
        ' must be direct children of this control.
        If value IsNot Nothing Then
            For k As Integer = 0 To 4
                Controls("tboAddr" & (k + 1).ToString).Text = value(k).ToString
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs when a chooser popup closes and copies the chosen address into the box stored in the
    ''' popup's Tag; an address whose indirizzo is 0 leaves the box unchanged.
    ''' </summary>
    Private Sub AddressChooserPopup_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Dim pop As Popup = TryCast(sender, Popup)
        If pop Is Nothing Then Exit Sub
        ' Detaching the handler here means each popup raises this close logic only once.
        RemoveHandler pop.Closed, AddressOf AddressChooserPopup_Closed
        Dim chooser As AddressChoserPopup = TryCast(pop.Content, AddressChoserPopup)
        If chooser.Edited.indirizzo <> 0 Then
            Dim c As Control = CType(pop.Tag, Control)
            c.Text = chooser.Edited.ToString()
            c.Focus()
        End If
    End Sub

    Private Sub ShowPopup(ByVal sender As Object)
        If CurrentConfig Is Nothing OrElse CurrentConfig.ImportedAddresses Is Nothing Then Exit Sub
        ' The sender's Owner is the text box that the button belongs to, and its text is passed in
        ' as the chooser's starting value.
        Dim chooser As New AddressChoserPopup(CurrentConfig.ImportedAddresses, CType(CType(sender, ButtonSpecAny).Owner, Control).Text)
        ' The owning box goes into Tag so the Closed handler knows which box to fill.
        Dim pop As New Popup(chooser) With {.Tag = CType(CType(sender, ButtonSpecAny).Owner, Control), .BackColor = Color.Transparent, .Resizable = True}
        AddHandler pop.Closed, AddressOf AddressChooserPopup_Closed
        pop.Show(CType(CType(sender, ButtonSpecAny).Owner, Control))
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tboAddr1.KeyPress, tboAddr2.KeyPress, tboAddr3.KeyPress, tboAddr4.KeyPress, tboAddr5.KeyPress
        Dim tbo As Control = CType(sender, Control)
        Dim index As Integer = CInt(tbo.Tag)
        ' With a zero-based Tag, a box whose Tag is 2 is locked while tboAddr2 is empty, so the
        ' boxes have to be filled in order.
        If index > 0 AndAlso String.IsNullOrEmpty(Controls("tboAddr" & index.ToString).Text) Then
            e.Handled = True
        End If
        ' Only digits, the slash separator and backspace get through, whatever the check above
        ' decided.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "/"c AndAlso e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub

    Private Sub btn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.Click
        ShowPopup(sender)
    End Sub
    Private Sub btn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2.Click
        ' The same ordering rule as for typing: the chooser for box 2 opens only when box 1 has
        ' text.
        If String.IsNullOrEmpty(tboAddr1.Text) Then Exit Sub
        ShowPopup(sender)
    End Sub
    Private Sub btn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3.Click
        If String.IsNullOrEmpty(tboAddr2.Text) Then Exit Sub
        ShowPopup(sender)
    End Sub
    Private Sub btn4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn4.Click
        If String.IsNullOrEmpty(tboAddr3.Text) Then Exit Sub
        ShowPopup(sender)
    End Sub
    Private Sub btn5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn5.Click
        If String.IsNullOrEmpty(tboAddr4.Text) Then Exit Sub
        ShowPopup(sender)
    End Sub

    Private Sub tboAddr_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tboAddr1.Validating, tboAddr2.Validating, tboAddr3.Validating, tboAddr4.Validating, tboAddr5.Validating
        Dim ed As Control = CType(sender, Control)
        ' On success the parsed address is cached and the error cleared; on failure the error is
        ' shown on the whole control and focus stays in the box.
        If Validation.GroupAddress(ed.Text) Then
            _addresses(CInt(ed.Tag)) = GroupAddress.Parse(ed.Text)
            e.Cancel = False
            Me.ErrorProvider1.Clear()
        Else
            Me.ErrorProvider1.SetError(Me, My.Resources.InvalidGA)
            e.Cancel = True
        End If
    End Sub

End Class
