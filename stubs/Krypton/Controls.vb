' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): its controls, each the
' closest Windows Forms control with the Krypton-shaped members that the program uses.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A label showing Values.Text and, after it, Values.ExtraText.</summary>
    Public Class KryptonLabel
        Inherits Label

        Public ReadOnly Property Values As KryptonValues
        Public ReadOnly Property StateCommon As PaletteState

        Public Sub New()
            Values = New KryptonValues(Me)
            StateCommon = New PaletteState(Me)
            AutoSize = True
        End Sub

        Private ReadOnly Property Shown As String
            Get
                If Values.ExtraText = "" Then Return Text
                Return Text & " " & Values.ExtraText
            End Get
        End Property

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Return TextRenderer.MeasureText(Shown, Font) + Padding.Size
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            TextRenderer.DrawText(e.Graphics, Shown, Font, DisplayRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.WordBreak)
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        ''' <summary>
        ''' ExtraText and Image set here are not shown on the button, unlike Krypton's button, which
        ''' draws them.
        ''' </summary>
        Public ReadOnly Property Values As KryptonValues

        Public Sub New()
            Values = New KryptonValues(Me)
        End Sub
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public ReadOnly Property Values As KryptonValues

        Public Sub New()
            Values = New KryptonValues(Me)
        End Sub
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonCheckedListBox
        Inherits CheckedListBox
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown
    End Class

    ''' <summary>A button shown at the right inside the text box it is added to; Click has it as sender.</summary>
    Public Class ButtonSpecAny
        Inherits Component

        Friend ReadOnly Button As New Button With {.Dock = DockStyle.Right, .Width = 22, .TabStop = False, .Cursor = Cursors.Default, .FlatStyle = FlatStyle.Flat}

        Public Event Click As EventHandler

        Public Sub New()
            AddHandler Button.Click, Sub(s, e) RaiseEvent Click(Me, e)
            ' Drawn here: the button is too low for Windows Forms to fit its own text.
            AddHandler Button.Paint, Sub(s, e) TextRenderer.DrawText(e.Graphics, Text, Button.Font, Button.ClientRectangle, Button.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        Public Property Text As String

        Public Property UniqueName As String
        Public Property Owner As Object
    End Class

    Public Class ButtonSpecCollection
        Private ReadOnly _owner As Control

        Friend Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal specs As ButtonSpecAny())
            For Each s In specs
                s.Owner = _owner
                _owner.Controls.Add(s.Button)
            Next
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection
        Public ReadOnly Property StateCommon As PaletteState

        Public Sub New()
            ButtonSpecs = New ButtonSpecCollection(Me)
            StateCommon = New PaletteState(Me)
        End Sub
    End Class

    ''' <summary>A group box with Values.Heading as caption, holding its controls in Panel.</summary>
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property Values As KryptonValues

        Public Sub New()
            Values = New KryptonValues(Me)
            Controls.Add(Panel)
        End Sub

        ' The designers resume layout without performing it; lay the panel out once shown.
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonHeaderGroup
        Inherits KryptonGroupBox

        Public ReadOnly Property ValuesPrimary As KryptonValues
            Get
                Return Values
            End Get
        End Property

        ''' <summary>
        ''' Stored only: no secondary header is drawn, so this heading is never shown, unlike
        ''' Krypton's header group, which shows it in a second header.
        ''' </summary>
        Public ReadOnly Property ValuesSecondary As New KryptonValues(Nothing)
        ''' <summary>
        ''' Stored only; no tooltips are shown.
        ''' </summary>
        Public Property AllowButtonSpecToolTips As Boolean
    End Class

End Namespace
