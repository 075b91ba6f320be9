' Stand-in for DevComponents.DotNetBar (ribbon, buttons, side bar, style manager), written from
' the program's calls in Frm_main and Frm_company: plain Windows Forms controls that show the items
' and raise their Click events.
Namespace DevComponents.DotNetBar

    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
    End Enum

    ''' <summary>Sets the colour style of every ribbon.</summary>
    Public Class StyleManager
        Inherits Component

        Private Shared mStyle As eStyle = eStyle.Office2007Blue
        Friend Shared Event StyleChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ManagerStyle As eStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As eStyle)
                mStyle = value
                ' Only RibbonControl listens for this event, and only its BackColor changes,
                ' whereas DotNetBar's StyleManager restyles the DotNetBar controls on its forms,
                ' including buttons and the side bar.
                RaiseEvent StyleChanged(Nothing, EventArgs.Empty)
            End Set
        End Property

        Friend Shared ReadOnly Property Current As eStyle
            Get
                Return mStyle
            End Get
        End Property

        Friend Shared Function StyleColor(ByVal style As eStyle) As Color
            Select Case style
                Case eStyle.Office2007Black
                    Return Color.DarkGray
                Case eStyle.Office2007Silver
                    Return Color.Gainsboro
                Case Else
                    Return Color.LightSteelBlue
            End Select
        End Function
    End Class

    ''' <summary>
    ''' A button. One with sub-items and no Click handler of its own drops down a menu of them.
    ''' </summary>
    Public Class ButtonX
        Inherits Button

        Private mClick As EventHandler
        Private mMenu As ContextMenuStrip

        Public ReadOnly Property SubItems As New SubItemsCollection

        Public Sub New()
            AutoSize = True
            MinimumSize = New Size(90, 64)
        End Sub

        Public Shadows Custom Event Click As EventHandler
            AddHandler(ByVal value As EventHandler)
                mClick = CType([Delegate].Combine(mClick, value), EventHandler)
            End AddHandler
            RemoveHandler(ByVal value As EventHandler)
                mClick = CType([Delegate].Remove(mClick, value), EventHandler)
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As EventArgs)
                If mClick IsNot Nothing Then mClick.Invoke(sender, e)
            End RaiseEvent
        End Event

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If mClick Is Nothing AndAlso SubItems.Count > 0 Then
                If mMenu Is Nothing Then mMenu = New ContextMenuStrip
                mMenu.Items.Clear()
                BaseItem.FillMenu(mMenu.Items, SubItems)
                mMenu.Show(Me, New Point(0, Height))
            Else
                RaiseEvent Click(Me, e)
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The page of a ribbon tab: lays its buttons out in a row.</summary>
    Public Class RibbonPanel
        Inherits FlowLayoutPanel

        Public Sub New()
            Dock = DockStyle.Fill
            Padding = New Padding(3)
        End Sub
    End Class

    ''' <summary>
    ''' The ribbon: a strip with the quick-access items and one button a tab, above the pages
    ''' (the RibbonPanels in Controls). Every page stays visible; the selected one is in front.
    ''' </summary>
    Public Class RibbonControl
        Inherits Control

        Private ReadOnly mStrip As New ToolStrip
        Private mColorTable As Rendering.eOffice2007ColorScheme = Rendering.eOffice2007ColorScheme.Blue

        Public ReadOnly Property Items As New SubItemsCollection
        Public ReadOnly Property QuickToolbarItems As New SubItemsCollection

        Public Sub New()
            Dock = DockStyle.Top
            Height = 110
            mStrip.GripStyle = ToolStripGripStyle.Hidden
            Controls.Add(mStrip)
            AddHandler Items.Changed, AddressOf Rebuild
            AddHandler QuickToolbarItems.Changed, AddressOf Rebuild
            AddHandler StyleManager.StyleChanged, AddressOf ApplyStyle
            BackColor = StyleManager.StyleColor(StyleManager.Current)
        End Sub

        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme
            Get
                Return mColorTable
            End Get
            Set(ByVal value As Rendering.eOffice2007ColorScheme)
                ' Here the colour scheme only picks the ribbon's BackColor, while DotNetBar
                ' repaints the whole ribbon with the scheme's colour table; a later ManagerStyle
                ' change overwrites this BackColor.
                mColorTable = value
                Select Case value
                    Case Rendering.eOffice2007ColorScheme.Black
                        BackColor = StyleManager.StyleColor(eStyle.Office2007Black)
                    Case Rendering.eOffice2007ColorScheme.Silver
                        BackColor = StyleManager.StyleColor(eStyle.Office2007Silver)
                    Case Else
                        BackColor = StyleManager.StyleColor(eStyle.Office2007Blue)
                End Select
            End Set
        End Property

        Public Sub SelectFirstVisibleRibbonTab()
            For Each it As BaseItem In Items
                If it.Visible AndAlso TypeOf it Is RibbonTabItem Then
                    SelectTab(CType(it, RibbonTabItem))
                    Exit For
                End If
            Next
        End Sub

        Private Sub SelectTab(ByVal tab As RibbonTabItem)
            For Each it As BaseItem In Items
                If TypeOf it Is RibbonTabItem Then CType(it, RibbonTabItem).Checked = it Is tab
            Next
            If tab.Panel IsNot Nothing Then tab.Panel.BringToFront()
        End Sub

        Private Sub TabClick(ByVal sender As Object, ByVal e As EventArgs)
            SelectTab(CType(sender, RibbonTabItem))
        End Sub

        Private Sub Rebuild(ByVal sender As Object, ByVal e As EventArgs)
            mStrip.Items.Clear()
            For Each it As BaseItem In QuickToolbarItems
                mStrip.Items.Add(it.CreateView())
            Next
            If QuickToolbarItems.Count > 0 Then mStrip.Items.Add(New ToolStripSeparator)
            For Each it As BaseItem In Items
                mStrip.Items.Add(it.CreateView())
                RemoveHandler it.Click, AddressOf TabClick
                If TypeOf it Is RibbonTabItem Then AddHandler it.Click, AddressOf TabClick
            Next
        End Sub

        Private Sub ApplyStyle(ByVal sender As Object, ByVal e As EventArgs)
            BackColor = StyleManager.StyleColor(StyleManager.Current)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            RemoveHandler StyleManager.StyleChanged, AddressOf ApplyStyle
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The side bar: each group's title, then its buttons, top to bottom.</summary>
    Public Class ExplorerBar
        Inherits ToolStrip

        Public ReadOnly Property Groups As New SubItemsCollection

        Public Sub New()
            MyBase.New()
            Dock = DockStyle.Left
            AutoSize = False
            Width = 160
            GripStyle = ToolStripGripStyle.Hidden
            LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            AddHandler Groups.Changed, AddressOf Rebuild
        End Sub

        ''' <summary>
        ''' Each group becomes a bold label followed by its buttons, so groups cannot be collapsed
        ''' or expanded, unlike in DotNetBar's ExplorerBar.
        ''' </summary>
        Private Sub Rebuild(ByVal sender As Object, ByVal e As EventArgs)
            Items.Clear()
            For Each group As BaseItem In Groups
                Items.Add(group.CreateView())
                For Each it As BaseItem In group.SubItems
                    Items.Add(it.CreateView())
                Next
            Next
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Rendering

    Public Enum eOffice2007ColorScheme
        Blue
        Silver
        Black
    End Enum

End Namespace
