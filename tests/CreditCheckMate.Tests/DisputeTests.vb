Imports CreditCheckMate

''' <summary>
''' Checks Dispute1, which collects disputed items, checks each entry, and builds, shows and saves
''' the letter.
''' </summary>
Public Class DisputeTests
    Inherits ProgramTest

    <Fact>
    Public Sub BuildLetterShowsSavesAndKeepsTheItems()
        Dim Letter As String = Nothing
        Dim Saved As Boolean
        WithMainWindow(Sub(Main)
                           Letter = WriteDisputeLetter(Main)
                           Saved = Main.DispCButtonItem.Enabled
                       End Sub)
        Assert.StartsWith("Ann B. Lee" & vbLf & "12 Oak Street, Apt 4" & vbLf & "Springfield, IL 62701" & vbLf & vbLf & "Experian" & vbLf & "P.O. BOX 4500" & vbLf & "ALLEN, TX 75013" & vbLf, Letter)
        Assert.Contains(Today.ToLongDateString & vbLf, Letter)
        ' The type's standard reason, D002LP, follows the item's lines. Its line breaks are
        ' normalised like the letter's.
        Assert.Contains("3/15/2024 Late Payment - Account or Ref. No.: AB1234" & vbLf & "Merchant Name or Source: Acme Store" & vbLf & Dispute1.D002LP.Replace(vbCrLf, vbLf), Letter)
        Assert.EndsWith("Sincerely," & vbLf & vbLf & vbLf & "Ann B. Lee" & vbLf, Letter)
        Assert.True(Saved)
        ' The saved record holds the bureau code, today's short date, the reported date, the type,
        ' the account upper-cased ("ab1234" becomes "AB1234") and the merchant title-cased.
        Assert.Equal({"EXP," & Today.ToShortDateString & ",3/15/2024,Late Payment,Account or Ref. No.: AB1234,Merchant Name or Source: Acme Store"}, File.ReadAllLines(Inf("us1disp.inf")))
        Assert.True(File.Exists(DataDir & "ccmreports/createsusr1/dispreport.rtf"))
        Assert.False(File.Exists(Inf("Disptmp.tmp")))
    End Sub

    <Fact>
    Public Sub YesClearsTheFieldsAndCancelDropsTheItems()
        Dim Cleared As String = Nothing
        Dim Added() As String = Nothing
        Dim Letter As String = Nothing
        WithMainWindow(Sub(Main)
                           OnDialog(Of Dispute1)(Sub(D)
                                                     ' The item typed here is later cancelled; its
                                                     ' account appears in the letter upper-cased, hence
                                                     ' the check for "XY999".
                                                     FillItem(D, "Collection", "5", "1", "2023", "xy999")
                                                     OnMessage(DialogResult.Yes)
                                                     D.AddButton.PerformClick()
                                                     ' Yes clears the date, account and merchant boxes
                                                     ' ready for the next item, so their joined text is
                                                     ' empty.
                                                     Cleared = D.RepMMComboBox.Text & D.RepDDComboBox.Text & D.RepYYTextBox.Text & D.AcctTextBox.Text & D.MerchTextBox.Text
                                                     Added = File.ReadAllLines(Inf("Disptmp.tmp"))
                                                     ' Cancel drops the items gathered in Disptmp.tmp.
                                                     ' The letter built next therefore holds only its own
                                                     ' item, and the dispute file gains one line.
                                                     D.CanButton.PerformClick()
                                                 End Sub)
                           ClickItem(Main, "DisputeButtonItem")
                           Letter = WriteDisputeLetter(Main)
                       End Sub)
        Assert.Equal("", Cleared)
        Assert.Single(Added)
        Assert.DoesNotContain("XY999", Letter)
        Assert.Single(File.ReadAllLines(Inf("us1disp.inf")))
    End Sub

    ''' <summary>
    ''' Each row leaves one entry wrong. Add shows that check's warning and writes no temporary
    ''' file. "Select" is the list's prompt, "" chooses nothing, 1969 is too early, "201" has three
    ''' digits, "next" becomes a future year, and " ab" is a too-short account.
    ''' </summary>
    <Theory>
    <InlineData("Select", "3", "15", "2024", "ab1234", "Please Choose a Dispute Item")>
    <InlineData("", "3", "15", "2024", "ab1234", "Please Choose a Dispute Item")>
    <InlineData("Inquiry", "", "15", "2024", "ab1234", "Please Enter the Month.")>
    <InlineData("Inquiry", "3", "", "2024", "ab1234", "Please Enter the Day.")>
    <InlineData("Inquiry", "3", "15", "1969", "ab1234", "Please Enter the correct year.")>
    <InlineData("Inquiry", "3", "15", "201", "ab1234", "Please Enter the correct year.")>
    <InlineData("Inquiry", "3", "15", "next", "ab1234", "Please Enter the correct year.")>
    <InlineData("Inquiry", "3", "15", "2024", " ab", "Please Enter the correct Account or Ref. No.")>
    Public Sub AddStopsWithItsWarning(ByVal Type As String, ByVal Month As String, ByVal Day As String, ByVal Year As String, ByVal Account As String, ByVal Warning As String)
        ' InlineData needs constants, so next year is worked out when the row runs.
        If Year = "next" Then Year = CStr(Today.Year + 1)
        OnUiThread(Sub()
                       ' The dialog is shown on its own, without the main window, because only
                       ' Add's checks are under test.
                       Using D As New Dispute1
                           D.Show()
                           FillItem(D, Type, Month, Day, Year, Account)
                           OnMessage(DialogResult.OK)
                           D.AddButton.PerformClick()
                       End Using
                   End Sub)
        Assert.Equal("Entry Warning: " & Warning, Messages.Single().TrimEnd())
        Assert.False(File.Exists(Inf("Disptmp.tmp")))
    End Sub

    ''' <summary>
    ''' The day is clipped to the month's length: 31 April gives 30, 29 February 2023 gives 28, and
    ''' 31 February in leap year 2024 gives 29.
    ''' </summary>
    <Theory>
    <InlineData("4", "31", "2024", "30")>
    <InlineData("2", "29", "2023", "28")>
    <InlineData("2", "31", "2024", "29")>
    Public Sub DayIsFittedToTheMonth(ByVal Month As String, ByVal Day As String, ByVal Year As String, ByVal Fitted As String)
        Dim Result As String = Nothing
        OnUiThread(Sub()
                       Using D As New Dispute1
                           D.RepMMComboBox.Text = Month
                           D.RepDDComboBox.Text = Day
                           D.RepYYTextBox.Text = Year
                           D.ChkLeapYear()
                           Result = D.RepDDComboBox.Text
                       End Using
                   End Sub)
        Assert.Equal(Fitted, Result)
    End Sub

    <Fact>
    Public Sub RightClickMenuEditsTheReason()
        Dim Steps As New List(Of String)
        OnUiThread(Sub()
                       Using D As New Dispute1
                           D.Show()
                           FillItem(D, "Late Payment", "3", "15", "2024", "ab1234")
                           ' The account box's menu too acts on the reason.
                           Dim Menu As ContextMenuStrip = D.AcctTextBox.ContextMenuStrip
                           ' Cut removes the first two characters, and Copy then takes the new
                           ' first four, "have". Pasting at position 0 doubles them.
                           D.DisRichTextBox.Select(0, 2)
                           Menu.Items("CutButtonItem").PerformClick()
                           Steps.Add(D.DisRichTextBox.Text.Substring(0, 7))
                           D.DisRichTextBox.Select(0, 4)
                           Menu.Items("CopyButtonItem").PerformClick()
                           D.DisRichTextBox.Select(0, 0)
                           Menu.Items("PasteButtonItem").PerformClick()
                           Steps.Add(D.DisRichTextBox.Text.Substring(0, 8))
                           ' Mono's RichTextBox does not undo with WordWrap off, as this box has it:
                           ' what is seen is that Undo empties the undo buffer.
                           Steps.Add(D.DisRichTextBox.CanUndo.ToString())
                           Menu.Items("UndoButtonItem").PerformClick()
                           ' Undo is seen only through CanUndo turning False.
                           Steps.Add(D.DisRichTextBox.CanUndo.ToString())
                       End Using
                   End Sub)
        Assert.Equal({"have no", "havehave", "True", "False"}, Steps)
    End Sub
End Class
