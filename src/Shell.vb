' Main window of the configurator. It hosts a docking panel with a project explorer tree, a start
' page and one editor document per selected project item, and it loads and saves a
' SoldabexSettings configuration through ConfSerializer. When an item is picked in the explorer,
' its ItemSelected event reaches OnProjectItemSelected, which creates or reuses a cached editor;
' an editor leaves the cache when it closes. Saving first pushes every open editor's pending
' changes into its object, then serializes CurrentConf to FileName or to a path chosen in a
' dialog. Setting CurrentConf rebuilds the explorer tree, so the explorer must exist before any
' configuration is assigned.
Imports WeifenLuo.WinFormsUI.Docking
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO

Public Class Shell

    ''' <summary>
    ''' Editor cache in two levels: the outer key is the editor type name from the selection, the
    ''' inner key is the item key, giving one window per pair. For example, selecting the same item
    ''' twice shows the same window again rather than opening a second one.
    ''' </summary>
    Private _editors As New Dictionary(Of String, Dictionary(Of String, MonitoredObjectEditor))
    Private _formCount As Integer

    ''' <summary>
    ''' An empty or null value only resets the window title and leaves My.Settings.LastProject
    ''' unchanged; any other value is also remembered as the last project for the next start.
    ''' </summary>
    Public Property FileName() As String
        Set(ByVal Value As String)
            _fileName = Value
            If (String.IsNullOrEmpty(_fileName)) Then
                Me.Text = "porta configurator"
            Else
                Me.Text = "porta configurator - " & _fileName
                My.Settings.LastProject = _fileName
            End If

        End Set
        Get
            Return _fileName
        End Get
    End Property

#Region "Workspace management"

    Private _projectExplorer1 As ProjectExplorer
    Private _currentConf As SoldabexSettings

    ''' <summary>
    ''' The tree is cleared and rebuilt from the new value, including Nothing after a failed reload.
    ''' Editors already open keep the Config reference they were given when created, so callers that
    ''' replace the configuration close all documents first.
    ''' </summary>
    Public Property CurrentConf() As SoldabexSettings
        Set(ByVal Value As SoldabexSettings)
            _currentConf = Value
            _projectExplorer1.ClearTree()
            _projectExplorer1.BuildTree(_currentConf)

        End Set
        Get
            Return _currentConf
        End Get
    End Property

    ''' <summary>
    ''' The UI culture is changed before InitializeComponent so the form's localized resources load
    ''' in the saved culture.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Call My.Application.ChangeUICulture(My.Settings.CurrentCultureName)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitWorkspace()
    End Sub

    Private _prjDirty As Boolean


    ' init workspace and show start page
    Private Sub InitWorkspace()
        ' The theme is assigned while the panel is still empty, before the explorer and start page
        ' are shown in it.
        Me.DockPanel1.Theme = New Docking.PlainTheme()
        Me.DockPanel1.BringToFront()
        _projectExplorer1 = New ProjectExplorer
        _projectExplorer1.Show(DockPanel1)
        ' The explorer is the only source of item selections, so this handler is what opens
        ' editors.
        AddHandler _projectExplorer1.ItemSelected, AddressOf OnProjectItemSelected
        StartPageToolStripMenuItem_Click(Nothing, System.EventArgs.Empty)
    End Sub

#End Region

    ''' <summary>
    ''' On start, the last project is reloaded only when a path is stored and the ReloadLastPrj
    ''' option is on. Any exception clears both the file name and the configuration, leaving an
    ''' empty workspace instead of a half-loaded one.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.MenuStrip1.Location = New Point(0, 0)
        Me.tstStandard.Location = New Point(3, 24)
        If (Not String.IsNullOrEmpty(My.Settings.LastProject)) Then
            If (My.Settings.ReloadLastPrj) Then
                Try
                    ' CurrentConf is assigned before FileName, so a failed deserialize never
                    ' updates the title or the remembered path.
                    Me.CurrentConf = ConfSerializer.Deserialize(My.Settings.LastProject)
                    Me.FileName = My.Settings.LastProject
                Catch ex As Exception

                    Me.FileName = String.Empty
                    Me.CurrentConf = Nothing
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves on exit before the base handler runs. For a project that has never been saved this
    ''' opens the save dialog, and dismissing that dialog still lets the window close, because
    ''' e.Cancel is not set here.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        saveMenuItem_Click(Nothing, System.EventArgs.Empty)
        MyBase.OnClosing(e)
    End Sub

#Region "Editors"

    Private _fileName As String

    ''' <summary>
    ''' The inner dictionary for an editor type is created lazily on first use; it stays in place
    ''' after its last editor closes.
    ''' </summary>
    Private Sub OnProjectItemSelected(sender As Object, e As ProjectItemSelectedEventArgs)
        If Not _editors.ContainsKey(e.Editor) Then
            _editors(e.Editor) = New Dictionary(Of String, MonitoredObjectEditor)
        End If
        Dim dictEdit = _editors(e.Editor)
        If Not dictEdit.ContainsKey(e.Key) Then
            ' The editor class is created by name from the "portaConfigurator" assembly as
            ' "Soldabex.Configurator." plus e.Editor, so e.Editor must be a type name in that
            ' namespace. The cast below fails unless the type derives from MonitoredObjectEditor.
            Dim editorObjHandle As System.Runtime.Remoting.ObjectHandle = Activator.CreateInstance("portaConfigurator", "Soldabex.Configurator." + e.Editor)
            Dim editor As MonitoredObjectEditor = CType(editorObjHandle.Unwrap(), MonitoredObjectEditor)
            dictEdit(e.Key) = editor
            ' The selection arguments are kept in Tag so DocumentEditor_Closing can find both
            ' cache keys again.
            editor.Tag = e
            editor.Text = String.Format("{0} ({1})", e.Item.Name, e.Key)
            editor.TabText = String.Format("{0} ({1})", e.Item.Name, e.Key)
            ' The editor receives the configuration reference current at creation time, together
            ' with the selected object.
            editor.Config = Me.CurrentConf
            editor.CurrentObj = e.Item
            AddHandler editor.Closing, AddressOf DocumentEditor_Closing
        End If
        ' New and cached editors alike are shown in the dock panel, which also brings an existing
        ' one to the front.
        dictEdit(e.Key).Show(DockPanel1)
    End Sub

    ''' <summary>
    ''' Drops the closing editor from the cache, so the next selection of that item builds a new
    ''' editor and a save no longer calls UpdateMonitoredObject on it. The removal happens even if
    ''' another handler sets e.Cancel.
    ''' </summary>
    Private Sub DocumentEditor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim item = CType(CType(sender, MonitoredObjectEditor).Tag, ProjectItemSelectedEventArgs)
        Me._editors(item.Editor).Remove(item.Key)
    End Sub


