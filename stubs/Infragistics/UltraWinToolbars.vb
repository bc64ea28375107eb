' Stands in for Infragistics.Win.UltraWinToolbars, part of the commercial Infragistics UI suite,
' which can't be had here. The manager shows its popup menu tools as the form's menu bar (a
' MenuStrip), each menu holding its tools as menu items.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinToolbars

    ''' <summary>
    ''' Handles the ToolClick event of an UltraToolbarsManager.
    ''' </summary>
    Public Delegate Sub ToolClickEventHandler(ByVal sender As Object, ByVal e As ToolClickEventArgs)

    ''' <summary>
    ''' Holds the tools and shows its popup menu tools, in the order added, as the menu bar of the
    ''' container it docks within.
    ''' </summary>
    Public Class UltraToolbarsManager
        Inherits Component

        Private ReadOnly _menuStrip As New MenuStrip
        Private ReadOnly _tools As ToolsCollection
        Private _dockWithinContainer As Control

        ''' <summary>
        ''' Raised when the user clicks a tool, and when a state button tool's Checked changes.
        ''' </summary>
        Public Event ToolClick As ToolClickEventHandler

        ''' <summary>
        ''' Creates the manager in the form's component container.
        ''' </summary>
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            _tools = New ToolsCollection(AddressOf RootToolAdded)
        End Sub

        ''' <summary>
        ''' Every tool by key. Adding a popup menu tool also adds the tools under it.
        ''' </summary>
        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        ''' <summary>
        ''' The form whose menu bar shows the popup menu tools. Set it after the other docked
        ''' controls are added, so the menu bar takes the top edge.
        ''' </summary>
        Public Property DockWithinContainer() As Control
            Get
                Return _dockWithinContainer
            End Get
            Set(ByVal value As Control)
                _dockWithinContainer = value
                value.Controls.Add(_menuStrip)
                If TypeOf value Is Form Then DirectCast(value, Form).MainMenuStrip = _menuStrip
            End Set
        End Property

        ''' <summary>
        ''' Takes a tool added to Tools: a popup menu tool goes onto the menu bar, with its tools.
        ''' </summary>
        Private Sub RootToolAdded(ByVal tool As ToolBase)
            tool.Manager = Me
            If TypeOf tool Is PopupMenuTool Then
                _menuStrip.Items.Add(tool.MenuItem)
                For Each child As ToolBase In DirectCast(tool, PopupMenuTool).Tools
                    _tools.Add(child)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Raises ToolClick for a tool.
        ''' </summary>
        Friend Sub RaiseToolClick(ByVal tool As ToolBase)
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub
    End Class

    ''' <summary>
    ''' Tools by key, in the order added.
    ''' </summary>
    Public Class ToolsCollection
        Inherits KeyedCollection(Of String, ToolBase)

        Private ReadOnly _toolAdded As Action(Of ToolBase)

        ''' <summary>
        ''' Creates the collection; toolAdded runs for each tool added.
        ''' </summary>
        Friend Sub New(ByVal toolAdded As Action(Of ToolBase))
            _toolAdded = toolAdded
        End Sub

        ''' <summary>
        ''' Adds the tools in order.
        ''' </summary>
        Public Sub AddRange(ByVal tools As ToolBase())
            For Each tool As ToolBase In tools
                Add(tool)
            Next
        End Sub

        ''' <summary>
        ''' A tool is found by its key.
        ''' </summary>
        Protected Overrides Function GetKeyForItem(ByVal item As ToolBase) As String
            Return item.Key
        End Function

        ''' <summary>
        ''' Adds a tool and hands it to the owner.
        ''' </summary>
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ToolBase)
            MyBase.InsertItem(index, item)
            _toolAdded(item)
        End Sub
    End Class

    ''' <summary>
    ''' A tool, shown as a menu item named after its key.
    ''' </summary>
    Public MustInherit Class ToolBase
        Private ReadOnly _key As String
        Private ReadOnly _menuItem As New ToolStripMenuItem
        Private ReadOnly _sharedProps As SharedProps
        Private _manager As UltraToolbarsManager

        ''' <summary>
        ''' Creates the tool and its menu item.
        ''' </summary>
        Protected Sub New(ByVal key As String)
            _key = key
            _menuItem.Name = key
            _sharedProps = New SharedProps(_menuItem)
            AddHandler _menuItem.Click, Sub() OnClick()
        End Sub

        ''' <summary>
        ''' The name the tool is found by.
        ''' </summary>
        Public ReadOnly Property Key() As String
            Get
                Return _key
            End Get
        End Property

        ''' <summary>
        ''' The caption and enabled state shown on the menu item.
        ''' </summary>
        Public ReadOnly Property SharedProps() As SharedProps
            Get
                Return _sharedProps
            End Get
        End Property

        ''' <summary>
        ''' The menu item that shows the tool.
        ''' </summary>
        Friend ReadOnly Property MenuItem() As ToolStripMenuItem
            Get
                Return _menuItem
            End Get
        End Property

        ''' <summary>
        ''' The manager whose ToolClick the tool raises.
        ''' </summary>
        Friend Property Manager() As UltraToolbarsManager
            Get
                Return _manager
            End Get
            Set(ByVal value As UltraToolbarsManager)
                _manager = value
            End Set
        End Property

        ''' <summary>
        ''' Runs when the user clicks the menu item; raises the manager's ToolClick.
        ''' </summary>
        Protected Overridable Sub OnClick()
            RaiseToolClick()
        End Sub

        ''' <summary>
        ''' Raises the manager's ToolClick for this tool.
        ''' </summary>
        Protected Sub RaiseToolClick()
            If _manager IsNot Nothing Then _manager.RaiseToolClick(Me)
        End Sub
    End Class

    ''' <summary>
    ''' The properties a tool shows: its menu item's text and whether it can be clicked.
    ''' </summary>
    Public Class SharedProps
        Private ReadOnly _menuItem As ToolStripMenuItem

        ''' <summary>
        ''' Shows the properties on the menu item.
        ''' </summary>
        Friend Sub New(ByVal menuItem As ToolStripMenuItem)
            _menuItem = menuItem
        End Sub

        ''' <summary>
        ''' The menu item's text.
        ''' </summary>
        Public Property Caption() As String
            Get
                Return _menuItem.Text
            End Get
            Set(ByVal value As String)
                _menuItem.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Whether the menu item can be clicked.
        ''' </summary>
        Public Property Enabled() As Boolean
            Get
                Return _menuItem.Enabled
            End Get
            Set(ByVal value As Boolean)
                _menuItem.Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A tool that is clicked.
    ''' </summary>
    Public Class ButtonTool
        Inherits ToolBase

        ''' <summary>
        ''' Creates the tool with its key.
        ''' </summary>
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    ''' <summary>
    ''' A tool that is checked or unchecked, shown as a ticked menu item.
    ''' </summary>
    Public Class StateButtonTool
        Inherits ToolBase

        ''' <summary>
        ''' Creates the tool with its key.
        ''' </summary>
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        ''' <summary>
        ''' Every change raises ToolClick, whether made in code or by a click; a click flips it
        ''' first.
        ''' </summary>
        Public Property Checked() As Boolean
            Get
                Return MenuItem.Checked
            End Get
            Set(ByVal value As Boolean)
                If value = MenuItem.Checked Then Exit Property
                MenuItem.Checked = value
                RaiseToolClick()
            End Set
        End Property

        ''' <summary>
        ''' A click flips Checked, which raises ToolClick.
        ''' </summary>
        Protected Overrides Sub OnClick()
            Checked = Not Checked
        End Sub
    End Class

    ''' <summary>
    ''' A menu: its tools are the items of its drop-down.
    ''' </summary>
    Public Class PopupMenuTool
        Inherits ToolBase

        Private ReadOnly _tools As ToolsCollection

        ''' <summary>
        ''' Creates the tool with its key.
        ''' </summary>
        Public Sub New(ByVal key As String)
            MyBase.New(key)
            _tools = New ToolsCollection(Sub(tool) MenuItem.DropDownItems.Add(tool.MenuItem))
        End Sub

        ''' <summary>
        ''' The tools in the menu, in order.
        ''' </summary>
        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return _tools
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data of ToolClick: the tool clicked.
    ''' </summary>
    Public Class ToolClickEventArgs
        Inherits EventArgs

        Private ReadOnly _tool As ToolBase

        ''' <summary>
        ''' Creates the event data for a tool.
        ''' </summary>
        Public Sub New(ByVal tool As ToolBase)
            _tool = tool
        End Sub

        ''' <summary>
        ''' The tool clicked.
        ''' </summary>
        Public ReadOnly Property Tool() As ToolBase
            Get
                Return _tool
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The designer's toolbar dock areas; the menu bar here docks itself, so they hold nothing.
    ''' </summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
    End Class

End Namespace
