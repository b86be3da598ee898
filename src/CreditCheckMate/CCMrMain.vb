Imports System.IO

Namespace CreditCheckMate
''' <summary>
''' The main window: the letter view that Dispute1 and Append fill, the user's name, and the
''' buttons that open the dialogs. The bureau and user choices are the fifth and fourth fields of
''' the first line of Opdata.inf, where the dialogs read them.
''' </summary>
Public Class CCMrMain
    Private ReadOnly InfPath As String = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2) & "\Program Files\Renrarix\ccm\inf\"

    Private Function ReadOpData() As String()
        Return Split(File.ReadAllLines(InfPath & "Opdata.inf")(0), ",")
    End Function

    Private Sub WriteOpData(ByVal FieldNo As Integer, ByVal Value As String)
        Dim Lines() As String = File.ReadAllLines(InfPath & "Opdata.inf")
        Dim Fields() As String = Split(Lines(0), ",")
        Fields(FieldNo) = Value
        Lines(0) = Join(Fields, ",")
        File.WriteAllLines(InfPath & "Opdata.inf", Lines)
    End Sub

    ''' <summary>
    ''' As in the dialogs, user "2" has the us2 files and any other value the us1 files.
    ''' </summary>
    Private Function UserFile(ByVal Kind As String) As String
        Return InfPath & "us" & IIf(ReadOpData()(3) = "2", "2", "1") & Kind & ".inf"
    End Function

    ''' <summary>
    ''' The name as the sender block writes it, for example "Ann B. Lee".
    ''' </summary>
    Private Sub ShowUser()
        Dim Info() As String = File.ReadAllLines(UserFile("info"))
        If LTrim(Info(1)) <> "" Then Info(1) = Info(1) & ". "
        UserLabelItem.Text = Info(0) & " " & Info(1) & Info(2)
    End Sub

    Private Sub ShowDialogOf(ByVal Dialog As Form)
        Using Dialog
            Dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub CCMrMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Choice As Integer = Val(ReadOpData()(4))
        If Choice >= 1 AndAlso Choice <= 3 Then BureauButtonItem.Text = "Bureau: " & BureauButtonItem.SubItems(Choice - 1).Text
        ShowUser()
    End Sub

    Private Sub BureauChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExperianButtonItem.Click, TransUnionButtonItem.Click, EquifaxButtonItem.Click
        WriteOpData(4, CStr(BureauButtonItem.SubItems.IndexOf(sender) + 1))
        BureauButtonItem.Text = "Bureau: " & sender.Text
    End Sub

    Private Sub UserChoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles User1ButtonItem.Click, User2ButtonItem.Click
        WriteOpData(3, CStr(UserButtonItem.SubItems.IndexOf(sender) + 1))
        ShowUser()
    End Sub

    Private Sub DisputeButtonItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisputeButtonItem.Click
        ShowDialogOf(New Dispute1)
    End Sub

    ''' <summary>
    ''' Lists the chosen bureau's records of the user's dispute file, as Append reads them: the type
    ''' and the reported date padded to 13 characters each, then the account field.
    ''' </summary>
    Private Sub AppendButtonItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppendButtonItem.Click
        Dim AppendForm As New Append
        Dim DispFile As String = UserFile("disp")
        Dim Code As String = Choose(Val(ReadOpData()(4)), "EXP", "TRA", "EQU")
        If File.Exists(DispFile) Then
            For Each Record As String In File.ReadAllLines(DispFile)
                Dim Fields() As String = Split(Record, ",")
                If Fields(0) = Code Then AppendForm.AppendAcctComboBox.Items.Add(LSet(Fields(3), 13) & LSet(Fields(2), 13) & Fields(4))
            Next
        End If
        AppendForm.AppendAcctComboBox.Text = "Select"
        ShowDialogOf(AppendForm)
    End Sub

    Private Sub AgencyButtonItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgencyButtonItem.Click
        ShowDialogOf(New AgencyEdit)
    End Sub

    Private Sub AboutButtonItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutButtonItem.Click
        ShowDialogOf(New About)
    End Sub
End Class
End Namespace
