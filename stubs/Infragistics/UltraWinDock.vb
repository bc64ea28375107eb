' Stands in for Infragistics.Win.UltraWinDock, part of the commercial Infragistics UI suite, which
' can't be had here. Each dock area is a panel docked at an edge of the host form, beside a
' splitter; its panes are stacked with splitters or shown as tabs, each under a caption bar with
' a close button. The layout is saved as text lines of its own format.
Imports System.ComponentModel
Imports System.IO

Namespace Infragistics.Win.UltraWinDock

    ''' <summary>
    ''' The edge a dock area is docked at (the values match DockStyle).
    ''' </summary>
    Public Enum DockedLocation
        DockedTop = 1
        DockedBottom = 2
        DockedLeft = 3
        DockedRight = 4
    End Enum

    ''' <summary>
    ''' How a dock area shows its panes: one above the other, side by side, or as tabs.
    ''' </summary>
    Public Enum ChildPaneStyle
        HorizontalSplit
        VerticalSplit
        TabGroup
    End Enum

    ''' <summary>
    ''' The buttons of a pane's caption bar.
    ''' </summary>
    Public Enum PaneButton
        Close
    End Enum

    ''' <summary>
    ''' Handles the AfterPaneButtonClick event of an UltraDockManager.
    ''' </summary>
    Public Delegate Sub PaneButtonEventHandler(ByVal sender As Object, ByVal e As PaneButtonEventArgs)

    ''' <summary>
    ''' Docks its areas at the edges of the host control and keeps their panes.
    ''' </summary>
    Public Class UltraDockManager
        Inherits Component

        Private ReadOnly _dockAreas As New List(Of DockAreaPane)
        Private _hostControl As Control

        ''' <summary>
        ''' Raised after a pane's caption button did its work (the close button closed the pane).
        ''' </summary>
        Public Event AfterPaneButtonClick As PaneButtonEventHandler

        ''' <summary>
        ''' Creates the manager in the form's component container.
        ''' </summary>
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' The dock areas; the first is docked outermost.
        ''' </summary>
        Public ReadOnly Property DockAreas() As List(Of DockAreaPane)
            Get
                Return _dockAreas
            End Get
        End Property

        ''' <summary>
        ''' The form the areas dock in. Set it after the areas are added and after the control
        ''' that fills the form.
        ''' </summary>
        Public Property HostControl() As Control
            Get
                Return _hostControl
            End Get
            Set(ByVal value As Control)
                _hostControl = value
                For index As Integer = _dockAreas.Count - 1 To 0 Step -1
                    _dockAreas(index).AddTo(value)
                    For Each pane As DockableControlPane In _dockAreas(index).Panes
                        pane.Manager = Me
                    Next
                Next
                Arrange()
            End Set
        End Property

        ''' <summary>
        ''' The pane that shows the control, or Nothing.
        ''' </summary>
        Public Function PaneFromControl(ByVal control As Control) As DockableControlPane
            For Each area As DockAreaPane In _dockAreas
                For Each pane As DockableControlPane In area.Panes
                    If pane.Control Is control Then Return pane
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes the layout to a new file.
        ''' </summary>
        Public Sub SaveAsBinary(ByVal fileName As String)
            Using stream As New FileStream(fileName, FileMode.Create)
                SaveAsBinary(stream)
            End Using
        End Sub

        ''' <summary>
        ''' Writes one line per area (edge, style, size) followed by one line per pane (key,
        ''' closed, size), in order. The stream is left open.
        ''' </summary>
        Public Sub SaveAsBinary(ByVal stream As Stream)
            ReadSizes()
            Dim writer As New StreamWriter(stream)
            writer.WriteLine("DalvoRix window layout")
            For Each area As DockAreaPane In _dockAreas
                writer.WriteLine(String.Join(" ", "area", area.DockedLocation, area.ChildPaneStyle, area.Size.Width, area.Size.Height))
                For Each pane As DockableControlPane In area.Panes
                    writer.WriteLine(String.Join(" ", "pane", pane.Key, pane.Closed, pane.Size.Width, pane.Size.Height))
                Next
            Next
            writer.Flush()
        End Sub

        ''' <summary>
        ''' Reads the layout from a file.
        ''' </summary>
        Public Sub LoadFromBinary(ByVal fileName As String)
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                LoadFromBinary(stream)
            End Using
        End Sub

        ''' <summary>
        ''' Reads a layout written by SaveAsBinary; it is applied only once all of it was read. The
        ''' stream is left open.
        ''' </summary>
        Public Sub LoadFromBinary(ByVal stream As Stream)
            Dim panes As New Dictionary(Of String, DockableControlPane)
            For Each area As DockAreaPane In _dockAreas
                For Each pane As DockableControlPane In area.Panes
                    panes.Add(pane.Key, pane)
                Next
            Next
            Dim entries As New List(Of Object())
            Dim reader As New StreamReader(stream)
            reader.ReadLine()
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                Dim parts As String() = line.Split(" "c)
                Dim size As New Size(Integer.Parse(parts(3)), Integer.Parse(parts(4)))
                If parts(0) = "area" Then
                    entries.Add(New Object() {[Enum].Parse(GetType(DockedLocation), parts(1)), [Enum].Parse(GetType(ChildPaneStyle), parts(2)), size})
                Else
                    entries.Add(New Object() {panes(parts(1)), Boolean.Parse(parts(2)), size})
                End If
                line = reader.ReadLine()
            Loop

            Dim areaIndex As Integer = -1
            For Each entry As Object() In entries
                If TypeOf entry(0) Is DockedLocation Then
                    areaIndex += 1
                    _dockAreas(areaIndex).DockedLocation = entry(0)
                    _dockAreas(areaIndex).ChildPaneStyle = entry(1)
                    _dockAreas(areaIndex).Size = entry(2)
                    _dockAreas(areaIndex).Panes.Clear()
                Else
                    Dim pane As DockableControlPane = entry(0)
                    pane.Closed = entry(1)
                    pane.Size = entry(2)
                    _dockAreas(areaIndex).Panes.Add(pane)
                End If
            Next
            Arrange()
        End Sub

        ''' <summary>
        ''' Takes the sizes the user gave areas and panes (with the splitters) into the layout.
        ''' </summary>
        Friend Sub ReadSizes()
            If _hostControl Is Nothing Then Exit Sub
            For Each area As DockAreaPane In _dockAreas
                area.ReadSizes()
            Next
        End Sub

        ''' <summary>
        ''' Shows every area's open panes as its layout says.
        ''' </summary>
        Friend Sub Arrange()
            If _hostControl Is Nothing Then Exit Sub
            _hostControl.SuspendLayout()
            For Each area As DockAreaPane In _dockAreas
                area.Arrange()
            Next
            _hostControl.ResumeLayout()
        End Sub

        ''' <summary>
        ''' Raises AfterPaneButtonClick.
        ''' </summary>
        Friend Sub RaiseAfterPaneButtonClick(ByVal pane As DockablePaneBase, ByVal button As PaneButton)
            RaiseEvent AfterPaneButtonClick(Me, New PaneButtonEventArgs(pane, button))
        End Sub

        ''' <summary>
        ''' Disposes the panes' windows, which closed panes keep outside the form.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each area As DockAreaPane In _dockAreas
                    For Each pane As DockableControlPane In area.Panes
                        pane.Window.Dispose()
                    Next
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' An area docked at an edge of the host, holding panes.
    ''' </summary>
    Public Class DockAreaPane
        Private ReadOnly _panes As New List(Of DockableControlPane)
        Private ReadOnly _window As New WindowDockingArea
        Private ReadOnly _splitter As New Splitter
        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private _dockedLocation As DockedLocation
        Private _childPaneStyle As ChildPaneStyle
        Private _size As Size

        ''' <summary>
        ''' Creates an area docked at the edge.
        ''' </summary>
        Public Sub New(ByVal dockedLocation As DockedLocation)
            _dockedLocation = dockedLocation
        End Sub

        ''' <summary>
        ''' The panes in order: first at the top or left, or the first tab.
        ''' </summary>
        Public ReadOnly Property Panes() As List(Of DockableControlPane)
            Get
                Return _panes
            End Get
        End Property

        ''' <summary>
        ''' The edge the area is docked at.
        ''' </summary>
        Public Property DockedLocation() As DockedLocation
            Get
                Return _dockedLocation
            End Get
            Set(ByVal value As DockedLocation)
                _dockedLocation = value
            End Set
        End Property

        ''' <summary>
        ''' How the area shows its panes.
        ''' </summary>
        Public Property ChildPaneStyle() As ChildPaneStyle
            Get
                Return _childPaneStyle
            End Get
            Set(ByVal value As ChildPaneStyle)
                _childPaneStyle = value
            End Set
        End Property

        ''' <summary>
        ''' The width of an area at the left or right, the height of one at the top or bottom.
        ''' </summary>
        Public Property Size() As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                _size = value
            End Set
        End Property

        ''' <summary>
        ''' Adds the area and its splitter to the host.
        ''' </summary>
        Friend Sub AddTo(ByVal host As Control)
            host.Controls.Add(_splitter)
            host.Controls.Add(_window)
        End Sub

        ''' <summary>
        ''' Takes the sizes of the area and its panes from their windows.
        ''' </summary>
        Friend Sub ReadSizes()
            _size = _window.Size
            For Each pane As DockableControlPane In _panes
                pane.ReadSize()
            Next
        End Sub

        ''' <summary>
        ''' Docks the area with its splitter at its edge, hidden when no pane is open, and puts
        ''' the open panes in it: as tabs, or docked one after another with the last filling.
        ''' </summary>
        Friend Sub Arrange()
            Dim open As List(Of DockableControlPane) = _panes.FindAll(Function(pane) pane.Closed = False)
            _window.Dock = CType(_dockedLocation, DockStyle)
            _splitter.Dock = _window.Dock
            _window.Size = _size
            _window.Visible = open.Count > 0
            _splitter.Visible = open.Count > 0
            _window.Controls.Clear()
            Dim selectedTab As TabPage = _tabs.SelectedTab
            _tabs.TabPages.Clear()
            If _childPaneStyle = ChildPaneStyle.TabGroup Then
                For Each pane As DockableControlPane In open
                    _tabs.TabPages.Add(pane.TabPage)
                    pane.Place(pane.TabPage, DockStyle.Fill)
                Next
                If selectedTab IsNot Nothing AndAlso selectedTab.Parent Is _tabs Then _tabs.SelectedTab = selectedTab
                _window.Controls.Add(_tabs)
            Else
                For index As Integer = open.Count - 1 To 0 Step -1
                    If index = open.Count - 1 Then
                        open(index).Place(_window, DockStyle.Fill)
                    ElseIf _childPaneStyle = ChildPaneStyle.HorizontalSplit Then
                        open(index).Place(_window, DockStyle.Top)
                    Else
                        open(index).Place(_window, DockStyle.Left)
                    End If
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' A pane: a window with a caption that can be closed and shown again.
    ''' </summary>
    Public MustInherit Class DockablePaneBase
        Private ReadOnly _window As New DockableWindow
        Private ReadOnly _splitter As New Splitter
        Private ReadOnly _tabPage As New TabPage
        Private ReadOnly _key As String
        Private _text As String = ""
        Private _textTab As String = ""
        Private _closed As Boolean
        Private _size As Size
        Private _manager As UltraDockManager

        ''' <summary>
        ''' Creates the pane with its key and caption.
        ''' </summary>
        Protected Sub New(ByVal key As String, ByVal text As String)
            _key = key
            Me.Text = text
            AddHandler _window.CloseClick, AddressOf WindowCloseClick
        End Sub

        ''' <summary>
        ''' The name the pane is saved under.
        ''' </summary>
        Public ReadOnly Property Key() As String
            Get
                Return _key
            End Get
        End Property

        ''' <summary>
        ''' The caption; also the tab's text while TextTab is empty.
        ''' </summary>
        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                _window.Caption = value
                If _textTab = "" Then _tabPage.Text = value
            End Set
        End Property

        ''' <summary>
        ''' The text on the pane's tab.
        ''' </summary>
        Public Property TextTab() As String
            Get
                Return _textTab
            End Get
            Set(ByVal value As String)
                _textTab = value
                _tabPage.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Whether the pane is closed; the layout loader sets it.
        ''' </summary>
        Public Property Closed() As Boolean
            Get
                Return _closed
            End Get
            Friend Set(ByVal value As Boolean)
                _closed = value
            End Set
        End Property

        ''' <summary>
        ''' The height of a pane stacked one above the other, the width of one side by side.
        ''' </summary>
        Public Property Size() As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                _size = value
            End Set
        End Property

        ''' <summary>
        ''' Closes the pane; it keeps its place for Show.
        ''' </summary>
        Public Sub Close()
            ChangeClosed(True)
        End Sub

        ''' <summary>
        ''' Opens a closed pane again where it was.
        ''' </summary>
        Public Sub Show()
            ChangeClosed(False)
        End Sub

        ''' <summary>
        ''' The window that shows the pane.
        ''' </summary>
        Friend ReadOnly Property Window() As DockableWindow
            Get
                Return _window
            End Get
        End Property

        ''' <summary>
        ''' The tab page that holds the window in a tab group.
        ''' </summary>
        Friend ReadOnly Property TabPage() As TabPage
            Get
                Return _tabPage
            End Get
        End Property

        ''' <summary>
        ''' The manager that arranges the pane.
        ''' </summary>
        Friend Property Manager() As UltraDockManager
            Get
                Return _manager
            End Get
            Set(ByVal value As UltraDockManager)
                _manager = value
            End Set
        End Property

        ''' <summary>
        ''' Puts the window into the parent; docked at an edge, it keeps its size and gets a
        ''' splitter after it.
        ''' </summary>
        Friend Sub Place(ByVal parent As Control, ByVal dock As DockStyle)
            ' The size goes first: Mono's Dock setter takes the last size set without resizing the window.
            If dock <> DockStyle.Fill Then _window.Size = _size
            _window.Dock = dock
            If dock <> DockStyle.Fill Then
                _splitter.Dock = dock
                parent.Controls.Add(_splitter)
            End If
            parent.Controls.Add(_window)
        End Sub

        ''' <summary>
        ''' Takes the size of a window docked at an edge, which a splitter may have changed.
        ''' </summary>
        Friend Sub ReadSize()
            If _window.Parent IsNot Nothing AndAlso _window.Dock <> DockStyle.Fill Then _size = _window.Size
        End Sub

        ''' <summary>
        ''' Opens or closes the pane and arranges the areas again.
        ''' </summary>
        Private Sub ChangeClosed(ByVal closed As Boolean)
            _manager.ReadSizes()
            _closed = closed
            _manager.Arrange()
        End Sub

        ''' <summary>
        ''' The close button closes the pane, then raises AfterPaneButtonClick.
        ''' </summary>
        Private Sub WindowCloseClick(ByVal sender As Object, ByVal e As EventArgs)
            Close()
            _manager.RaiseAfterPaneButtonClick(Me, PaneButton.Close)
        End Sub
    End Class

    ''' <summary>
    ''' A pane that shows a control.
    ''' </summary>
    Public Class DockableControlPane
        Inherits DockablePaneBase

        Private ReadOnly _control As Control

        ''' <summary>
        ''' Creates the pane showing the control.
        ''' </summary>
        Public Sub New(ByVal key As String, ByVal text As String, ByVal control As Control)
            MyBase.New(key, text)
            _control = control
            Window.Host(control)
        End Sub

        ''' <summary>
        ''' The control the pane shows.
        ''' </summary>
        Public ReadOnly Property Control() As Control
            Get
                Return _control
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data of AfterPaneButtonClick: the pane and the button clicked.
    ''' </summary>
    Public Class PaneButtonEventArgs
        Inherits EventArgs

        Private ReadOnly _pane As DockablePaneBase
        Private ReadOnly _button As PaneButton

        ''' <summary>
        ''' Creates the event data.
        ''' </summary>
        Public Sub New(ByVal pane As DockablePaneBase, ByVal button As PaneButton)
            _pane = pane
            _button = button
        End Sub

        ''' <summary>
        ''' The pane whose button was clicked.
        ''' </summary>
        Public ReadOnly Property Pane() As DockablePaneBase
            Get
                Return _pane
            End Get
        End Property

        ''' <summary>
        ''' The button clicked.
        ''' </summary>
        Public ReadOnly Property Button() As PaneButton
            Get
                Return _button
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The panel a dock area shows at its edge.
    ''' </summary>
    Public Class WindowDockingArea
        Inherits Panel
    End Class

    ''' <summary>
    ''' Shows one pane: a caption bar with its text and a close button, above its control, whose
    ''' filling panel scrolls what does not fit in the window.
    ''' </summary>
    Public Class DockableWindow
        Inherits Panel

        Private ReadOnly _captionLabel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = SystemColors.ActiveCaptionText}
        Private ReadOnly _closeButton As New Button With {.Name = "CloseButton", .Dock = DockStyle.Right, .Width = 20, .Text = ChrW(&HD7), .FlatStyle = FlatStyle.Flat}
        Private ReadOnly _body As New Panel With {.Dock = DockStyle.Fill}

        ''' <summary>
        ''' Raised when the close button is clicked.
        ''' </summary>
        Friend Event CloseClick As EventHandler

        ''' <summary>
        ''' Creates the caption bar and the body.
        ''' </summary>
        Public Sub New()
            Dim captionBar As New Panel With {.Dock = DockStyle.Top, .Height = 20, .BackColor = SystemColors.ActiveCaption}
            captionBar.Controls.Add(_captionLabel)
            captionBar.Controls.Add(_closeButton)
            Controls.Add(_body)
            Controls.Add(captionBar)
            AddHandler _closeButton.Click, Sub() RaiseEvent CloseClick(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' The text of the caption bar.
        ''' </summary>
        Friend Property Caption() As String
            Get
                Return _captionLabel.Text
            End Get
            Set(ByVal value As String)
                _captionLabel.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Shows the control in the body, filling it; the panel that fills the control scrolls in
        ''' both directions, so it still wraps its content to the pane's width.
        ''' </summary>
        Friend Sub Host(ByVal control As Control)
            For Each child As Control In control.Controls
                If child.Dock = DockStyle.Fill AndAlso TypeOf child Is ScrollableControl Then DirectCast(child, ScrollableControl).AutoScroll = True
            Next
            control.Dock = DockStyle.Fill
            _body.Controls.Add(control)
        End Sub
    End Class

    ''' <summary>
    ''' The designer's area for panes slid out of an unpinned tab; panes here are never unpinned.
    ''' </summary>
    Public Class AutoHideControl
        Inherits Control
    End Class

    ''' <summary>
    ''' The designer's tab strip of unpinned panes at one edge; panes here are never unpinned.
    ''' </summary>
    Public Class UnpinnedTabArea
        Inherits Control
    End Class

End Namespace
