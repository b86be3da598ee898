Imports CreditCheckMate

''' <summary>
''' Checks the About dialog's links. Both links close the dialog once a program on the PATH takes
''' the address. When Process.Start finds nothing, the e-mail link leaves the dialog open and shows
''' a waiting message.
''' </summary>
Public Class AboutTests
    Inherits ProgramTest

    ''' <summary>
    ''' Invokes the protected OnLinkClicked for the label's first link, so LinkClicked fires just as
    ''' it would on a mouse click.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal Label As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Label, {New LinkLabelLinkClickedEventArgs(Label.Links(0))})
    End Sub

    ''' <summary>
    ''' Mono here hands no address to xdg-open, but runs a program found on the PATH under the
    ''' address's name: such a script stands in for the browser and the mail program, and notes
    ''' its name. With neither on the PATH, Process.Start fails.
    ''' </summary>
    <Fact>
    Public Sub LinksOpenTheAddressesOrShowTheWaitingMessage()
        ' The folder is deleted first, so a leftover "opened" file from an earlier run cannot meet
        ' the two-line check below.
        Dim Opener As String = Path.Combine(Path.GetTempPath(), "ccm-opener")
        Dim Opened As String = Path.Combine(Opener, "opened")
        If Directory.Exists(Opener) Then Directory.Delete(Opener, True)
        ' Each name holds slashes, so Path.GetDirectoryName gives nested folders under Opener, and
        ' CreateDirectory makes them before the script is written.
        Dim Programs() As String = {Opener & "/http://www.profile-app.example/digr", Opener & "/mailto:support@profile-app.example"}
        For Each Program In Programs
            Directory.CreateDirectory(Path.GetDirectoryName(Program))
            ' The script appends $0, its own full path, so the lines it writes can be compared
            ' with Programs as they stand.
            File.WriteAllText(Program, "#!/bin/sh" & vbLf & "echo ""$0"" >> '" & Opened & "'" & vbLf)
            Process.Start("chmod", "+x '" & Program & "'").WaitForExit()
        Next
        Dim SearchPath As String = Environment.GetEnvironmentVariable("PATH")
        Dim Closed As New List(Of Boolean)
        Try
            ' Opener goes first on the search path, so the scripts are found before any other
            ' program of the same name.
            Environment.SetEnvironmentVariable("PATH", Opener & ":" & SearchPath)
            WithMainWindow(Sub(Main)
                               ' The e-mail link is clicked twice: once with the scripts
                               ' reachable, and once after PATH has been pointed away from them.
                               For Each Link In {"CCMLinkLabel", "EmailLinkLabel", "EmailLinkLabel"}
                                   OnDialog(Of About)(Sub(A)
                                                          ClickLink(CType(A.Controls(Link), LinkLabel))
                                                          Closed.Add(Not A.Visible)
                                                          A.Close()
                                                      End Sub)
                                   ' Each modal dialog closes before ClickItem returns, so a count
                                   ' of 2 means the third click is next. PATH then names a folder
                                   ' that does not exist, and the start fails.
                                   If Closed.Count = 2 Then
                                       Environment.SetEnvironmentVariable("PATH", Path.Combine(Opener, "none"))
                                       ' The waiting message box is modal, so its OK answer must
                                       ' be queued before the click that brings it up.
                                       OnMessage(DialogResult.OK)
                                   End If
                                   ClickItem(Main, "AboutButtonItem")
                               Next
                           End Sub)
        Finally
            ' The process-wide PATH is restored even if a step throws, so later tests search the
            ' usual folders.
            Environment.SetEnvironmentVariable("PATH", SearchPath)
        End Try
        ' The scripts run as separate processes and may write after the dialogs are gone, so this
        ' waits up to 50 × 100 ms = 5 s for both lines.
        For Wait = 1 To 50
            If File.Exists(Opened) AndAlso File.ReadAllLines(Opened).Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Sorting removes the order in which the two scripts finished; Programs is already in
        ' sorted order.
        Assert.Equal(Programs, File.ReadAllLines(Opened).OrderBy(Function(L) L))
        ' The first two clicks hid the dialog. The third, whose start failed, left it visible.
        Assert.Equal({True, True, False}, Closed)
        ' The message box has an empty caption, so the recorded entry begins with ": ".
        Assert.Equal({": Waiting for Link to be Established with your Email program."}, Messages)
    End Sub
End Class
