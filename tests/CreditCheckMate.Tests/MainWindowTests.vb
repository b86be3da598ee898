Imports CreditCheckMate

''' <summary>
''' Checks the main window: its start-up through My.Application, the dialogs it owns, and how the
''' bureau and user choices are written to Opdata.inf.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartsFromMyApplicationWithTheUsersName()
        Dim UserName As String = Nothing
        OnUiThread(Sub()
                       ' Run blocks until the main window closes, so the check is queued first and
                       ' runs once the window shows.
                       OnDialog(Of CCMrMain)(Sub(Main)
                                                 UserName = Main.UserLabelItem.Text
                                                 Main.Close()
                                             End Sub)
                       ' An empty argument list starts the program as it would start with no
                       ' command line.
                       Global.My.MyProject.Application.Run(New String() {})
                   End Sub)
        Assert.Equal("Ann B. Lee", UserName)
    End Sub

    ''' <summary>
    ''' The title counts only when the dialog's owner is Main, which ShowDialog(Me) sets. Otherwise
    ''' Nothing is returned and the comparison fails.
    ''' </summary>
    Private Shared Function TitleOfDialog(Of T As Form)(ByVal Main As CCMrMain, ByVal ItemName As String) As String
        Dim Title As String = Nothing
        OnDialog(Of T)(Sub(D)
                           If D.Owner Is Main Then Title = D.Text
                           D.Close()
                       End Sub)
        ClickItem(Main, ItemName)
        Return Title
    End Function

    <Fact>
    Public Sub OpensEachDialogOverTheMainWindow()
        Dim Titles As New List(Of String)
        WithMainWindow(Sub(Main)
                           Titles.Add(TitleOfDialog(Of Dispute1)(Main, "DisputeButtonItem"))
                           Titles.Add(TitleOfDialog(Of Append)(Main, "AppendButtonItem"))
                           Titles.Add(TitleOfDialog(Of AgencyEdit)(Main, "AgencyButtonItem"))
                           Titles.Add(TitleOfDialog(Of About)(Main, "AboutButtonItem"))
                       End Sub)
        ' Dispute1's title names the bureau in Opdata.inf; Experian is the shipped choice.
        Assert.Equal({"  Disputed Item for [Experian Letter]", "Append To Dispute Item Letter", " Credit Bureau Edit", "  About CreditCheckMate"}, Titles)
    End Sub

    <Fact>
    Public Sub BureauChoiceRewritesTheFifthFieldAndTitlesDispute1()
        Dim Title As String = Nothing
        WithMainWindow(Sub(Main)
                           ClickItem(Main, "TransUnionButtonItem")
                           Title = TitleOfDialog(Of Dispute1)(Main, "DisputeButtonItem")
                       End Sub)
        Assert.Equal("Friday,January,10,1,2", File.ReadAllLines(Inf("Opdata.inf"))(0))
        Assert.Equal("  Disputed Item for [TransUnion Letter]", Title)
    End Sub

    <Fact>
    Public Sub UserChoiceRewritesTheFourthFieldAndShowsTheUser()
        Dim UserName As String = Nothing
        WithMainWindow(Sub(Main)
                           ClickItem(Main, "User2ButtonItem")
                           UserName = Main.UserLabelItem.Text
                       End Sub)
        Assert.Equal("Friday,January,10,2,1", File.ReadAllLines(Inf("Opdata.inf"))(0))
        Assert.Equal("Carl D. Moore", UserName)
    End Sub

    <Fact>
    Public Sub AppendListsTheChosenBureausDisputedItems()
        ' Two of the three records belong to Experian, the shipped bureau choice, so the
        ' TransUnion line must be skipped.
        File.WriteAllLines(Inf("us1disp.inf"), {
            "EXP,12/1/2026,3/15/2024,Late Payment,Account or Ref. No.: AB1234,Merchant Name or Source: Acme",
            "TRA,12/1/2026,1/2/2023,Collection,Account or Ref. No.: CD99,Merchant Name or Source: Xyz",
            "EXP,12/1/2026,11/30/2022,Inquiry,Account or Ref. No.: EF5,Merchant Name or Source: Bank"})
        Dim Items() As String = Nothing
        Dim Text As String = Nothing
        WithMainWindow(Sub(Main)
                           OnDialog(Of Append)(Sub(A)
                                                   Items = A.AppendAcctComboBox.Items.Cast(Of String)().ToArray()
                                                   Text = A.AppendAcctComboBox.Text
                                                   A.Close()
                                               End Sub)
                           ClickItem(Main, "AppendButtonItem")
                       End Sub)
        ' The file's order is kept. "Inquiry" (7 characters) is padded with six spaces to 13, and
        ' "11/30/2022" (10) with three.
        Assert.Equal({"Late Payment 3/15/2024    Account or Ref. No.: AB1234", "Inquiry      11/30/2022   Account or Ref. No.: EF5"}, Items)
        ' The main window sets the prompt "Select" before showing the dialog, so no item starts
        ' selected.
        Assert.Equal("Select", Text)
    End Sub
End Class
