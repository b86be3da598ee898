Imports System.ComponentModel
Imports DevComponents.DotNetBar


Namespace CreditCheckMate
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Append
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Append))
        Me.AppendRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.DisContextMenuBar = New DevComponents.DotNetBar.ContextMenuBar()
        Me.EditContextMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.CopyButtonItem = New DevComponents.DotNetBar.ButtonItem()
        Me.PasteButtonItem = New DevComponents.DotNetBar.ButtonItem()
        Me.CutButtonItem = New DevComponents.DotNetBar.ButtonItem()
        Me.UndoButtonItem = New DevComponents.DotNetBar.ButtonItem()
        Me.AppendAcctComboBox = New System.Windows.Forms.ComboBox()
        Me.AppendAcctLabel = New System.Windows.Forms.Label()
        Me.AppendStmtLabel = New System.Windows.Forms.Label()
        Me.AppendCancelButton = New System.Windows.Forms.Button()
        Me.AppendAddButton = New System.Windows.Forms.Button()
        Me.AppendFinButton = New System.Windows.Forms.Button()
        CType(Me.DisContextMenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AppendRichTextBox
        '
        Me.AppendRichTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AppendRichTextBox.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppendRichTextBox.Location = New System.Drawing.Point(24, 88)
        Me.AppendRichTextBox.MaxLength = 540
        Me.AppendRichTextBox.Name = "AppendRichTextBox"
        Me.AppendRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.AppendRichTextBox.Size = New System.Drawing.Size(415, 96)
        Me.AppendRichTextBox.TabIndex = 3
        Me.AppendRichTextBox.Text = ""
        Me.AppendRichTextBox.WordWrap = False
        '
        'DisContextMenuBar
        '
        Me.DisContextMenuBar.SetContextMenuEx(Me.DisContextMenuBar, Me.EditContextMenu)
        Me.DisContextMenuBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.EditContextMenu})
        Me.DisContextMenuBar.Location = New System.Drawing.Point(174, 106)
        Me.DisContextMenuBar.Name = "DisContextMenuBar"
        Me.DisContextMenuBar.Size = New System.Drawing.Size(75, 25)
        Me.DisContextMenuBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DisContextMenuBar.TabIndex = 11
        Me.DisContextMenuBar.TabStop = False
        Me.DisContextMenuBar.Text = "ContextMenuBar1"
        '
        'EditContextMenu
        '
        Me.EditContextMenu.AutoExpandOnClick = True
        Me.EditContextMenu.KeyTips = "AE"
        Me.EditContextMenu.Name = "EditContextMenu"
        Me.EditContextMenu.Shortcuts.Add(CType(131111, DevComponents.DotNetBar.eShortcut))
        Me.EditContextMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CopyButtonItem, Me.PasteButtonItem, Me.CutButtonItem, Me.UndoButtonItem})
        Me.EditContextMenu.Text = "Edit"
        '
        'CopyButtonItem
        '
        Me.CopyButtonItem.Icon = CType(resources.GetObject("CopyButtonItem.Icon"), System.Drawing.Icon)
        Me.CopyButtonItem.Name = "CopyButtonItem"
        Me.CopyButtonItem.Text = "Copy"
        '
        'PasteButtonItem
        '
        Me.PasteButtonItem.Icon = CType(resources.GetObject("PasteButtonItem.Icon"), System.Drawing.Icon)
        Me.PasteButtonItem.Name = "PasteButtonItem"
        Me.PasteButtonItem.Text = "Paste"
        '
        'CutButtonItem
        '
        Me.CutButtonItem.Icon = CType(resources.GetObject("CutButtonItem.Icon"), System.Drawing.Icon)
        Me.CutButtonItem.Name = "CutButtonItem"
        Me.CutButtonItem.Text = "Cut"
        '
        'UndoButtonItem
        '
        Me.UndoButtonItem.Icon = CType(resources.GetObject("UndoButtonItem.Icon"), System.Drawing.Icon)
        Me.UndoButtonItem.Name = "UndoButtonItem"
        Me.UndoButtonItem.Text = "Undo"
        '
        'AppendAcctComboBox
        '
        Me.AppendAcctComboBox.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppendAcctComboBox.FormattingEnabled = True
        Me.AppendAcctComboBox.Location = New System.Drawing.Point(25, 34)
        Me.AppendAcctComboBox.Name = "AppendAcctComboBox"
        Me.AppendAcctComboBox.Size = New System.Drawing.Size(414, 23)
        Me.AppendAcctComboBox.TabIndex = 2
        '
        'AppendAcctLabel
        '
        Me.AppendAcctLabel.AutoSize = True
        Me.AppendAcctLabel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.AppendAcctLabel.Location = New System.Drawing.Point(28, 18)
        Me.AppendAcctLabel.Name = "AppendAcctLabel"
        Me.AppendAcctLabel.Size = New System.Drawing.Size(129, 13)
        Me.AppendAcctLabel.TabIndex = 0
        Me.AppendAcctLabel.Text = "Dispute Item Account No."
        '
        'AppendStmtLabel
        '
        Me.AppendStmtLabel.AutoSize = True
        Me.AppendStmtLabel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.AppendStmtLabel.Location = New System.Drawing.Point(27, 72)
        Me.AppendStmtLabel.Name = "AppendStmtLabel"
        Me.AppendStmtLabel.Size = New System.Drawing.Size(353, 13)
        Me.AppendStmtLabel.TabIndex = 0
        Me.AppendStmtLabel.Text = "Enter the Statement to Append to the Dispute Item. Maximum 100 Words."
        '
        'AppendCancelButton
        '
        Me.AppendCancelButton.BackColor = System.Drawing.Color.LightGray
        Me.AppendCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AppendCancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppendCancelButton.Location = New System.Drawing.Point(115, 204)
        Me.AppendCancelButton.Name = "AppendCancelButton"
        Me.AppendCancelButton.Size = New System.Drawing.Size(104, 30)
        Me.AppendCancelButton.TabIndex = 4
        Me.AppendCancelButton.Text = "Cancel"
        Me.AppendCancelButton.UseVisualStyleBackColor = False
        '
        'AppendAddButton
        '
        Me.AppendAddButton.BackColor = System.Drawing.Color.White
        Me.AppendAddButton.Enabled = False
        Me.AppendAddButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AppendAddButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppendAddButton.Location = New System.Drawing.Point(225, 204)
        Me.AppendAddButton.Name = "AppendAddButton"
        Me.AppendAddButton.Size = New System.Drawing.Size(104, 30)
        Me.AppendAddButton.TabIndex = 5
        Me.AppendAddButton.Text = "Add "
        Me.AppendAddButton.UseVisualStyleBackColor = False
        '
        'AppendFinButton
        '
        Me.AppendFinButton.BackColor = System.Drawing.Color.White
        Me.AppendFinButton.Enabled = False
        Me.AppendFinButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AppendFinButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppendFinButton.Location = New System.Drawing.Point(335, 204)
        Me.AppendFinButton.Name = "AppendFinButton"
        Me.AppendFinButton.Size = New System.Drawing.Size(104, 30)
        Me.AppendFinButton.TabIndex = 6
        Me.AppendFinButton.Text = "Build Letter"
        Me.AppendFinButton.UseVisualStyleBackColor = False
        '
        'Append
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(466, 256)
        Me.Controls.Add(Me.AppendFinButton)
        Me.Controls.Add(Me.AppendAddButton)
        Me.Controls.Add(Me.AppendCancelButton)
        Me.Controls.Add(Me.AppendStmtLabel)
        Me.Controls.Add(Me.AppendAcctLabel)
        Me.Controls.Add(Me.AppendAcctComboBox)
        Me.Controls.Add(Me.DisContextMenuBar)
        Me.Controls.Add(Me.AppendRichTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Append"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Append To Dispute Item Letter"
        CType(Me.DisContextMenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AppendRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents DisContextMenuBar As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents EditContextMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CopyButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PasteButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CutButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UndoButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AppendAcctComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AppendAcctLabel As System.Windows.Forms.Label
    Friend WithEvents AppendStmtLabel As System.Windows.Forms.Label
    Friend WithEvents AppendCancelButton As System.Windows.Forms.Button
    Friend WithEvents AppendAddButton As System.Windows.Forms.Button
    Friend WithEvents AppendFinButton As System.Windows.Forms.Button
End Class
End Namespace
