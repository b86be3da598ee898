Namespace CreditCheckMate
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.AboutLabel = New System.Windows.Forms.Label
        Me.AboutButton = New System.Windows.Forms.Button
        Me.AboutPictureBox = New System.Windows.Forms.PictureBox
        Me.CCMLinkLabel = New System.Windows.Forms.LinkLabel
        Me.EmailLinkLabel = New System.Windows.Forms.LinkLabel
        Me.CCMWebLabel = New System.Windows.Forms.Label
        Me.EmailLabel = New System.Windows.Forms.Label
        CType(Me.AboutPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AboutLabel
        '
        Me.AboutLabel.AutoSize = True
        Me.AboutLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutLabel.Location = New System.Drawing.Point(146, 9)
        Me.AboutLabel.Name = "AboutLabel"
        Me.AboutLabel.Size = New System.Drawing.Size(137, 78)
        Me.AboutLabel.TabIndex = 2
        Me.AboutLabel.Text = "CreditCheckMate TM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Credit Profile Management" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and Scoring Pr" & _
            "ogram" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version 5.0.1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copyright 2007 Renrarix LL" & _
            "C" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All Rights Reserved" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.AboutLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AboutButton
        '
        Me.AboutButton.BackColor = System.Drawing.Color.LightGray
        Me.AboutButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AboutButton.Location = New System.Drawing.Point(180, 161)
        Me.AboutButton.Name = "AboutButton"
        Me.AboutButton.Size = New System.Drawing.Size(71, 29)
        Me.AboutButton.TabIndex = 3
        Me.AboutButton.Text = "Ok"
        Me.AboutButton.UseVisualStyleBackColor = False
        '
        'AboutPictureBox
        '
        Me.AboutPictureBox.BackgroundImage = CType(resources.GetObject("AboutPictureBox.BackgroundImage"), System.Drawing.Image)
        Me.AboutPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AboutPictureBox.InitialImage = Nothing
        Me.AboutPictureBox.Location = New System.Drawing.Point(43, 9)
        Me.AboutPictureBox.Name = "AboutPictureBox"
        Me.AboutPictureBox.Size = New System.Drawing.Size(39, 37)
        Me.AboutPictureBox.TabIndex = 0
        Me.AboutPictureBox.TabStop = False
        '
        'CCMLinkLabel
        '
        Me.CCMLinkLabel.AutoSize = True
        Me.CCMLinkLabel.Location = New System.Drawing.Point(146, 102)
        Me.CCMLinkLabel.Name = "CCMLinkLabel"
        Me.CCMLinkLabel.Size = New System.Drawing.Size(189, 13)
        Me.CCMLinkLabel.TabIndex = 4
        Me.CCMLinkLabel.TabStop = True
        Me.CCMLinkLabel.Text = "http://www.profile-app.example/digr"
        '
        'EmailLinkLabel
        '
        Me.EmailLinkLabel.AutoSize = True
        Me.EmailLinkLabel.Location = New System.Drawing.Point(146, 125)
        Me.EmailLinkLabel.Name = "EmailLinkLabel"
        Me.EmailLinkLabel.Size = New System.Drawing.Size(155, 13)
        Me.EmailLinkLabel.TabIndex = 5
        Me.EmailLinkLabel.TabStop = True
        Me.EmailLinkLabel.Text = "support@profile-app.example"
        '
        'CCMWebLabel
        '
        Me.CCMWebLabel.AutoSize = True
        Me.CCMWebLabel.Location = New System.Drawing.Point(99, 104)
        Me.CCMWebLabel.Name = "CCMWebLabel"
        Me.CCMWebLabel.Size = New System.Drawing.Size(49, 13)
        Me.CCMWebLabel.TabIndex = 6
        Me.CCMWebLabel.Text = "Website:"
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.Location = New System.Drawing.Point(113, 127)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(35, 13)
        Me.EmailLabel.TabIndex = 7
        Me.EmailLabel.Text = "Email:"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(358, 202)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.CCMWebLabel)
        Me.Controls.Add(Me.EmailLinkLabel)
        Me.Controls.Add(Me.CCMLinkLabel)
        Me.Controls.Add(Me.AboutButton)
        Me.Controls.Add(Me.AboutLabel)
        Me.Controls.Add(Me.AboutPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  About CreditCheckMate"
        CType(Me.AboutPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AboutPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AboutLabel As System.Windows.Forms.Label
    Friend WithEvents AboutButton As System.Windows.Forms.Button
    Friend WithEvents CCMLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents EmailLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents CCMWebLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label

End Class
End Namespace
