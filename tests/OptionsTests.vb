Imports System.Globalization
Imports System.IO

Public Class OptionsTests

    <Fact>
    Public Sub OptionsListTheLanguagesBesideTheProgramAndKeepTheChoices()
        Dim cultureFolder = Path.Combine(My.Application.Info.DirectoryPath, "it")
        Directory.CreateDirectory(cultureFolder)
        Dim dialog As New OptionDialog()
        Try
            dialog.Show()
            Dim italian = New CultureInfo("it").DisplayName
            Assert.Equal({"English (United States)", italian}, dialog.cboLanguages.Items.Cast(Of String)().ToArray())
            dialog.cboLanguages.SelectedItem = italian
            Assert.Equal("it", My.Settings.CurrentCultureName)
            Assert.Equal(My.Resources.RequiredRestartMsg, dialog.lblLanguageApply.Text)
            Assert.True(dialog.lblLanguageApply.Visible)

            dialog.chkReload.Checked = Not dialog.chkReload.Checked
            Assert.Equal(dialog.chkReload.Checked, My.Settings.ReloadLastPrj)
        Finally
            dialog.Close()
            Directory.Delete(cultureFolder)
            My.Settings.Reload()
            My.Settings.CurrentCultureName = "en-US"
            My.Settings.ReloadLastPrj = False
            My.Settings.Save()
            My.Application.ChangeUICulture("en-US")
        End Try
    End Sub
End Class
