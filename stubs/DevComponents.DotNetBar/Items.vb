' Stand-in for DevComponents.DotNetBar (not served by any registry): the items of a bar or a
' context menu, each shown through a Windows Forms ToolStripItem.
Namespace DevComponents.DotNetBar
    Public Enum eDotNetBarStyle
        Office2007
    End Enum

    Public Enum eShortcut
        None
    End Enum

    Public Class BaseItem
        Friend ReadOnly View As ToolStripItem
        Public Event Click As EventHandler

        Protected Sub New(ByVal View As ToolStripItem)
            Me.View = View
            AddHandler View.Click, AddressOf ViewClick
        End Sub

        Private Sub ViewClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Public Property Name() As String
            Get
                Return View.Name
            End Get
            Set(ByVal value As String)
                View.Name = value
            End Set
        End Property

        Public Property Text() As String
            Get
                Return View.Text
            End Get
            Set(ByVal value As String)
                View.Text = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return View.Enabled
            End Get
            Set(ByVal value As Boolean)
                View.Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Items held in order; each one's view is added to the ToolStrip items that show them.
    ''' </summary>
    Public Class SubItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseItem)
        Private ReadOnly Shown As ToolStripItemCollection

        Friend Sub New(ByVal Shown As ToolStripItemCollection)
            Me.Shown = Shown
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            Shown.Insert(index, item.View)
        End Sub

        Public Sub AddRange(ByVal items As BaseItem())
            For Each Item As BaseItem In items
                Add(Item)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A button; its sub-items drop down from it in a bar, or pop up as its context menu.
    ''' </summary>
    Public Class ButtonItem
        Inherits BaseItem
        Private ItemIcon As Icon
        Public AutoExpandOnClick As Boolean
        Public KeyTips As String
        Public ReadOnly Shortcuts As New List(Of eShortcut)
        Public ReadOnly SubItems As SubItemsCollection
        Friend ReadOnly Menu As New ContextMenuStrip

        Public Sub New()
            MyBase.New(New ToolStripMenuItem)
            CType(View, ToolStripMenuItem).DropDown = Menu
            SubItems = New SubItemsCollection(Menu.Items)
        End Sub

        Public Property Icon() As Icon
            Get
                Return ItemIcon
            End Get
            Set(ByVal value As Icon)
                ItemIcon = value
                If value IsNot Nothing Then View.Image = value.ToBitmap()
            End Set
        End Property
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripLabel)
        End Sub
    End Class
End Namespace
