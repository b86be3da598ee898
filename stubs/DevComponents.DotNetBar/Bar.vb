' Stand-in for DevComponents.DotNetBar (not served by any registry): a bar that shows its items,
' and the hidden bar whose items pop up as the context menus of other controls.
Namespace DevComponents.DotNetBar
    Public Class Bar
        Inherits ToolStrip
        Implements System.ComponentModel.ISupportInitialize
        Public Style As eDotNetBarStyle
        Public Shadows ReadOnly Items As SubItemsCollection

        Public Sub New()
            MyBase.New()
            Items = New SubItemsCollection(MyBase.Items)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ContextMenuBar
        Inherits Bar

        Public Sub New()
            Visible = False
        End Sub

        ''' <summary>
        ''' A right-click on the control pops up the item's sub-items.
        ''' </summary>
        Public Sub SetContextMenuEx(ByVal control As Control, ByVal item As ButtonItem)
            control.ContextMenuStrip = item.Menu
        End Sub
    End Class

    Public Class Office2007Form
        Inherits Form
    End Class

    Public NotInheritable Class MessageBoxEx
        Public Shared Function Show(ByVal text As String, Optional ByVal caption As String = "", Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class
End Namespace
