' Stand-in for the Janus UI controls (a commercial library that can't be had): tabs whose tabs can
' be hidden, and context menus of commands that report the chosen command through their command
' manager, on System.Windows.Forms.
Imports Janus.Windows.Common

Namespace Janus.Windows.UI

    ''' <summary>
    ''' UITab keeps a ToolStrip with one ToolStripButton per page. Adding a page to TabPages runs
    ''' AddPage through the collection's InsertItem, which docks the page, adds its button and
    ''' selects the first page added. ShowPage then keeps the visible page and the checked button in
    ''' step with the one selected page. UIContextMenu rebuilds its ContextMenuStrip on every Show
    ''' and looks each command up by Key in the manager. The Click of an item without sub-commands
    ''' passes UICommandManager.OnCommandClick the manager's command of that key, or the menu's own
    ''' command when the manager has none.
    ''' </summary>
    Public Enum Appearance
        Normal
        Flat
        FlatBorderless
    End Enum

    Public Enum BackgroundGradientMode
        [Default]
        Horizontal
        Vertical
    End Enum

    Public Enum BorderStyle
        [Default]
        None
        Flat
    End Enum

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum Office2007ColorScheme
        [Default]
        Custom
    End Enum

    Public Enum TriState
        Empty
        [True]
        [False]
    End Enum

    Public Enum VisualStyle
        Standard
        Office2003
        Office2007
        Office2010
    End Enum

End Namespace

Namespace Janus.Windows.UI.Dock

    Public Enum PanelVisualStyle
        Standard
        Office2003
        Office2007
    End Enum

End Namespace

Namespace Janus.Windows.UI.Tab

    Public Enum TabStripAlignment
        Top
        Bottom
    End Enum

    Public Enum TabVisualStyle
        Standard
        Office2003
        Office2007
    End Enum

    Public Class TabEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As UITabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As UITabPage
    End Class

    Public Delegate Sub TabEventHandler(ByVal sender As Object, ByVal e As TabEventArgs)

    ''' <summary>The pages of a UITab; adding one puts it on the tab.</summary>
    Public Class UITabPageCollection
        Inherits ItemCollection(Of UITabPage)
        Private ReadOnly tab As UITab

        Friend Sub New(ByVal tab As UITab)
            Me.tab = tab
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UITabPage)
            MyBase.InsertItem(index, item)
            tab.AddPage(item)
        End Sub
    End Class

    ''' <summary>
    ''' Tabs in a strip above (or below) the page area; only the selected page is shown. Page numbers
    ''' (TabPages(i), SelectedIndex, Index) count hidden tabs too. Selecting another page raises
    ''' SelectedTabChanged.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class UITab
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private sel As UITabPage
        Private align As TabStripAlignment

        Public Event SelectedTabChanged As TabEventHandler

        Public Sub New()
            TabPages = New UITabPageCollection(Me)
            strip.Font = Font
            Controls.Add(strip)
        End Sub

        Public ReadOnly Property TabPages As UITabPageCollection

        Friend Sub AddPage(ByVal page As UITabPage)
            page.Tab = Me
            page.Dock = DockStyle.Fill
            page.Visible = False
            Controls.Add(page)
            page.BringToFront()
            strip.Items.Add(page.Button)
            strip.PerformLayout()
            If sel Is Nothing Then
                sel = page
                ShowPage(page)
            End If
        End Sub

        Private Sub ShowPage(ByVal page As UITabPage)
            For Each p As UITabPage In TabPages
                p.Visible = p Is page
                p.Button.Checked = p Is page
            Next
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            strip.Font = Font
        End Sub

        ''' <summary>Mono's ToolStrip lays its buttons out again only when asked.</summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            strip.PerformLayout()
        End Sub

        Public Property SelectedTab As UITabPage
            Get
                Return sel
            End Get
            Set(ByVal value As UITabPage)
                If value Is sel Then Exit Property
                sel = value
                ShowPage(value)
                RaiseEvent SelectedTabChanged(Me, New TabEventArgs(value))
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return If(sel Is Nothing, -1, sel.Index)
            End Get
            Set(ByVal value As Integer)
                SelectedTab = TabPages(value)
            End Set
        End Property

        Public Property TabStripAlignment As TabStripAlignment
            Get
                Return align
            End Get
            Set(ByVal value As TabStripAlignment)
                align = value
                strip.Dock = If(value = TabStripAlignment.Bottom, DockStyle.Bottom, DockStyle.Top)
            End Set
        End Property

        ' Settings that only style.
        Public Property FocusOnClick As Boolean
        Public ReadOnly Property TabStripFormatStyle As New FormatStyle
        Public ReadOnly Property TabsStateStyles As New StateStyles
        Public Property VisualStyle As TabVisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A page of a UITab. TabVisible False hides its tab (another page is selected if it
    ''' was the selected one).</summary>
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class UITabPage
        Inherits Panel

        Friend Tab As UITab
        Friend ReadOnly Button As New ToolStripButton
        Private shown As Boolean = True

        Public Sub New()
            AddHandler Button.Click, Sub() Selected = True
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return If(Tab Is Nothing, -1, Tab.TabPages.IndexOf(Me))
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Tab IsNot Nothing AndAlso Tab.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value Then Tab.SelectedTab = Me
            End Set
        End Property

        Public Property TabVisible As Boolean
            Get
                Return shown
            End Get
            Set(ByVal value As Boolean)
                shown = value
                Button.Available = value
                If Tab IsNot Nothing Then Tab.PerformLayout()
                If Not value AndAlso Selected Then
                    For Each p As UITabPage In Tab.TabPages
                        If p.TabVisible Then p.Selected = True : Exit For
                    Next
                End If
            End Set
        End Property

        Public Property ImageIndex As Integer = -1

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Button.Text = Text
        End Sub
    End Class