#End Region

#Region "File"

    Private Sub exitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

#Region "View"

    Private Sub StartPageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartPageToolStripMenuItem.Click
        ' At most one start page is kept: an existing one is shown again instead of adding a
        ' second.
        Dim stPage = Me.DockPanel1.Contents.OfType(Of StartPage)()
        If Not stPage.Any Then
            Dim doc As New StartPage()
            doc.Show(Me.DockPanel1)
        Else
            stPage.First.Show(Me.DockPanel1)
        End If
    End Sub

#End Region

#Region "Window"

    ' Dynamical Updating of the Window Menus
    '
    ' Ok, let's not try to understand this code. Better make your own !
    '
    ' The code handles 
    '   - the window list
    '   - Selecting an entry just activates the corresponding dockpanel
    '   - the close all entry which closes all the editors and does not save changes
    '
    '

    Private Sub WindowToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowToolStripMenuItem.DropDownOpening

        ' disconnect the control items
        For Each o As Object In WindowToolStripMenuItem.DropDownItems
            ' Only entries that are controls have their Tag cleared; plain menu items are simply
            ' discarded by the Clear below.
            Dim c As Control = TryCast(o, Control)
            If c IsNot Nothing Then
                c.Tag = Nothing
            End If
        Next

        ' Save the command items from the closal
        Dim itemCloseAll As ToolStripMenuItem = Me.CloseAllMenuItem
        'Save the current properties in this object.
        'This is needed to restore the close all button


        ' First remove all entries
        WindowToolStripMenuItem.DropDownItems.Clear()

        ' Get a list of Dockpanel contents (MDI child forms)
        Dim lstDockContent As List(Of DockContent) = Me.DockPanel1.Contents.OfType(Of DockContent)().Where(Function(x) (x.DockState = DockState.Document)).ToList()

        ' Only contents in the Document dock state are listed, so tool windows docked at the
        ' sides, such as the explorer, stay out of the menu. Each listed content must have an
        ' Icon, because ToBitmap is called on it.
        For Each dc As DockContent In lstDockContent

            ' Create the entry from the tab text

            Dim tabText As String = If(String.IsNullOrEmpty(dc.TabText), dc.Text, dc.TabText)
            Dim mi As New ToolStripMenuItem(tabText, dc.Icon.ToBitmap(), _
                                                    New System.EventHandler(AddressOf ShowWindowClicked))

            ' Store our editor reference in the tag
            mi.Tag = dc

            ' Add our entry in the list
            WindowToolStripMenuItem.DropDownItems.Add(mi)
        Next

        ' Add separator
        WindowToolStripMenuItem.DropDownItems.Add(New System.Windows.Forms.ToolStripSeparator)

        ' Add the close all item 
        WindowToolStripMenuItem.DropDownItems.Add(itemCloseAll)
       
    End Sub

    ''' <summary>
    ''' The sender is a menu entry built in the drop-down handler, whose Tag holds the matching
    ''' DockContent.
    ''' </summary>
    Private Sub ShowWindowClicked(ByVal sender As Object, ByVal e As EventArgs)
        CType(CType(sender, ToolStripMenuItem).Tag, DockContent).Show()
    End Sub

    Private Sub CloseAllMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllMenuItem.Click
        ' The document list is copied with ToList before closing, because each Close changes the
        ' panel's Contents while the loop runs. Closing an editor also removes it from the cache.
        Dim contents As List(Of DockContent) = Me.DockPanel1.Contents.OfType(Of DockContent)().Where(Function(x) (x.DockState = DockState.Document)).ToList()

        For Each cont As DockContent In contents
            cont.Close()

        Next

    End Sub

