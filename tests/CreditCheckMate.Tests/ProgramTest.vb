Imports System.Threading
Imports CreditCheckMate

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts on the shipped data in the program's folder, which is put back as it was
''' afterwards, and drives the program's forms on a thread of its own, so that the default forms
''' (My.Forms) are new.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable
    Protected Shared ReadOnly DataDir As String = Left(AppDomain.CurrentDomain.BaseDirectory, 2) & "/Program Files/Renrarix/ccm/"
    Private ReadOnly Saved As New Dictionary(Of String, Byte())
    ''' <summary>"caption: text" of each message box the tests answered, in order.</summary>
    Protected Shared ReadOnly Messages As New List(Of String)

    Protected Sub New()
        Dim Shipped() As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "inf"))
        For Each Name In Directory.GetFiles(DataDir, "*", SearchOption.AllDirectories)
            Saved(Name) = File.ReadAllBytes(Name)
            File.Delete(Name)
        Next
        For Each Name In Shipped
            File.Copy(Name, Inf(Path.GetFileName(Name)))
        Next
        Messages.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Name In Directory.GetFiles(DataDir, "*", SearchOption.AllDirectories)
            File.Delete(Name)
        Next
        For Each Pair In Saved
            File.WriteAllBytes(Pair.Key, Pair.Value)
        Next
    End Sub

    Protected Shared Function Inf(ByVal Name As String) As String
        Return DataDir & "inf/" & Name
    End Function

    ''' <summary>
    ''' Runs Steps on a new thread. An exception in a form's event ends the thread's loops and
    ''' fails the test.
    ''' </summary>
    Protected Shared Sub OnUiThread(ByVal Steps As Action)
        Dim Failure As Exception = Nothing
        Dim Handler As ThreadExceptionEventHandler = Sub(s, e)
                                                         Failure = If(Failure, e.Exception)
                                                         Application.ExitThread()
                                                     End Sub
        Dim UiThread As New Thread(Sub()
                                       AddHandler Application.ThreadException, Handler
                                       Try
                                           Steps()
                                       Catch ex As Exception
                                           Failure = If(Failure, ex)
                                       Finally
                                           RemoveHandler Application.ThreadException, Handler
                                           For Each Left As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                               Left.Dispose()
                                           Next
                                       End Try
                                   End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        Assert.True(UiThread.Join(60000), "the forms did not return")
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString())
    End Sub

    ''' <summary>
    ''' Shows the main window, the program's default instance, and runs Steps with it.
    ''' </summary>
    Protected Shared Sub WithMainWindow(ByVal Steps As Action(Of CCMrMain))
        OnUiThread(Sub()
                       Dim Main As CCMrMain = Global.My.MyProject.Forms.CCMrMain
                       Main.Show()
                       Steps(Main)
                       Main.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a button item of the main window's bar, or one of its drop-down items.
    ''' </summary>
    Protected Shared Sub ClickItem(ByVal Main As CCMrMain, ByVal Name As String)
        Dim Items = CType(Main.MainBar, ToolStrip).Items.Cast(Of ToolStripItem)()
        Items.Concat(Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(M) M.DropDownItems.Cast(Of ToolStripItem)())).First(Function(I) I.Name = Name).PerformClick()
    End Sub

    ''' <summary>
    ''' Fills Dispute1's boxes as a user does, picking the type, unless it is "", from its list;
    ''' entering the merchant box loads the type's reason.
    ''' </summary>
    Protected Shared Sub FillItem(ByVal D As Dispute1, ByVal Type As String, ByVal Month As String, ByVal Day As String, ByVal Year As String, ByVal Account As String)
        If Type <> "" Then D.DisComboBox.SelectedIndex = D.DisComboBox.FindString(Type)
        D.RepMMComboBox.Text = Month
        D.RepDDComboBox.Text = Day
        D.RepYYTextBox.Text = Year
        D.AcctTextBox.Text = Account
        D.MerchTextBox.Text = "acme store"
        D.MerchTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Writes one item through Dispute1, opened from the main window, answers No to another
    ''' item, builds the letter and returns it.
    ''' </summary>
    Protected Shared Function WriteDisputeLetter(ByVal Main As CCMrMain) As String
        OnDialog(Of Dispute1)(Sub(D)
                                  FillItem(D, "Late Payment", "3", "15", "2024", "ab1234")
                                  OnMessage(DialogResult.No)
                                  D.AddButton.PerformClick()
                                  D.FinButton.PerformClick()
                              End Sub)
        ClickItem(Main, "DisputeButtonItem")
        Return Main.RichTextBoxPrintCtrl1.Text.Replace(vbCrLf, vbLf)
    End Function

    ''' <summary>
    ''' A modal dialog holds the thread until it closes: once a T shows, a timer hands it to Answer.
    ''' </summary>
    Protected Shared Sub OnDialog(Of T As Form)(ByVal Answer As Action(Of T))
        WhenShown(Function(F) TypeOf F Is T, Sub(F) Answer(CType(F, T)))
    End Sub

    ''' <summary>
    ''' Answers the next message box with Reply and records its caption and text.
    ''' </summary>
    Protected Shared Sub OnMessage(ByVal Reply As DialogResult)
        WhenShown(Function(F) F.GetType().Name = "MessageBoxForm",
                  Sub(F)
                      Messages.Add(F.Text & ": " & CStr(F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                      F.DialogResult = Reply
                  End Sub)
    End Sub

    Private Shared Sub WhenShown(ByVal Match As Func(Of Form, Boolean), ByVal Answer As Action(Of Form))
        Dim Waiting As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Waiting.Tick, Sub()
                                     Dim Shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F.Visible AndAlso Match(F))
                                     If Shown Is Nothing Then Return
                                     Waiting.Dispose()
                                     Answer(Shown)
                                 End Sub
        Waiting.Start()
    End Sub
End Class
