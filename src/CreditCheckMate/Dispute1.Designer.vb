Namespace CreditCheckMate
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dispute1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dispute1))
        Me.DisComboBox = New System.Windows.Forms.ComboBox
        Me.RepMMComboBox = New System.Windows.Forms.ComboBox
        Me.RepDDComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RepYYTextBox = New System.Windows.Forms.TextBox
        Me.YearLabel = New System.Windows.Forms.Label
        Me.DayLabel = New System.Windows.Forms.Label
        Me.MonthLabel = New System.Windows.Forms.Label
        Me.DisTypGroupBox = New System.Windows.Forms.GroupBox
        Me.DisItemLabel = New System.Windows.Forms.Label
        Me.AcctTextBox = New System.Windows.Forms.TextBox
        Me.MerchTextBox = New System.Windows.Forms.TextBox
        Me.AccrNoLabel = New System.Windows.Forms.Label
        Me.MerchLabel = New System.Windows.Forms.Label
        Me.ReasonLabel = New System.Windows.Forms.Label
        Me.AcctInfGroupBox = New System.Windows.Forms.GroupBox
        Me.CanButton = New System.Windows.Forms.Button
        Me.AddButton = New System.Windows.Forms.Button
        Me.FinButton = New System.Windows.Forms.Button
        Me.DisRichTextBox = New System.Windows.Forms.RichTextBox
        Me.DisContextMenuBar = New DevComponents.DotNetBar.ContextMenuBar
        Me.EditContextMenu = New DevComponents.DotNetBar.ButtonItem
        Me.CopyButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.PasteButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.CutButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.UndoButtonItem = New DevComponents.DotNetBar.ButtonItem
        Me.GroupBox1.SuspendLayout()
        Me.DisTypGroupBox.SuspendLayout()
        Me.AcctInfGroupBox.SuspendLayout()
        CType(Me.DisContextMenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DisComboBox
        '
        Me.DisComboBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DisComboBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisComboBox.FormattingEnabled = True
        Me.DisComboBox.Items.AddRange(New Object() {"Select", "Inquiry      ", "Wrong SSN", "Late Payment ", "Repossession ", "Collection   ", "Charge Off   ", "Tax Lien     ", "Judgement    ", "Bankruptcy"})
        Me.DisComboBox.Location = New System.Drawing.Point(18, 37)
        Me.DisComboBox.MaxDropDownItems = 9
        Me.DisComboBox.Name = "DisComboBox"
        Me.DisComboBox.Size = New System.Drawing.Size(142, 24)
        Me.DisComboBox.TabIndex = 2
        '
        'RepMMComboBox
        '
        Me.RepMMComboBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RepMMComboBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepMMComboBox.FormattingEnabled = True
        Me.RepMMComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.RepMMComboBox.Location = New System.Drawing.Point(27, 37)
        Me.RepMMComboBox.MaxLength = 2
        Me.RepMMComboBox.Name = "RepMMComboBox"
        Me.RepMMComboBox.Size = New System.Drawing.Size(60, 24)
        Me.RepMMComboBox.TabIndex = 1
        '
        'RepDDComboBox
        '
        Me.RepDDComboBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RepDDComboBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepDDComboBox.FormattingEnabled = True
        Me.RepDDComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.RepDDComboBox.Location = New System.Drawing.Point(88, 37)
        Me.RepDDComboBox.MaxLength = 2
        Me.RepDDComboBox.Name = "RepDDComboBox"
        Me.RepDDComboBox.Size = New System.Drawing.Size(60, 24)
        Me.RepDDComboBox.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RepYYTextBox)
        Me.GroupBox1.Controls.Add(Me.YearLabel)
        Me.GroupBox1.Controls.Add(Me.DayLabel)
        Me.GroupBox1.Controls.Add(Me.MonthLabel)
        Me.GroupBox1.Controls.Add(Me.RepMMComboBox)
        Me.GroupBox1.Controls.Add(Me.RepDDComboBox)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(243, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 69)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Date Reported To Bureau"
        '
        'RepYYTextBox
        '
        Me.RepYYTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DisContextMenuBar.SetContextMenuEx(Me.RepYYTextBox, Me.EditContextMenu)
        Me.RepYYTextBox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepYYTextBox.Location = New System.Drawing.Point(149, 37)
        Me.RepYYTextBox.MaxLength = 4
        Me.RepYYTextBox.Name = "RepYYTextBox"
        Me.RepYYTextBox.ShortcutsEnabled = False
        Me.RepYYTextBox.Size = New System.Drawing.Size(48, 24)
        Me.RepYYTextBox.TabIndex = 3
        '
        'YearLabel
        '
        Me.YearLabel.AutoSize = True
        Me.YearLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearLabel.Location = New System.Drawing.Point(152, 18)
        Me.YearLabel.Name = "YearLabel"
        Me.YearLabel.Size = New System.Drawing.Size(35, 15)
        Me.YearLabel.TabIndex = 7
        Me.YearLabel.Text = "Year "
        '
        'DayLabel
        '
        Me.DayLabel.AutoSize = True
        Me.DayLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DayLabel.Location = New System.Drawing.Point(92, 18)
        Me.DayLabel.Name = "DayLabel"
        Me.DayLabel.Size = New System.Drawing.Size(28, 15)
        Me.DayLabel.TabIndex = 6
        Me.DayLabel.Text = "Day"
        '
        'MonthLabel
        '
        Me.MonthLabel.AutoSize = True
        Me.MonthLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthLabel.Location = New System.Drawing.Point(31, 18)
        Me.MonthLabel.Name = "MonthLabel"
        Me.MonthLabel.Size = New System.Drawing.Size(42, 15)
        Me.MonthLabel.TabIndex = 5
        Me.MonthLabel.Text = "Month"
        '
        'DisTypGroupBox
        '
        Me.DisTypGroupBox.Controls.Add(Me.DisItemLabel)
        Me.DisTypGroupBox.Controls.Add(Me.DisComboBox)
        Me.DisTypGroupBox.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.DisTypGroupBox.Location = New System.Drawing.Point(54, 29)
        Me.DisTypGroupBox.Name = "DisTypGroupBox"
        Me.DisTypGroupBox.Size = New System.Drawing.Size(176, 69)
        Me.DisTypGroupBox.TabIndex = 1
        Me.DisTypGroupBox.TabStop = False
        Me.DisTypGroupBox.Text = "Dispute Type"
        '
        'DisItemLabel
        '
        Me.DisItemLabel.AutoSize = True
        Me.DisItemLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisItemLabel.Location = New System.Drawing.Point(31, 18)
        Me.DisItemLabel.Name = "DisItemLabel"
        Me.DisItemLabel.Size = New System.Drawing.Size(68, 15)
        Me.DisItemLabel.TabIndex = 2
        Me.DisItemLabel.Text = "Item Name"
        '
        'AcctTextBox
        '
        Me.AcctTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DisContextMenuBar.SetContextMenuEx(Me.AcctTextBox, Me.EditContextMenu)
        Me.AcctTextBox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcctTextBox.Location = New System.Drawing.Point(18, 44)
        Me.AcctTextBox.MaxLength = 30
        Me.AcctTextBox.Name = "AcctTextBox"
        Me.AcctTextBox.Size = New System.Drawing.Size(148, 24)
        Me.AcctTextBox.TabIndex = 4
        Me.AcctTextBox.WordWrap = False
        '
        'MerchTextBox
        '
        Me.MerchTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DisContextMenuBar.SetContextMenuEx(Me.MerchTextBox, Me.EditContextMenu)
        Me.MerchTextBox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MerchTextBox.Location = New System.Drawing.Point(216, 44)
        Me.MerchTextBox.MaxLength = 30
        Me.MerchTextBox.Name = "MerchTextBox"
        Me.MerchTextBox.Size = New System.Drawing.Size(170, 24)
        Me.MerchTextBox.TabIndex = 5
        '
        'AccrNoLabel
        '
        Me.AccrNoLabel.AutoSize = True
        Me.AccrNoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccrNoLabel.Location = New System.Drawing.Point(31, 25)
        Me.AccrNoLabel.Name = "AccrNoLabel"
        Me.AccrNoLabel.Size = New System.Drawing.Size(111, 15)
        Me.AccrNoLabel.TabIndex = 4
        Me.AccrNoLabel.Text = "Account or Ref. No."
        '
        'MerchLabel
        '
        Me.MerchLabel.AutoSize = True
        Me.MerchLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MerchLabel.Location = New System.Drawing.Point(220, 25)
        Me.MerchLabel.Name = "MerchLabel"
        Me.MerchLabel.Size = New System.Drawing.Size(161, 15)
        Me.MerchLabel.TabIndex = 5
        Me.MerchLabel.Text = "Merchant's Name or Source"
        '
        'ReasonLabel
        '
        Me.ReasonLabel.AutoSize = True
        Me.ReasonLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReasonLabel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ReasonLabel.Location = New System.Drawing.Point(40, 185)
        Me.ReasonLabel.Name = "ReasonLabel"
        Me.ReasonLabel.Size = New System.Drawing.Size(273, 15)
        Me.ReasonLabel.TabIndex = 4
        Me.ReasonLabel.Text = "Dispute Reason: User Selected or Enter Reason."
        '
        'AcctInfGroupBox
        '
        Me.AcctInfGroupBox.Controls.Add(Me.AccrNoLabel)
        Me.AcctInfGroupBox.Controls.Add(Me.AcctTextBox)
        Me.AcctInfGroupBox.Controls.Add(Me.MerchTextBox)
        Me.AcctInfGroupBox.Controls.Add(Me.MerchLabel)
        Me.AcctInfGroupBox.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.AcctInfGroupBox.Location = New System.Drawing.Point(54, 104)
        Me.AcctInfGroupBox.Name = "AcctInfGroupBox"
        Me.AcctInfGroupBox.Size = New System.Drawing.Size(414, 78)
        Me.AcctInfGroupBox.TabIndex = 3
        Me.AcctInfGroupBox.TabStop = False
        Me.AcctInfGroupBox.Text = "Account Information"
        '
        'CanButton
        '
        Me.CanButton.BackColor = System.Drawing.Color.LightGray
        Me.CanButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CanButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanButton.Location = New System.Drawing.Point(65, 316)
        Me.CanButton.Name = "CanButton"
        Me.CanButton.Size = New System.Drawing.Size(120, 30)
        Me.CanButton.TabIndex = 7
        Me.CanButton.Text = "Cancel"
        Me.CanButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.Enabled = False
        Me.AddButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AddButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Location = New System.Drawing.Point(206, 316)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(120, 30)
        Me.AddButton.TabIndex = 8
        Me.AddButton.Text = "Add To Letter"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'FinButton
        '
        Me.FinButton.Enabled = False
        Me.FinButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FinButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinButton.Location = New System.Drawing.Point(347, 316)
        Me.FinButton.Name = "FinButton"
        Me.FinButton.Size = New System.Drawing.Size(120, 30)
        Me.FinButton.TabIndex = 9
        Me.FinButton.Text = "Build Letter"
        Me.FinButton.UseVisualStyleBackColor = True
        '
        'DisRichTextBox
        '
        Me.DisRichTextBox.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DisContextMenuBar.SetContextMenuEx(Me.DisRichTextBox, Me.EditContextMenu)
        Me.DisRichTextBox.Enabled = False
        Me.DisRichTextBox.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisRichTextBox.Location = New System.Drawing.Point(28, 205)
        Me.DisRichTextBox.MaxLength = 1000
        Me.DisRichTextBox.Name = "DisRichTextBox"
        Me.DisRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.DisRichTextBox.Size = New System.Drawing.Size(469, 96)
        Me.DisRichTextBox.TabIndex = 5
        Me.DisRichTextBox.Text = ""
        Me.DisRichTextBox.WordWrap = False
        '
        'DisContextMenuBar
        '
        Me.DisContextMenuBar.SetContextMenuEx(Me.DisContextMenuBar, Me.EditContextMenu)
        Me.DisContextMenuBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.EditContextMenu})
        Me.DisContextMenuBar.Location = New System.Drawing.Point(270, 246)
        Me.DisContextMenuBar.Name = "DisContextMenuBar"
        Me.DisContextMenuBar.Size = New System.Drawing.Size(75, 25)
        Me.DisContextMenuBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.DisContextMenuBar.TabIndex = 10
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
        'Dispute1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(530, 366)
        Me.Controls.Add(Me.DisContextMenuBar)
        Me.Controls.Add(Me.DisRichTextBox)
        Me.Controls.Add(Me.FinButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.CanButton)
        Me.Controls.Add(Me.AcctInfGroupBox)
        Me.Controls.Add(Me.ReasonLabel)
        Me.Controls.Add(Me.DisTypGroupBox)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dispute1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Disputed Item for [Experian Letter]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.DisTypGroupBox.ResumeLayout(False)
        Me.DisTypGroupBox.PerformLayout()
        Me.AcctInfGroupBox.ResumeLayout(False)
        Me.AcctInfGroupBox.PerformLayout()
        CType(Me.DisContextMenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DisComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RepMMComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RepDDComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents YearLabel As System.Windows.Forms.Label
    Friend WithEvents DayLabel As System.Windows.Forms.Label
    Friend WithEvents MonthLabel As System.Windows.Forms.Label
    Friend WithEvents DisTypGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AcctTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MerchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AccrNoLabel As System.Windows.Forms.Label
    Friend WithEvents MerchLabel As System.Windows.Forms.Label
    Friend WithEvents ReasonLabel As System.Windows.Forms.Label
    Friend WithEvents AcctInfGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DisItemLabel As System.Windows.Forms.Label
    Friend WithEvents CanButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents FinButton As System.Windows.Forms.Button
    Friend WithEvents RepYYTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DisRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents DisContextMenuBar As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents EditContextMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CopyButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PasteButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CutButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UndoButtonItem As DevComponents.DotNetBar.ButtonItem
End Class
End Namespace
