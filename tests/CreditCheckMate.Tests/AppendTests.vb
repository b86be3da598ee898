Imports CreditCheckMate

''' <summary>
''' Checks the Append dialog, which adds statements to items already held in the user's dispute file
''' and builds a letter from them.
''' </summary>
Public Class AppendTests
    Inherits ProgramTest

    ''' <summary>
    ''' Writes one Experian record per account, in the field order Append's list reads: bureau code,
    ''' saved date, reported date, type, account, merchant.
    ''' </summary>
    Private Shared Sub WriteDisputedItems(ByVal User As String, ByVal ParamArray Accounts() As String)
        File.WriteAllLines(Inf("us" & User & "disp.inf"), Accounts.Select(Function(A) "EXP,12/1/2026,3/15/2024,Late Payment,Account or Ref. No.: " & A & ",Merchant Name or Source: Acme Store"))
    End Sub

    <Fact>
    Public Sub BuildLetterShowsAndSavesTheStatements()
        WriteDisputedItems("2", "AB1234")
        Dim Letter As String = Nothing
        Dim Saved As Boolean
        WithMainWindow(Sub(Main)
                           ' Switching to user 2 first means both the listed items and the
                           ' letter's sender block come from the us2 files.
                           ClickItem(Main, "User2ButtonItem")
                           OnDialog(Of Append)(Sub(A)
                                                   A.AppendAcctComboBox.SelectedIndex = 0
                                                   ' The item is chosen before the statement box is
                                                   ' entered. Entering it with no item chosen raises
                                                   ' the warning tested below.
                                                   A.AppendRichTextBox.Focus()
                                                   A.AppendRichTextBox.Text = "Paid on time."
                                                   ' No is queued as the answer to going on with
                                                   ' another item, so Add is followed directly by Fin,
                                                   ' which builds the letter.
                                                   OnMessage(DialogResult.No)
                                                   A.AppendAddButton.PerformClick()
                                                   A.AppendFinButton.PerformClick()
                                               End Sub)
                           ClickItem(Main, "AppendButtonItem")
                           Letter = Main.RichTextBoxPrintCtrl1.Text.Replace(vbCrLf, vbLf)
                           ' DispCButtonItem is read as a sign that the built letter was saved.
                           Saved = Main.DispCButtonItem.Enabled
                       End Sub)
        ' User 2's sender block holds more lines than user 1's in DisputeTests: a phone number, a
        ' second address and an SSN, each set off by blank lines.
        Assert.StartsWith("Carl D. Moore, Jr" & vbLf & "400 Elm Avenue" & vbLf & "Riverton, NJ 08077-6789" & vbLf & vbLf & vbLf &
                          "(856)555-0199" & vbLf & "PO Box 77, Riverton NJ 08077" & vbLf & vbLf & "SSN: 987-65-4321" & vbLf & vbLf &
                          "Experian" & vbLf & "P.O. BOX 4500" & vbLf & "ALLEN, TX 75013" & vbLf & vbLf & vbLf & Today.ToLongDateString & vbLf, Letter)
        ' The statement follows the item's type and account and the marker "-> Append with the
        ' following:".
        Assert.Contains("Late Payment Account or Ref. No.: AB1234 -> Append with the following:" & vbLf & "Paid on time." & vbLf, Letter)
        Assert.EndsWith("Sincerely," & vbLf & vbLf & vbLf & "Carl D. Moore" & vbLf, Letter)
        Assert.True(Saved)
        ' The report goes to the folder of the chosen user, and the temporary file is removed once
        ' the letter is built.
        Assert.True(File.Exists(DataDir & "ccmreports/createsusr2/appendreport.rtf"))
        Assert.False(File.Exists(Inf("Appendtmp.tmp")))
    End Sub

    <Fact>
    Public Sub YesMovesToTheNextItemUntilNoneIsLeftAndCancelDropsTheStatements()
        WriteDisputedItems("1", "AB1234", "CD5678")
        Dim Left() As Object = Nothing
        Dim Text As String = Nothing
        Dim AddOn As Boolean
        Dim Added() As String = Nothing
        WithMainWindow(Sub(Main)
                           OnDialog(Of Append)(Sub(A)
                                                   A.AppendAcctComboBox.SelectedIndex = 0
                                                   A.AppendRichTextBox.Focus()
                                                   A.AppendRichTextBox.Text = "Paid on time."
                                                   ' Answering Yes removes the used item from the list
                                                   ' and selects the next one, which the captured Items
                                                   ' and Text show.
                                                   OnMessage(DialogResult.Yes)
                                                   A.AppendAddButton.PerformClick()
                                                   Left = A.AppendAcctComboBox.Items.Cast(Of Object)().ToArray()
                                                   Text = A.AppendAcctComboBox.Text
                                                   A.AppendRichTextBox.Text = "Never late."
                                                   ' After the second Yes no item is left, so Add stays
                                                   ' disabled.
                                                   OnMessage(DialogResult.Yes)
                                                   A.AppendAddButton.PerformClick()
                                                   AddOn = A.AppendAddButton.Enabled
                                                   ' Both statements sit in the temporary file, six
                                                   ' lines for the two items, until Cancel deletes it.
                                                   Added = File.ReadAllLines(Inf("Appendtmp.tmp"))
                                                   A.AppendCancelButton.PerformClick()
                                               End Sub)
                           ClickItem(Main, "AppendButtonItem")
                       End Sub)
        ' This is the list entry's padding. "Late Payment" (12 characters) is padded to 13 with
        ' one space, and "3/15/2024" (9) is padded to 13 with four.
        Dim Second As String = "Late Payment 3/15/2024    Account or Ref. No.: CD5678"
        Assert.Equal({Second}, Left)
        Assert.Equal(Second, Text)
        Assert.False(AddOn)
        Assert.Equal(6, Added.Length)
        Assert.False(File.Exists(Inf("Appendtmp.tmp")))
    End Sub

    <Fact>
    Public Sub StatementBeforeAnItemWarnsAndKeepsAddOff()
        WriteDisputedItems("1", "AB1234")
        Dim AddOn As Boolean = True
        WithMainWindow(Sub(Main)
                           OnDialog(Of Append)(Sub(A)
                                                   ' Focusing the statement box before any item is
                                                   ' chosen raises the warning, so its OK answer is
                                                   ' queued first.
                                                   OnMessage(DialogResult.OK)
                                                   A.AppendRichTextBox.Focus()
                                                   ' DoEvents lets the events queued by the focus
                                                   ' change run before Add's state is read.
                                                   Application.DoEvents()
                                                   AddOn = A.AppendAddButton.Enabled
                                                   A.AppendCancelButton.PerformClick()
                                               End Sub)
                           ClickItem(Main, "AppendButtonItem")
                       End Sub)
        Assert.Equal("Entry Warning: Please Choose a Dispute Item.", Messages.Single().TrimEnd())
        Assert.False(AddOn)
    End Sub
End Class
