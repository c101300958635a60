Imports System.Globalization

Public Class OptionsTests

    <Fact>
    Public Sub OptionsListTheLanguagesBesideTheProgramAndKeepTheChoices()
        Dim dialog As New OptionDialog()
        Try
            dialog.Show()
            Dim italian = New CultureInfo("it").DisplayName
            ' English comes first, then Italian, whose display name is taken from CultureInfo so
            ' it matches the machine's own language.
            Assert.Equal({"English (United States)", italian}, dialog.cboLanguages.Items.Cast(Of String)().ToArray())
            ' Choosing a language stores it at once and shows the restart notice.
            dialog.cboLanguages.SelectedItem = italian
            Assert.Equal("it", My.Settings.CurrentCultureName)
            Assert.Equal(My.Resources.RequiredRestartMsg, dialog.lblLanguageApply.Text)
            Assert.True(dialog.lblLanguageApply.Visible)

            ' The check box writes its state straight to the setting.
            dialog.chkReload.Checked = Not dialog.chkReload.Checked
            Assert.Equal(dialog.chkReload.Checked, My.Settings.ReloadLastPrj)

            Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
            Assert.Equal("Terminali", shell.DockPanel1.Contents.OfType(Of ProjectExplorer)().Single().TreeView1.Nodes.Find("Terminali", True).Single().Text)
            Discard(shell)
        Finally
            dialog.Close()
            My.Settings.Reload()
            My.Settings.CurrentCultureName = "en-US"
            My.Settings.ReloadLastPrj = False
            My.Settings.Save()
            My.Application.ChangeUICulture("en-US")
        End Try
    End Sub
End Class
