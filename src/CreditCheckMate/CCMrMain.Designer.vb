Namespace CreditCheckMate
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CCMrMain
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RichTextBoxPrintCtrl1 = New System.Windows.Forms.RichTextBox
        Me.MainBar = New DevComponents.DotNetBar.Bar
        Me.DisputeButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.AppendButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.BureauButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.ExperianButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.TransUnionButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.EquifaxButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.UserButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.User1ButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.User2ButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.AgencyButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.DispCButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.AboutButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.UserLabelItem = New DevComponents.DotNetBar.LabelItem
        CType(Me.MainBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBoxPrintCtrl1
        '
        Me.RichTextBoxPrintCtrl1.BackColor = System.Drawing.Color.White
        Me.RichTextBoxPrintCtrl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxPrintCtrl1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPrintCtrl1.Name = "RichTextBoxPrintCtrl1"
        Me.RichTextBoxPrintCtrl1.TabIndex = 1
        Me.RichTextBoxPrintCtrl1.Text = ""
        '
        'MainBar
        '
        Me.MainBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.DisputeButtonItem, Me.AppendButtonItem, Me.BureauButtonItem, Me.UserButtonItem, Me.AgencyButtonItem, Me.DispCButtonItem, Me.AboutButtonItem, Me.UserLabelItem})
        Me.MainBar.Name = "MainBar"
        Me.MainBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.MainBar.TabIndex = 0
        '
        'DisputeButtonItem
        '
        Me.DisputeButtonItem.Name = "DisputeButtonItem"
        Me.DisputeButtonItem.Text = "Dispute Letter"
        '
        'AppendButtonItem
        '
        Me.AppendButtonItem.Name = "AppendButtonItem"
        Me.AppendButtonItem.Text = "Append Letter"
        '
        'BureauButtonItem
        '
        Me.BureauButtonItem.Name = "BureauButtonItem"
        Me.BureauButtonItem.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExperianButtonItem, Me.TransUnionButtonItem, Me.EquifaxButtonItem})
        Me.BureauButtonItem.Text = "Bureau"
        '
        'ExperianButtonItem
        '
        Me.ExperianButtonItem.Name = "ExperianButtonItem"
        Me.ExperianButtonItem.Text = "Experian"
        '
        'TransUnionButtonItem
        '
        Me.TransUnionButtonItem.Name = "TransUnionButtonItem"
        Me.TransUnionButtonItem.Text = "TransUnion"
        '
        'EquifaxButtonItem
        '
        Me.EquifaxButtonItem.Name = "EquifaxButtonItem"
        Me.EquifaxButtonItem.Text = "Equifax"
        '
        'UserButtonItem
        '
        Me.UserButtonItem.Name = "UserButtonItem"
        Me.UserButtonItem.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.User1ButtonItem, Me.User2ButtonItem})
        Me.UserButtonItem.Text = "User"
        '
        'User1ButtonItem
        '
        Me.User1ButtonItem.Name = "User1ButtonItem"
        Me.User1ButtonItem.Text = "User 1"
        '
        'User2ButtonItem
        '
        Me.User2ButtonItem.Name = "User2ButtonItem"
        Me.User2ButtonItem.Text = "User 2"
        '
        'AgencyButtonItem
        '
        Me.AgencyButtonItem.Name = "AgencyButtonItem"
        Me.AgencyButtonItem.Text = "Bureau Addresses"
        '
        'DispCButtonItem
        '
        Me.DispCButtonItem.Enabled = False
        Me.DispCButtonItem.Name = "DispCButtonItem"
        Me.DispCButtonItem.Text = "DispC"
        '
        'AboutButtonItem
        '
        Me.AboutButtonItem.Name = "AboutButtonItem"
        Me.AboutButtonItem.Text = "About"
        '
        'UserLabelItem
        '
        Me.UserLabelItem.Name = "UserLabelItem"
        '
        'CCMrMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.RichTextBoxPrintCtrl1)
        Me.Controls.Add(Me.MainBar)
        Me.Name = "CCMrMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  CreditCheckMate"
        CType(Me.MainBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBoxPrintCtrl1 As System.Windows.Forms.RichTextBox
    Friend WithEvents MainBar As DevComponents.DotNetBar.Bar
    Friend WithEvents DisputeButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AppendButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BureauButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExperianButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TransUnionButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EquifaxButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UserButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents User1ButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents User2ButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AgencyButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DispCButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AboutButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UserLabelItem As DevComponents.DotNetBar.LabelItem
End Class
End Namespace
