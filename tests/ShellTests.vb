Imports System.Xml
Imports WeifenLuo.WinFormsUI.Docking

Public Class ShellTests

    <Fact>
    Public Sub StartShowsTheMainWindowWithItsMenusExplorerAndStartPage()
        Dim shell As New Shell()
        shell.Show()
        Pump()
        Assert.Equal("porta configurator", shell.Text)
        ' A fresh shell has four top menus, the explorer docked left and the start page as a
        ' document.
        Assert.Equal(4, shell.MenuStrip1.Items.Count)
        Assert.Equal(DockState.DockLeft, shell.DockPanel1.Contents.OfType(Of ProjectExplorer)().Single().DockState)
        Assert.Equal(DockState.Document, shell.DockPanel1.Contents.OfType(Of StartPage)().Single().DockState)
        Discard(shell)
    End Sub

    <Fact>
    Public Sub NewConfigurationListsTheModelsAreasZonesAndOutputs()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares48IP)
        Dim tree = shell.DockPanel1.Contents.OfType(Of ProjectExplorer)().Single().TreeView1
        Assert.Equal(SoldabexSettings.Model.Lares48IP, shell.CurrentConf.PanelModel)
        ' A Lares48IP project lists 12 areas, 48 zones and 48 outputs, and zone text starts at
        ' number 1.
        Assert.Equal(12, tree.Nodes.Find("Aree", True).Single().Nodes.Count)
        Dim zones = tree.Nodes.Find("Zone", True).Single().Nodes
        Assert.Equal(48, zones.Count)
        Assert.StartsWith(String.Format(My.Resources.ZoneFormat, 1), zones(0).Text)
        Assert.Equal(48, tree.Nodes.Find("Uscite", True).Single().Nodes.Count)
        Discard(shell)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensOneEditorPerItem()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        ' With no folder OpenItem double-clicks the root node, which opens the panel settings
        ' editor.
        Assert.IsType(Of SoldabexSettingsEditor)(OpenItem(shell))
        Dim zone = OpenItem(shell, "Zone", 2)
        Assert.IsType(Of ZoneEditor)(zone)
        ' Tree child 2 of Zone is Zones(3), since zones are keyed from 1.
        Assert.Same(shell.CurrentConf.Zones(3), zone.CurrentObj)
        ' Double-clicking the same item again returns the open editor instead of a second one, so
        ' four items give four editors.
        Assert.Same(zone, OpenItem(shell, "Zone", 2))
        Assert.IsType(Of PartitionEditor)(OpenItem(shell, "Aree", 0))
        Assert.IsType(Of OutputEditor)(OpenItem(shell, "Uscite", 0))
        Assert.Equal(4, shell.DockPanel1.Documents.OfType(Of MonitoredObjectEditor)().Count())
        Discard(shell)
    End Sub

    ''' <summary>
    ''' Calls the box's protected On method through reflection, as a key press or focus change
    ''' would, and returns the same arguments so Handled or Cancel can be read.
    ''' </summary>
    Private Shared Function Raise(ByVal box As TextBox, ByVal handler As String, ByVal e As EventArgs) As EventArgs
        box.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {e})
        Return e
    End Function

    <Fact>
    Public Sub AddressBoxesTakeDigitsAndSlashesInOrderAndRefuseInvalidAddresses()
        Dim row As New FiveAddressEditor()
        ' The first box refuses a letter and takes a slash; the second box refuses even a digit
        ' while the first is still empty.
        Assert.True(CType(Raise(row.tboAddr1, "OnKeyPress", New KeyPressEventArgs("a"c)), KeyPressEventArgs).Handled)
        Assert.False(CType(Raise(row.tboAddr1, "OnKeyPress", New KeyPressEventArgs("/"c)), KeyPressEventArgs).Handled)
        Assert.True(CType(Raise(row.tboAddr2, "OnKeyPress", New KeyPressEventArgs("1"c)), KeyPressEventArgs).Handled)

        ' Accepted forms are empty, three parts up to 31/7/255, two parts up to 31/2047 and one
        ' number up to 65535.
        For Each valid In {"", "1/2/3", "31/7/255", "31/2047", "65535"}
            row.tboAddr1.Text = valid
            Assert.False(CType(Raise(row.tboAddr1, "OnValidating", New ComponentModel.CancelEventArgs()), ComponentModel.CancelEventArgs).Cancel, valid)
            ' The error is set on the whole row, not on the box.
            Assert.Equal("", row.ErrorProvider1.GetError(row))
        Next
        ' Each rejected form goes one past a limit (32, 8, 256, 2048 or 65536), has four parts or
        ' is not numeric.
        For Each invalid In {"abc", "32/0/0", "1/8/0", "1/0/256", "1/2048", "65536", "1/2/3/4"}
            row.tboAddr1.Text = invalid
            Assert.True(CType(Raise(row.tboAddr1, "OnValidating", New ComponentModel.CancelEventArgs()), ComponentModel.CancelEventArgs).Cancel, invalid)
            Assert.Equal(My.Resources.InvalidGA, row.ErrorProvider1.GetError(row))
        Next
    End Sub

    <Fact>
    Public Sub EditorRowKeepsAllFiveAddressesThroughSaveAndCompile()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        Dim row = CType(OpenItem(shell, "Zone", 0), ZoneEditor).edtWriteZoneInclude
        row.tboAddr1.Text = "1/0/1"
        row.tboAddr2.Text = "1/0/2"
        row.tboAddr3.Text = "1/0/3"
        row.tboAddr4.Text = "1/0/4"
        row.tboAddr5.Text = "1/0/5"
        shell.SaveToolStripMenuItem.PerformClick()
        Dim saved = ConfSerializer.Deserialize(shell.FileName)
        Dim fifth = New GroupAddress("1/0/5")
        Assert.Equal(fifth, saved.Zones(1).Addresses("WriteZoneInclude")(4))
        ' The compiled bytes hold &H6F at twice the fifth address's indirizzo, so the fifth box
        ' reaches the panel image too.
        Assert.Equal(&H6F, New ConfiguratorConverter(saved).GetConfigBytes()(2 * fifth.indirizzo))
        Discard(shell)
    End Sub

    <Fact>
    Public Sub SaveOpenAndCloseKeepTheProjectWithItsPinEncoded()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        Dim file = shell.FileName
        shell.CurrentConf.Pin = "1234"
        shell.SaveToolStripMenuItem.PerformClick()
        Dim xml = New XmlDocument()
        xml.Load(file)
        ' The pin is written to the file encoded, not as the plain digits.
        Assert.DoesNotContain("1234", xml.SelectSingleNode("Soldabex/CardConfiguration").Attributes("Pin").Value)

        ' A new Lares48IP project replaces the current one before the saved file is opened, so the
        ' later checks show values read from the file.
        shell.Lares48IPToolStripMenuItem1.PerformClick()
        Dim notAProject = TempFile(".xml")
        IO.File.WriteAllText(notAProject, "<other/>")
        ' A good project opens without any message box.
        Assert.Empty(Messages(AddressOf shell.OpenToolStripMenuItem.PerformClick, file))
        Assert.Equal("1234", shell.CurrentConf.Pin)
        Assert.Equal(SoldabexSettings.Model.Lares16IP, shell.CurrentConf.PanelModel)
        Assert.Equal({My.Resources.FileError}, Messages(AddressOf shell.OpenToolStripMenuItem.PerformClick, notAProject))
        ' A file that is not a project leaves the shell on the file it had.
        Assert.Equal(file, shell.FileName)

        shell.CurrentConf.Zones(2).Name = "Door"
        ' Unlike Discard, Close saves the project, so the renamed zone is found in the file.
        shell.Close()
        Assert.Equal("Door", ConfSerializer.Deserialize(file).Zones(2).Name)
    End Sub

    <Fact>
    Public Sub ReloadsTheLastProjectAtStartWhenAsked()
        Dim saving = ShellWith(SoldabexSettings.Model.Lares128IP)
        saving.SaveToolStripMenuItem.PerformClick()
        Discard(saving)
        ' The setting is turned back off in Finally so later shells start with no project.
        My.Settings.ReloadLastPrj = True
        Try
            Dim shell As New Shell()
            shell.Show()
            Pump()
            Assert.Equal(SoldabexSettings.Model.Lares128IP, shell.CurrentConf.PanelModel)
            Assert.Equal(saving.FileName, shell.FileName)
            Discard(shell)
        Finally
            My.Settings.ReloadLastPrj = False
        End Try
    End Sub

    <Fact>
    Public Sub ViewAndWindowMenusShowListAndCloseTheWindows()
        Dim shell = ShellWith(SoldabexSettings.Model.Lares16IP)
        Dim zone = OpenItem(shell, "Zone", 0)
        ' Making a project leaves no start page; its menu item brings it back.
        Assert.Empty(shell.DockPanel1.Contents.OfType(Of StartPage)())
        shell.StartPageToolStripMenuItem.PerformClick()
        Assert.True(shell.DockPanel1.Contents.OfType(Of StartPage)().Single().Visible)

        shell.WindowToolStripMenuItem.ShowDropDown()
        Dim listed = shell.WindowToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem)().Where(Function(i) i.Tag IsNot Nothing).ToList()
        ' Only Window menu items carrying a window in Tag count; two are expected, one of them the
        ' zone editor.
        Assert.Equal(2, listed.Count)
        listed.Single(Function(i) i.Tag Is zone).PerformClick()
        Assert.Same(zone, shell.DockPanel1.ActiveDocument)
        shell.WindowToolStripMenuItem.HideDropDown()

        shell.CloseAllMenuItem.PerformClick()
        Pump()
        Assert.Empty(shell.DockPanel1.Documents)

        shell.DockPanel1.Contents.OfType(Of ProjectExplorer)().Single().Close()
        shell.ProjectExplorerToolStripMenuItem.PerformClick()
        shell.Lares48IPToolStripMenuItem1.PerformClick()
        ' After the closed explorer is reopened from its menu, a new Lares48IP project works; zone
        ' child 40 exists only in a model with more than 40 zones.
        Assert.IsType(Of ZoneEditor)(OpenItem(shell, "Zone", 40))
        Discard(shell)
    End Sub

End Class
