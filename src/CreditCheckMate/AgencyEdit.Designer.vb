Namespace CreditCheckMate
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AgencyEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AgencyEdit))
        Me.BureauComboBox = New System.Windows.Forms.ComboBox
        Me.AgenAttnTextBox = New System.Windows.Forms.TextBox
        Me.BureauLabel = New System.Windows.Forms.Label
        Me.AttnNLabel = New System.Windows.Forms.Label
        Me.Addr1TextBox = New System.Windows.Forms.TextBox
        Me.Addr2TextBox = New System.Windows.Forms.TextBox
        Me.Add1Label = New System.Windows.Forms.Label
        Me.Add2Label = New System.Windows.Forms.Label
        Me.CityTextBox = New System.Windows.Forms.TextBox
        Me.CityLabel = New System.Windows.Forms.Label
        Me.StateComboBox = New System.Windows.Forms.ComboBox
        Me.ZipTextBox = New System.Windows.Forms.TextBox
        Me.StateLabel = New System.Windows.Forms.Label
        Me.ZipLabel = New System.Windows.Forms.Label
        Me.AgenEdCancelButton = New System.Windows.Forms.Button
        Me.AgenEdSaveButton = New System.Windows.Forms.Button
        Me.BurEdPanel = New System.Windows.Forms.Panel
        Me.BurEdPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BureauComboBox
        '
        Me.BureauComboBox.BackColor = System.Drawing.SystemColors.Info
        Me.BureauComboBox.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BureauComboBox.FormattingEnabled = True
        Me.BureauComboBox.Items.AddRange(New Object() {"Experian", "TransUnion", "Equifax"})
        Me.BureauComboBox.Location = New System.Drawing.Point(25, 39)
        Me.BureauComboBox.MaxLength = 30
        Me.BureauComboBox.Name = "BureauComboBox"
        Me.BureauComboBox.Size = New System.Drawing.Size(232, 23)
        Me.BureauComboBox.TabIndex = 0
        '
        'AgenAttnTextBox
        '
        Me.AgenAttnTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.AgenAttnTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenAttnTextBox.Location = New System.Drawing.Point(277, 39)
        Me.AgenAttnTextBox.MaxLength = 30
        Me.AgenAttnTextBox.Name = "AgenAttnTextBox"
        Me.AgenAttnTextBox.Size = New System.Drawing.Size(232, 22)
        Me.AgenAttnTextBox.TabIndex = 1
        '
        'BureauLabel
        '
        Me.BureauLabel.AutoSize = True
        Me.BureauLabel.ForeColor = System.Drawing.Color.Navy
        Me.BureauLabel.Location = New System.Drawing.Point(29, 20)
        Me.BureauLabel.Name = "BureauLabel"
        Me.BureauLabel.Size = New System.Drawing.Size(75, 13)
        Me.BureauLabel.TabIndex = 2
        Me.BureauLabel.Text = "Bureau Name:"
        '
        'AttnNLabel
        '
        Me.AttnNLabel.AutoSize = True
        Me.AttnNLabel.ForeColor = System.Drawing.Color.Navy
        Me.AttnNLabel.Location = New System.Drawing.Point(280, 21)
        Me.AttnNLabel.Name = "AttnNLabel"
        Me.AttnNLabel.Size = New System.Drawing.Size(52, 13)
        Me.AttnNLabel.TabIndex = 3
        Me.AttnNLabel.Text = "Attention:"
        '
        'Addr1TextBox
        '
        Me.Addr1TextBox.BackColor = System.Drawing.SystemColors.Info
        Me.Addr1TextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr1TextBox.Location = New System.Drawing.Point(25, 94)
        Me.Addr1TextBox.MaxLength = 30
        Me.Addr1TextBox.Name = "Addr1TextBox"
        Me.Addr1TextBox.Size = New System.Drawing.Size(232, 22)
        Me.Addr1TextBox.TabIndex = 4
        '
        'Addr2TextBox
        '
        Me.Addr2TextBox.BackColor = System.Drawing.SystemColors.Info
        Me.Addr2TextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addr2TextBox.Location = New System.Drawing.Point(277, 94)
        Me.Addr2TextBox.MaxLength = 30
        Me.Addr2TextBox.Name = "Addr2TextBox"
        Me.Addr2TextBox.Size = New System.Drawing.Size(232, 22)
        Me.Addr2TextBox.TabIndex = 5
        '
        'Add1Label
        '
        Me.Add1Label.AutoSize = True
        Me.Add1Label.ForeColor = System.Drawing.Color.Navy
        Me.Add1Label.Location = New System.Drawing.Point(29, 77)
        Me.Add1Label.Name = "Add1Label"
        Me.Add1Label.Size = New System.Drawing.Size(57, 13)
        Me.Add1Label.TabIndex = 6
        Me.Add1Label.Text = "Address 1:"
        '
        'Add2Label
        '
        Me.Add2Label.AutoSize = True
        Me.Add2Label.ForeColor = System.Drawing.Color.Navy
        Me.Add2Label.Location = New System.Drawing.Point(280, 77)
        Me.Add2Label.Name = "Add2Label"
        Me.Add2Label.Size = New System.Drawing.Size(57, 13)
        Me.Add2Label.TabIndex = 7
        Me.Add2Label.Text = "Address 2:"
        '
        'CityTextBox
        '
        Me.CityTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.CityTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CityTextBox.Location = New System.Drawing.Point(25, 146)
        Me.CityTextBox.MaxLength = 30
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(171, 22)
        Me.CityTextBox.TabIndex = 8
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.ForeColor = System.Drawing.Color.Navy
        Me.CityLabel.Location = New System.Drawing.Point(29, 129)
        Me.CityLabel.Name = "CityLabel"
        Me.CityLabel.Size = New System.Drawing.Size(27, 13)
        Me.CityLabel.TabIndex = 9
        Me.CityLabel.Text = "City:"
        '
        'StateComboBox
        '
        Me.StateComboBox.BackColor = System.Drawing.SystemColors.Info
        Me.StateComboBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateComboBox.FormattingEnabled = True
        Me.StateComboBox.Items.AddRange(New Object() {"AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "DC", "FL", "GA", "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "ME", "MD", "MA", "MI", "MN", "MS", "MO", "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VT", "VA", "WA", "WV", "WI", "WY"})
        Me.StateComboBox.Location = New System.Drawing.Point(202, 146)
        Me.StateComboBox.MaxLength = 2
        Me.StateComboBox.Name = "StateComboBox"
        Me.StateComboBox.Size = New System.Drawing.Size(55, 22)
        Me.StateComboBox.TabIndex = 10
        '
        'ZipTextBox
        '
        Me.ZipTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.ZipTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipTextBox.Location = New System.Drawing.Point(277, 146)
        Me.ZipTextBox.MaxLength = 10
        Me.ZipTextBox.Name = "ZipTextBox"
        Me.ZipTextBox.Size = New System.Drawing.Size(97, 22)
        Me.ZipTextBox.TabIndex = 11
        '
        'StateLabel
        '
        Me.StateLabel.AutoSize = True
        Me.StateLabel.ForeColor = System.Drawing.Color.Navy
        Me.StateLabel.Location = New System.Drawing.Point(204, 130)
        Me.StateLabel.Name = "StateLabel"
        Me.StateLabel.Size = New System.Drawing.Size(35, 13)
        Me.StateLabel.TabIndex = 13
        Me.StateLabel.Text = "State:"
        '
        'ZipLabel
        '
        Me.ZipLabel.AutoSize = True
        Me.ZipLabel.ForeColor = System.Drawing.Color.Navy
        Me.ZipLabel.Location = New System.Drawing.Point(280, 130)
        Me.ZipLabel.Name = "ZipLabel"
        Me.ZipLabel.Size = New System.Drawing.Size(49, 13)
        Me.ZipLabel.TabIndex = 14
        Me.ZipLabel.Text = "Zipcode:"
        '
        'AgenEdCancelButton
        '
        Me.AgenEdCancelButton.BackColor = System.Drawing.Color.LightGray
        Me.AgenEdCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AgenEdCancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenEdCancelButton.Location = New System.Drawing.Point(353, 12)
        Me.AgenEdCancelButton.Name = "AgenEdCancelButton"
        Me.AgenEdCancelButton.Size = New System.Drawing.Size(75, 30)
        Me.AgenEdCancelButton.TabIndex = 15
        Me.AgenEdCancelButton.Text = "Cancel"
        Me.AgenEdCancelButton.UseVisualStyleBackColor = False
        '
        'AgenEdSaveButton
        '
        Me.AgenEdSaveButton.BackColor = System.Drawing.Color.LightGray
        Me.AgenEdSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AgenEdSaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenEdSaveButton.Location = New System.Drawing.Point(434, 12)
        Me.AgenEdSaveButton.Name = "AgenEdSaveButton"
        Me.AgenEdSaveButton.Size = New System.Drawing.Size(75, 30)
        Me.AgenEdSaveButton.TabIndex = 16
        Me.AgenEdSaveButton.Text = "Save"
        Me.AgenEdSaveButton.UseVisualStyleBackColor = False
        '
        'BurEdPanel
        '
        Me.BurEdPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BurEdPanel.Controls.Add(Me.AgenEdCancelButton)
        Me.BurEdPanel.Controls.Add(Me.AgenEdSaveButton)
        Me.BurEdPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BurEdPanel.Location = New System.Drawing.Point(0, 192)
        Me.BurEdPanel.Name = "BurEdPanel"
        Me.BurEdPanel.Size = New System.Drawing.Size(537, 51)
        Me.BurEdPanel.TabIndex = 17
        '
        'AgencyEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(537, 243)
        Me.Controls.Add(Me.BurEdPanel)
        Me.Controls.Add(Me.ZipLabel)
        Me.Controls.Add(Me.StateLabel)
        Me.Controls.Add(Me.ZipTextBox)
        Me.Controls.Add(Me.StateComboBox)
        Me.Controls.Add(Me.CityLabel)
        Me.Controls.Add(Me.CityTextBox)
        Me.Controls.Add(Me.Add2Label)
        Me.Controls.Add(Me.Add1Label)
        Me.Controls.Add(Me.Addr2TextBox)
        Me.Controls.Add(Me.Addr1TextBox)
        Me.Controls.Add(Me.AttnNLabel)
        Me.Controls.Add(Me.BureauLabel)
        Me.Controls.Add(Me.AgenAttnTextBox)
        Me.Controls.Add(Me.BureauComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AgencyEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Credit Bureau Edit"
        Me.BurEdPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BureauComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AgenAttnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BureauLabel As System.Windows.Forms.Label
    Friend WithEvents AttnNLabel As System.Windows.Forms.Label
    Friend WithEvents Addr1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Addr2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Add1Label As System.Windows.Forms.Label
    Friend WithEvents Add2Label As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents StateComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ZipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StateLabel As System.Windows.Forms.Label
    Friend WithEvents ZipLabel As System.Windows.Forms.Label
    Friend WithEvents AgenEdCancelButton As System.Windows.Forms.Button
    Friend WithEvents AgenEdSaveButton As System.Windows.Forms.Button
    Friend WithEvents BurEdPanel As System.Windows.Forms.Panel
End Class
End Namespace
