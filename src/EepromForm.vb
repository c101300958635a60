' Shows a byte array as a hex dump in a ByteViewer that fills Panel1, and hands the array to the
' viewer once, when the form loads.
Imports System.Windows.Forms
Imports System.ComponentModel.Design
Public Class EepromForm
  Private _buffer As Byte()

  Private _card As SoldabexSettings
  Private _comportName As String
  Public Sub New(ByVal buff() As Byte)
    ' Calls the parameterless constructor first, so the viewer exists before the buffer is stored.
    Me.New()
    _buffer = buff
  End Sub
  Public Property Buffer As Byte()
    Get
      Return _buffer
    End Get
    Set(ByVal value As Byte())
      _buffer = value
    End Set
  End Property
  Dim bViewer As ByteViewer

  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    bViewer = New ByteViewer
    bViewer.Dock = DockStyle.Fill
    Panel1.Controls.Add(bViewer)
  End Sub

  Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
    MyBase.OnLoad(e)
    ' Buffer is read only here, so setting it after the form has loaded does not refresh the
    ' display.
    bViewer.SetBytes(Buffer)
  End Sub
  Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

End Class
