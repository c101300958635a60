' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): the enums, value and state
' objects, managers and message box that the program's forms use, on top of Windows Forms.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        ProfessionalOffice2003
        Office2010Silver
        Office2010Black
        Custom
    End Enum

    Public Enum PaletteModeManager
        Office2010Silver
        Custom
    End Enum

    Public Enum InheritBool
        Inherit
        [True]
        [False]
    End Enum

    Public Enum PaletteRelativeAlign
        Near
        Center
        Far
    End Enum

    ''' <summary>Texts and image of a control. Text (and Heading, for group boxes) is the owner's Control.Text.</summary>
    Public Class KryptonValues
        Private ReadOnly _owner As Control
        Private _text As String = ""
        Private _extraText As String = ""

        Friend Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                If _owner Is Nothing Then Return _text
                Return _owner.Text
            End Get
            Set(ByVal value As String)
                If _owner Is Nothing Then _text = value Else _owner.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        ''' <summary>Shown after Text by a KryptonLabel.</summary>
        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(ByVal value As String)
                _extraText = If(value, "")
                If TypeOf _owner Is KryptonLabel Then
                    If _owner.AutoSize Then _owner.Size = _owner.PreferredSize
                    _owner.Invalidate()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Description and Image are stored only and nothing here draws them, whereas Krypton's
        ''' buttons and labels show them.
        ''' </summary>
        Public Property Description As String
        Public Property Image As Image
        Public Property ImageTransparentColor As Color
    End Class

    ''' <summary>Text style of one part of a control; Color1 is the owner's ForeColor.</summary>
    Public Class PaletteText
        Private ReadOnly _owner As Control

        Friend Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        Public Property Color1 As Color
            Get
                Return _owner.ForeColor
            End Get
            Set(ByVal value As Color)
                _owner.ForeColor = value
            End Set
        End Property

        ''' <summary>
        ''' Font, MultiLine and TextH are stored only. All three PaletteText of a state share one
        ''' owner, so setting LongText.Color1 also recolors the short text, unlike Krypton's
        ''' separate colors.
        ''' </summary>
        Public Property Font As Font
        Public Property MultiLine As InheritBool
        Public Property TextH As PaletteRelativeAlign
    End Class

    Public Class PaletteState
        Public ReadOnly Property ShortText As PaletteText
        Public ReadOnly Property LongText As PaletteText
        Public ReadOnly Property Content As PaletteText

        Friend Sub New(ByVal owner As Control)
            ShortText = New PaletteText(owner)
            LongText = New PaletteText(owner)
            Content = New PaletteText(owner)
        End Sub
    End Class

    Public Class KryptonStrings
        Public Property OK As String = "OK"
        Public Property Cancel As String = "Cancel"
        Public Property Yes As String = "Yes"
        Public Property No As String = "No"
        Public Property Abort As String = "Abort"
        Public Property Retry As String = "Retry"
        Public Property Ignore As String = "Ignore"
        Public Property Close As String = "Close"
    End Class

    Public Class KryptonPalette
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AllowFormChrome As InheritBool
        Public Property BasePaletteMode As PaletteMode
    End Class

    Public Class KryptonManager
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPalette As KryptonPalette
        Public Property GlobalPaletteMode As PaletteModeManager
        ''' <summary>
        ''' Kept only: KryptonMessageBox below calls MessageBox, whose button texts these strings do
        ''' not change, unlike Krypton's message box.
        ''' </summary>
        Public ReadOnly Property GlobalStrings As New KryptonStrings
    End Class

    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Links no check buttons, unlike Krypton's check set.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property Text As String
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
    End Class

    Public Class KryptonContextMenu
        Inherits Component
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
    End Class

    Public Class KryptonForm
        Inherits Form
        ''' <summary>
        ''' Stored only; the form keeps the standard Windows chrome.
        ''' </summary>
        Public Property Palette As KryptonPalette
        Public Property PaletteMode As PaletteMode
    End Class

    Public NotInheritable Class KryptonMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace
