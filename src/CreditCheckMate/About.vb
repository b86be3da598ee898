' Dialog box that closes from its button or opens a link. Each link handler marks its label
' visited, hands a target to the shell, then closes; if launching throws, a message box appears
' instead.
Imports DevComponents.DotNetBar

Namespace CreditCheckMate
Public Class About

    Private Sub AboutButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutButton.Click
        Me.Close()
    End Sub

    Private Sub CCMLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CCMLinkLabel.LinkClicked
        Try
            ' When Process.Start throws, the Me.Close in VisitLink is skipped, so the dialog stays
            ' open behind the message.
            VisitLink()
        Catch ex As Exception
            MessageBoxEx.Show("Waiting for Link to be Established with your Browser.")
        End Try
    End Sub
    Public Sub VisitLink()
        CCMLinkLabel.LinkVisited = True
        ' The label text goes to the shell unchanged, so it must be something the system can open.
        System.Diagnostics.Process.Start(CCMLinkLabel.Text)
        Me.Close()
    End Sub

    Private Sub EmailLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EmailLinkLabel.LinkClicked
        Try
            VisitLinkE()
        Catch ex As Exception
            MessageBoxEx.Show("Waiting for Link to be Established with your Email program.")
        End Try
    End Sub
    Public Sub VisitLinkE()
        EmailLinkLabel.LinkVisited = True
        ' The mailto scheme opens the default mail handler.
        System.Diagnostics.Process.Start("mailto:support@profile-app.example")
        Me.Close()
    End Sub


End Class
End Namespace