End Namespace

Namespace Janus.Windows.UI.CommandBars

    ''' <summary>A menu command. Commands in context menus name by Key a command of the manager,
    ''' whose Text and sub-commands they show when they have none of their own.</summary>
    Public Class UICommand
        Inherits System.ComponentModel.Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key As String = ""
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property FloatingBar As Object
    End Class

    Public Class UICommandCollection
        Inherits ItemCollection(Of UICommand)

        ''' <summary>The first command of this key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UICommand
            Get
                For Each c As UICommand In Me
                    If c.Key = key Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class CommandEventArgs
        Inherits EventArgs

        Public Sub New(ByVal command As UICommand)
            Me.Command = command
        End Sub

        Public ReadOnly Property Command As UICommand
    End Class

    Public Delegate Sub CommandEventHandler(ByVal sender As Object, ByVal e As CommandEventArgs)

    ''' <summary>Holds the commands and menus of a form; a command chosen in any of its context menus
    ''' raises CommandClick with that command (the manager's command of that key).</summary>
    Public Class UICommandManager
        Inherits System.ComponentModel.Component
        Implements ISupportInitialize

        Public Event CommandClick As CommandEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Commands As New UICommandCollection
        Public ReadOnly Property ContextMenus As New ItemCollection(Of UIContextMenu)
        Public Property ContainerControl As ContainerControl
        Public Property Id As Guid
        Public Property TopRebar As UIRebar
        Public Property BottomRebar As UIRebar
        Public Property LeftRebar As UIRebar
        Public Property RightRebar As UIRebar

        Friend Sub OnCommandClick(ByVal command As UICommand)
            RaiseEvent CommandClick(Me, New CommandEventArgs(command))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A context menu of commands. Show raises Popup, then shows the commands (with their
    ''' sub-commands as sub-menus).</summary>
    Public Class UIContextMenu
        Inherits System.ComponentModel.Component
        Implements ISupportInitialize

        Private menu As ContextMenuStrip

        Public Event Popup As EventHandler

        Public Property CommandManager As UICommandManager
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property Key As String = ""
        Public Property UseThemes As InheritableBoolean
        Public Property VisualStyle As VisualStyle

        Public Sub Show(ByVal control As Control, ByVal position As Point)
            RaiseEvent Popup(Me, EventArgs.Empty)
            If menu Is Nothing Then menu = New ContextMenuStrip()
            menu.Font = control.Font
            menu.Items.Clear()
            AddItems(menu.Items, Commands)
            menu.Show(control, position)
        End Sub

        Private Sub AddItems(ByVal items As ToolStripItemCollection, ByVal cmds As UICommandCollection)
            For Each c As UICommand In cmds
                Dim main As UICommand = If(CommandManager Is Nothing, Nothing, CommandManager.Commands(c.Key))
                If main Is Nothing Then main = c
                Dim item As New ToolStripMenuItem(If(c.Text <> "", c.Text, If(main.Text <> "", main.Text, c.Key)))
                Dim subs As UICommandCollection = If(c.Commands.Count > 0, c.Commands, main.Commands)
                If subs.Count > 0 Then
                    AddItems(item.DropDownItems, subs)
                Else
                    AddHandler item.Click, Sub() CommandManager.OnCommandClick(main)
                End If
                items.Add(item)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A bar area of the command manager; this stand-in shows no bars in it.</summary>
    Public Class UIRebar
        Inherits Panel
        Implements ISupportInitialize

        Public Property CommandManager As UICommandManager

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
