' Stand-in for DevComponents.DotNetBar (the ribbon items), written from the program's calls in
' Frm_main: items with Text, Image, Visible, Click and SubItems, shown by their host controls.
Namespace DevComponents.DotNetBar

    ''' <summary>A list of items that tells its owner when items are added.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal values() As BaseItem)
            For Each it As BaseItem In values
                Items.Add(it)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>An item of a ribbon, menu or side bar. It is drawn by the control that holds it.</summary>
    Public Class BaseItem
        Inherits Component

        Private mText As String = ""
        Private mVisible As Boolean = True
        Private mImage As Image

        Public Event Click As EventHandler
        Friend Event Changed As EventHandler

        Public Property Name As String = ""
        Public ReadOnly Property SubItems As New SubItemsCollection

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(ByVal value As Image)
                mImage = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A tool-strip entry that shows this item and clicks it.</summary>
        Friend Overridable Function CreateView() As ToolStripItem
            Return Bind(New ToolStripButton)
        End Function

        Friend Function Bind(ByVal view As ToolStripItem) As ToolStripItem
            view.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            UpdateView(view)
            AddHandler Changed, Sub() UpdateView(view)
            AddHandler view.Click, Sub() PerformClick()
            Return view
        End Function

        Friend Overridable Sub UpdateView(ByVal view As ToolStripItem)
            view.Text = Text
            view.Image = Image
            view.Available = Visible
        End Sub

        ''' <summary>Menu entries for the visible sub-items; a container adds its own items, set off by a separator.</summary>
        Friend Shared Sub FillMenu(ByVal menu As ToolStripItemCollection, ByVal items As SubItemsCollection)
            For Each it As BaseItem In items
                If Not it.Visible Then Continue For
                If TypeOf it Is ItemContainer Then
                    If menu.Count > 0 Then menu.Add(New ToolStripSeparator)
                    FillMenu(menu, it.SubItems)
                Else
                    Dim entry As New ToolStripMenuItem(it.Text, it.Image)
                    Dim item As BaseItem = it
                    AddHandler entry.Click, Sub() item.PerformClick()
                    menu.Add(entry)
                End If
            Next
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    ''' <summary>Groups items inside a menu.</summary>
    Public Class ItemContainer
        Inherits BaseItem
    End Class

    ''' <summary>The ribbon's start button: drops down a menu of its sub-items.</summary>
    Public Class Office2007StartButton
        Inherits ButtonItem

        Friend Overrides Function CreateView() As ToolStripItem
            Dim view As New ToolStripDropDownButton
            AddHandler view.DropDownOpening, Sub()
                                                 view.DropDownItems.Clear()
                                                 FillMenu(view.DropDownItems, SubItems)
                                             End Sub
            ' Filled once now, so the menu has entries before it is first opened.
            FillMenu(view.DropDownItems, SubItems)
            Return Bind(view)
        End Function
    End Class

    ''' <summary>A ribbon tab; Panel is the page shown when the tab is selected.</summary>
    Public Class RibbonTabItem
        Inherits BaseItem

        Private mChecked As Boolean

        Public Property Panel As RibbonPanel

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                mChecked = value
                OnChanged()
            End Set
        End Property

        Friend Overrides Sub UpdateView(ByVal view As ToolStripItem)
            MyBase.UpdateView(view)
            CType(view, ToolStripButton).Checked = Checked
        End Sub
    End Class

    ''' <summary>A titled group of the side bar; its sub-items are the group's buttons.</summary>
    Public Class ExplorerBarGroupItem
        Inherits BaseItem

        Friend Overrides Function CreateView() As ToolStripItem
            Dim view As ToolStripItem = Bind(New ToolStripLabel)
            view.Font = New Font(view.Font, FontStyle.Bold)
            Return view
        End Function
    End Class

End Namespace