#End Region

    Private Sub ProjectExplorerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProjectExplorerToolStripMenuItem.Click
        Dim explorers = Me.DockPanel1.Contents.OfType(Of ProjectExplorer)()
        If Not explorers.Any Then
            Dim doc As New ProjectExplorer()
            ' The new explorer takes the closed one's place: it raises the selections and shows the
            ' current project.
            _projectExplorer1 = doc
            AddHandler doc.ItemSelected, AddressOf OnProjectItemSelected
            ' A new explorer starts empty, so the tree is built without clearing it first.
            doc.BuildTree(Me.CurrentConf)
            doc.Show(Me.DockPanel1)
        Else
            explorers.First.Show(Me.DockPanel1)
        End If
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim optionsDialog As New OptionDialog
        optionsDialog.ShowDialog()
    End Sub


    ''' <summary>
    ''' Imports an esf file by storing its whole text in CurrentConf.EsfFile. An empty file is
    ''' rejected with a message. Any exception, including a failed read or having no project loaded,
    ''' ends in the catch and shows the same error message.
    ''' </summary>
    Private Sub tsmiGroupAddresses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGroupAddresses.Click
        Dim openDialog As New OpenFileDialog

        openDialog.DefaultExt = "esf"
        openDialog.Filter = "esf Files|*.esf"

        ' Show the Dialog
        Try
            If openDialog.ShowDialog() = DialogResult.OK Then

                ' Get file path and file info
                Dim filePath As String = openDialog.FileName
                Dim fileContent As String
                fileContent = My.Computer.FileSystem.ReadAllText(filePath)

                ' Check if file is valid
                If (String.IsNullOrEmpty(filePath) OrElse String.IsNullOrEmpty(fileContent)) Then
                    KryptonMessageBox.Show(My.Resources.Resources.EmptyFileMsg, My.Resources.Resources.ErrorText, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                Me.CurrentConf.EsfFile = fileContent
                KryptonMessageBox.Show(My.Resources.Resources.ImportCompletedMsg, My.Resources.Resources.ImportCompletedText, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            KryptonMessageBox.Show(My.Resources.Resources.CannotSaveFileMsg, My.Resources.Resources.ErrorText, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsmiSoldabexAfc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSoldabexAfc.Click
        If (Me.CurrentConf Is Nothing) Then
            KryptonMessageBox.Show(My.Resources.Resources.ProjectMissing)
            Return
        End If
        Dim importer As New SoldabexImporter With {.Conf = Me.CurrentConf}
        importer.ShowDialog()
        ' The configuration is reassigned whatever the dialog result was, which also rebuilds the
        ' explorer tree.
        Me.CurrentConf = importer.Conf

    End Sub

    ''' <summary>
    ''' Closes all documents, saves the current project if there is one (this can prompt for a
    ''' path), then starts a new configuration for the chosen model. The empty file name makes the
    ''' next save ask for a location.
    ''' </summary>
    Private Sub CreateNewPanelSettings(panelType As SoldabexSettings.Model)
        Me.CloseAllMenuItem_Click(Nothing, EventArgs.Empty)
        If (Me.CurrentConf IsNot Nothing) Then
            saveMenuItem_Click(Nothing, EventArgs.Empty)
        End If
        Me.CurrentConf = New SoldabexSettings With {.PanelModel = panelType}
        Me.FileName = String.Empty
    End Sub

    ''' <summary>
    ''' Each panel model is wired to two menu items that share one handler.
    ''' </summary>
    Private Sub Lares16IPToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Lares16IPToolStripMenuItem1.Click, Lares16IPToolStripMenuItem.Click
        CreateNewPanelSettings(SoldabexSettings.Model.Lares16IP)
    End Sub

    Private Sub Lares48IPToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Lares48IPToolStripMenuItem1.Click, Lares48IPToolStripMenuItem.Click
        CreateNewPanelSettings(SoldabexSettings.Model.Lares48IP)
    End Sub

    Private Sub Lares128IPToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Lares128IPToolStripMenuItem1.Click, Lares128IPToolStripMenuItem.Click
        CreateNewPanelSettings(SoldabexSettings.Model.Lares128IP)
    End Sub

    ''' <summary>
    ''' The path stays Nothing when the dialog is cancelled, and nothing else changes in that case.
    ''' </summary>
    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        CloseAllMenuItem_Click(Nothing, EventArgs.Empty)
        ' Declare variables.
        Dim openFileDialog1 As OpenFileDialog
        Dim fileNameToOpen As String = Nothing

        ' Initialize the OpenFileDialog to look for xml files.
        openFileDialog1 = New OpenFileDialog()
        openFileDialog1.DefaultExt = "xml"
        openFileDialog1.Filter = "Xml Files|*.xml"

        ' Determine whether the user selected a file from the OpenFileDialog.
        If (openFileDialog1.ShowDialog() = DialogResult.OK) Then
            fileNameToOpen = openFileDialog1.FileName
        End If

        ' if no filename is set, return
        If (fileNameToOpen Is Nothing) Then
            Return
        End If
        Me.CloseAllMenuItem_Click(Nothing, EventArgs.Empty)
        ' The old project is saved only if it already has a file name, so an unsaved new project
        ' is replaced without a save prompt.
        If (Not String.IsNullOrEmpty(Me.FileName) AndAlso Me.CurrentConf IsNot Nothing) Then
            ' save changes to old file
            saveMenuItem_Click(Nothing, EventArgs.Empty)
        End If
        ' If deserializing fails, CurrentConf and FileName are assigned nothing, so the previous
        ' project stays loaded and only an error message appears.
        Try
            ' Load settings
            Me.CurrentConf = ConfSerializer.Deserialize(fileNameToOpen)
            Me.FileName = fileNameToOpen
        Catch ex As Exception

            MessageBox.Show(My.Resources.Resources.FileError, My.Resources.Resources.ErrorText, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing without a configuration. Open editors first write their pending edits into
    ''' their objects, so the serialized configuration includes them.
    ''' </summary>
    Private Sub saveMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        If (Me.CurrentConf Is Nothing) Then
            Return
        End If
        For Each dictionary In _editors.Values
            For Each objEditor In dictionary.Values
                objEditor.UpdateMonitoredObject()
            Next
        Next

        Dim fileToSave As String = Me.FileName
        ' A project that has never been saved has no file name, so the user is asked for a path;
        ' cancelling returns an empty string and nothing is written.
        If (String.IsNullOrEmpty(fileToSave)) Then
            fileToSave = GetFileNameFromDialog()
        End If

        If Not String.IsNullOrEmpty(fileToSave) Then
            Try
                Dim serialization = ConfSerializer.Serialize(Me.CurrentConf)
                serialization.Save(fileToSave)
                ' FileName is updated only after a successful save, which also records the path as
                ' the last project.
                Me.FileName = fileToSave
            Catch ex As Exception
                MessageBox.Show("Error during save: " & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string on cancel; callers treat that as "no file chosen".
    ''' </summary>
    Private Function GetFileNameFromDialog() As String
        Dim saveFileDialog1 As New SaveFileDialog() ' Initialize the SaveFileDialog to look for xml files.
        saveFileDialog1.DefaultExt = "xml"
        saveFileDialog1.Filter = "XML Files|*.xml"
        ' Determine whether the user selected a file from the SaveFileDialog.
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            Return saveFileDialog1.FileName
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Clears FileName so saveMenuItem_Click is forced to ask for a path. For example, with "a.xml"
    ''' loaded and the dialog cancelled, FileName stays empty after the save and is set back to
    ''' "a.xml".
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        If (Me.CurrentConf Is Nothing) Then
            Return
        End If
        Dim currentFileName As String = Me.FileName
        Me.FileName = String.Empty

        saveMenuItem_Click(sender, e)
        If (String.IsNullOrEmpty(Me.FileName)) Then
            'if savemenuitem didn't return the new file name, reset the original one 
            Me.FileName = currentFileName
        End If


    End Sub

    ''' <summary>
    ''' Saves before opening the compile dialog so the project reflects the editors' current edits.
    ''' The dialog still opens if that save was cancelled or failed.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If (Me.CurrentConf Is Nothing) Then
            KryptonMessageBox.Show(My.Resources.Resources.ProjectMissing)
            Return
        End If
        saveMenuItem_Click(Nothing, EventArgs.Empty)

        Dim dialog As New CompileAndSendForm(Me.CurrentConf)
        dialog.ShowDialog()
    End Sub
End Class
