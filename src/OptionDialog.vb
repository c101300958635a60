' Builds the language picker. It lists English (United States) plus every culture whose name
' matches a subfolder of the application directory, and preselects the current UI culture. When
' the user picks another entry, it switches the UI culture, saves the choice to settings and shows
' a restart notice.
Imports System.Globalization
Imports System.IO
Imports System.Threading

Public Class OptionDialog

    ''' <summary>
    ''' Maps the combo text (a culture display name) back to the culture name, e.g. "English (United
    ''' States)" to "en-US".
    ''' </summary>
    Private _languages As New Dictionary(Of String, String)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        _languages("English (United States)") = "en-US"


        Dim currentRunning As New System.IO.DirectoryInfo(My.Application.Info.DirectoryPath)

        For Each locDir As DirectoryInfo In currentRunning.GetDirectories
            ' Folders whose names are not cultures throw here and are skipped. So does a second
            ' entry with the same display name, such as an en-US folder.
            Try
                Dim locCulture As New System.Globalization.CultureInfo(locDir.Name)
                _languages.Add(locCulture.DisplayName, locCulture.Name)
            Catch ex As Exception

            End Try
        Next

        For Each k As String In _languages.Keys
            cboLanguages.Items.Add(k)
        Next

        cboLanguages.SelectedItem = My.Application.UICulture.DisplayName

        ' The handler is attached only after the preselection, so setting SelectedItem does not
        ' change or save settings.
        AddHandler cboLanguages.SelectedIndexChanged, AddressOf cboLanguages_SelectedIndexChanged
    End Sub

    Private Sub cboLanguages_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim val As String = _languages.Item(cboLanguages.SelectedItem.ToString)

        My.Application.ChangeUICulture(val)
        My.Settings.CurrentCultureName = val
        My.Settings.Save()

        Thread.Sleep(500)
        lblLanguageApply.Text = My.Resources.Resources.RequiredRestartMsg

        lblLanguageApply.Visible = True
    End Sub
End Class
