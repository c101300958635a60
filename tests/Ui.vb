Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the program's windows from the test's thread, the way a user does.
''' </summary>
Module Ui

    ''' <summary>
    ''' Lets the windows handle their messages until done holds, for ten seconds at the most.
    ''' </summary>
    Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If done() Then Return True
            Threading.Thread.Sleep(1)
        Loop While Date.Now < until
        Return False
    End Function

    Sub Pump()
        WaitFor(Function() False, 1)
    End Sub

    ''' <summary>
    ''' Runs action, which opens modal windows one after the other, and hands each new window to
    ''' answer, which must close it.
    ''' </summary>
    Sub Answering(ByVal action As Action, ByVal answer As Action(Of Form))
        Dim known = Application.OpenForms.Cast(Of Form)().ToList()
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                Dim shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not known.Contains(f))
                If shown IsNot Nothing Then
                    known.Add(shown)
                    answer(shown)
                End If
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Runs action, picks file in each file dialog it opens and returns the text of each message
    ''' box it shows, closing them.
    ''' </summary>
    Function Messages(ByVal action As Action, Optional ByVal file As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Answering(action,
                  Sub(dialog)
                      If dialog.GetType().Name = "MessageBoxForm" Then
                          texts.Add(MessageText(dialog))
                          dialog.Close()
                      Else
                          ChooseFile(dialog, file)
                      End If
                  End Sub)
        Return texts
    End Function

    ''' <summary>
    ''' The text of a message box.
    ''' </summary>
    Function MessageText(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>
    ''' Types path in a file dialog and accepts it.
    ''' </summary>
    Sub ChooseFile(ByVal dialog As Form, ByVal path As String)
        Find(Of ComboBox)(dialog).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Return parent.Controls.OfType(Of T)().Concat(parent.Controls.Cast(Of Control)().SelectMany(Function(c) Find(Of T)(c)))
    End Function

    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' The main window, shown, with a new project of the given model.
    ''' </summary>
    Function ShellWith(ByVal model As SoldabexSettings.Model) As Shell
        Dim shell As New Shell()
        shell.Show()
        Pump()
        Select Case model
            Case SoldabexSettings.Model.Lares16IP : shell.Lares16IPToolStripMenuItem1.PerformClick()
            Case SoldabexSettings.Model.Lares48IP : shell.Lares48IPToolStripMenuItem1.PerformClick()
            Case Else : shell.Lares128IPToolStripMenuItem1.PerformClick()
        End Select
        shell.FileName = TempFile(".xml")
        Return shell
    End Function

    ''' <summary>
    ''' Double-clicks an item of the explorer's folder (the panel when folder is Nothing) and
    ''' returns the editor it opens.
    ''' </summary>
    Function OpenItem(ByVal shell As Shell, Optional ByVal folder As String = Nothing, Optional ByVal index As Integer = 0) As MonitoredObjectEditor
        Dim tree = shell.DockPanel1.Contents.OfType(Of ProjectExplorer)().First().TreeView1
        Dim node = If(folder Is Nothing, tree.Nodes(0), tree.Nodes.Find(folder, True).First().Nodes(index))
        DoubleClick(tree, node)
        Return shell.DockPanel1.Documents.OfType(Of MonitoredObjectEditor)().Single(Function(d) d.CurrentObj Is CType(node.Tag, EditorTag).target)
    End Function

    Sub DoubleClick(ByVal tree As TreeView, ByVal node As TreeNode)
        Dim raise = GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        raise.Invoke(tree, New Object() {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0)})
        Pump()
    End Sub

    ''' <summary>
    ''' Closes the main window without the save it does on closing.
    ''' </summary>
    Sub Discard(ByVal shell As Shell)
        shell.Dispose()
        Pump()
    End Sub

    ''' <summary>
    ''' The address popup that is open.
    ''' </summary>
    Function ShownPopup() As Popup
        Dim toolStrips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
        Return toolStrips.Select(Function(w) TryCast(w.Target, Popup)).LastOrDefault(Function(p) p IsNot Nothing AndAlso p.Visible)
    End Function
End Module
