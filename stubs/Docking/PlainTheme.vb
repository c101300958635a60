' Stand-in for the DockPanelSuite theme packages (no registry serves them): a plain theme that
' fills every factory of DockPanelSuite 3.1.1's DockPanelExtender. Document tabs, a tool-window
' caption, zero-size splitters, no auto-hide strip; drag-docking is off.
Imports System.Drawing.Drawing2D
Imports WeifenLuo.WinFormsUI.Docking

Namespace Docking

    Public Class PlainTheme
        Inherits ThemeBase
        Implements DockPanelExtender.IAutoHideStripFactory, DockPanelExtender.IAutoHideWindowFactory,
            DockPanelExtender.IWindowSplitterControlFactory, DockPanelExtender.IDockWindowFactory,
            DockPanelExtender.IDockPaneSplitterControlFactory, DockPanelExtender.IDockPaneCaptionFactory,
            DockPanelExtender.IDockPaneStripFactory, DockPanelExtender.IDockIndicatorFactory,
            DockPanelExtender.IDockOutlineFactory, DockPanelExtender.IPaneIndicatorFactory,
            DockPanelExtender.IPanelIndicatorFactory

        Public Sub New()
            With Extender
                .AutoHideStripFactory = Me
                .AutoHideWindowFactory = Me
                .WindowSplitterControlFactory = Me
                .DockWindowFactory = Me
                .DockPaneSplitterControlFactory = Me
                .DockPaneCaptionFactory = Me
                .DockPaneStripFactory = Me
                .DockIndicatorFactory = Me
                .DockOutlineFactory = Me
                .PaneIndicatorFactory = Me
                .PanelIndicatorFactory = Me
            End With
        End Sub

        Public Function CreateAutoHideStrip(panel As DockPanel) As AutoHideStripBase Implements DockPanelExtender.IAutoHideStripFactory.CreateAutoHideStrip
            Return New NoAutoHideStrip(panel)
        End Function

        Public Function CreateAutoHideWindow(panel As DockPanel) As DockPanel.AutoHideWindowControl Implements DockPanelExtender.IAutoHideWindowFactory.CreateAutoHideWindow
            Return New DockPanel.AutoHideWindowControl(panel)
        End Function

        Public Function CreateWindowSplitter(host As ISplitterHost) As SplitterBase Implements DockPanelExtender.IWindowSplitterControlFactory.CreateSplitterControl
            Return New SplitterBase()
        End Function

        Public Function CreateDockWindow(panel As DockPanel, state As DockState) As DockWindow Implements DockPanelExtender.IDockWindowFactory.CreateDockWindow
            Return New PlainDockWindow(panel, state)
        End Function

        Public Function CreatePaneSplitter(pane As DockPane) As DockPane.SplitterControlBase Implements DockPanelExtender.IDockPaneSplitterControlFactory.CreateSplitterControl
            Return New DockPane.SplitterControlBase(pane)
        End Function

        Public Function CreateDockPaneCaption(pane As DockPane) As DockPaneCaptionBase Implements DockPanelExtender.IDockPaneCaptionFactory.CreateDockPaneCaption
            Return New PlainCaption(pane)
        End Function

        Public Function CreateDockPaneStrip(pane As DockPane) As DockPaneStripBase Implements DockPanelExtender.IDockPaneStripFactory.CreateDockPaneStrip
            Return New PlainStrip(pane)
        End Function

        Public Function CreateDockIndicator(handler As DockPanel.DockDragHandler) As DockPanel.DockDragHandler.DockIndicator Implements DockPanelExtender.IDockIndicatorFactory.CreateDockIndicator
            Return New DockPanel.DockDragHandler.DockIndicator(handler)
        End Function

        Public Function CreateDockOutline() As DockOutlineBase Implements DockPanelExtender.IDockOutlineFactory.CreateDockOutline
            Return New NoOutline()
        End Function

        ' Indicators are only asked for while drag-docking, which this theme never starts.
        Public Function CreatePaneIndicator(theme As ThemeBase) As DockPanel.IPaneIndicator Implements DockPanelExtender.IPaneIndicatorFactory.CreatePaneIndicator
            Return Nothing
        End Function

        Public Function CreatePanelIndicator(style As DockStyle, theme As ThemeBase) As DockPanel.IPanelIndicator Implements DockPanelExtender.IPanelIndicatorFactory.CreatePanelIndicator
            Return Nothing
        End Function

        Private Class PlainDockWindow
            Inherits DockWindow

            Public Sub New(panel As DockPanel, state As DockState)
                MyBase.New(panel, state)
            End Sub
        End Class

        Private Class NoOutline
            Inherits DockOutlineBase

            ''' <summary>
            ''' Both overrides do nothing, so no outline of the drop position is drawn, unlike
            ''' DockPanelSuite's own outline, which shows where a dragged window would dock.
            ''' </summary>
            Protected Overrides Sub OnShow()
            End Sub

            Protected Overrides Sub OnClose()
            End Sub
        End Class

        ' Keeps empty bounds: the panel sizes it to its whole client area, and under Mono it would
        ' paint over the docked windows.
        Private Class NoAutoHideStrip
            Inherits AutoHideStripBase

            Public Sub New(panel As DockPanel)
                MyBase.New(panel)
            End Sub

            Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
                MyBase.SetBoundsCore(0, 0, 0, 0, specified)
            End Sub

            Protected Overrides Function MeasureHeight() As Integer
                Return 0
            End Function

            Protected Overrides Function GetTabBounds(tab As Tab) As Rectangle
                Return Rectangle.Empty
            End Function

            Protected Overrides Function HitTest(point As Point) As IDockContent
                Return Nothing
            End Function
        End Class

        ' The tool window's title bar: the active content's tab text.
        Private Class PlainCaption
            Inherits DockPaneCaptionBase

            Public Sub New(pane As DockPane)
                MyBase.New(pane)
            End Sub

            Protected Overrides Function MeasureHeight() As Integer
                Return Font.Height + 6
            End Function

            Protected Overrides Sub OnRefreshChanges()
                Invalidate()
            End Sub

            ''' <summary>
            ''' Left empty, so pressing the caption never starts a pane drag, unlike
            ''' DockPaneCaptionBase, whose handler can begin one.
            ''' </summary>
            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, ClientRectangle)
                ' Only a filled bar and the caption text are drawn: there are no close or
                ' auto-hide buttons, unlike DockPanelSuite's own captions.
                TextRenderer.DrawText(e.Graphics, DockPane.CaptionText, Font, ClientRectangle, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Sub
        End Class

        ' One tab per content, left to right; a click activates it (DockPaneStripBase.OnMouseDown).
        Private Class PlainStrip
            Inherits DockPaneStripBase

            Public Sub New(pane As DockPane)
                MyBase.New(pane)
            End Sub

            Protected Overrides Function MeasureHeight() As Integer
                Return Font.Height + 8
            End Function

            Protected Overrides Sub OnRefreshChanges()
                Invalidate()
            End Sub

            Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            End Sub

            ''' <summary>
            ''' Left empty: tabs past the strip's width are never scrolled into view, and the strip
            ''' has no overflow list or close buttons as DockPanelSuite's own strips have.
            ''' </summary>
            Protected Overrides Sub EnsureTabVisible(content As IDockContent)
            End Sub

            Public Overrides Function GetOutline(index As Integer) As GraphicsPath
                ' An empty path, so no tab outline is shown, where DockPanelSuite's strips return
                ' the tab's shape.
                Return New GraphicsPath()
            End Function

            Protected Overrides Function GetTabBounds(tab As Tab) As Rectangle
                Dim x As Integer = 0
                For Each t As Tab In Tabs
                    Dim w As Integer = TextRenderer.MeasureText(t.Content.DockHandler.TabText, Font).Width + 12
                    If t.Content Is tab.Content Then Return New Rectangle(x, 0, w, Height)
                    x += w
                Next
                Return Rectangle.Empty
            End Function

            Protected Overrides Function HitTest(point As Point) As Integer
                For i As Integer = 0 To Tabs.Count - 1
                    If GetTabBounds(Tabs(i)).Contains(point) Then Return i
                Next
                Return -1
            End Function

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                e.Graphics.Clear(SystemColors.Control)
                For Each t As Tab In Tabs
                    Dim r As Rectangle = GetTabBounds(t)
                    If t.Content Is DockPane.ActiveContent Then e.Graphics.FillRectangle(SystemBrushes.Window, r)
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                    TextRenderer.DrawText(e.Graphics, t.Content.DockHandler.TabText, Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Next
            End Sub
        End Class

    End Class

End Namespace
