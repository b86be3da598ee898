' Builds a credit report dispute letter from items the user enters one at a time on this form.
' AddButton_Click checks each item's type, date, account and merchant, appends its letter text to
' the Shared AddItemLtr and writes a comma line to Disptmp.tmp. The Shared ContAdd flag decides
' whether the next item extends the list or restarts it. FinButton_Click then reads the settings,
' bureau address and user profile files under the drive's Program Files folder, assembles
' HeaderPara into the main form's print control, moves Disptmp.tmp's lines into a per-user log and
' saves the letter as RTF. CanButton_Click drops the pending items by deleting Disptmp.tmp.
Imports System.IO

Namespace CreditCheckMate
Public Class Dispute1
    ''' <summary>
    ''' Shared by every instance of the form. While it is True, AddButton_Click appends to
    ''' AddItemLtr instead of resetting it, and DisRichTextBox_Enter leaves the date fields in
    ''' whatever state they are in.
    ''' </summary>
    Public Shared ContAdd As Boolean = False
    ''' <summary>
    ''' The whole letter text, rebuilt by FinButton_Click in this order: sender block, bureau
    ''' address, date, salutation, HeaderLine, the items, then the closing.
    ''' </summary>
    Public Shared HeaderPara As String = ""
    Public Shared SirMam As String = "Dear Sir/Madam," & ControlChars.NewLine
    ''' <summary>
    ''' FinButton_Click replaces every "#U" in the finished letter with the main form's user label,
    ''' so a "#U" anywhere else in the text would be replaced too.
    ''' </summary>
    Public Shared SalitPara As String = "Sincerely," + ControlChars.NewLine + ControlChars.NewLine + ControlChars.NewLine + "#U" + ControlChars.NewLine
    ''' <summary>
    ''' Letter text of every item added since the list was last reset. Each item contributes a date,
    ''' type and account line, a merchant line and its dispute paragraph.
    ''' </summary>
    Public Shared AddItemLtr As String = ""
    ''' <summary>
    ''' Holds only the latest item as one comma-separated line. It is overwritten on each add and
    ''' written to Disptmp.tmp.
    ''' </summary>
    Public Shared AddItemFile As String = ""
    ''' <summary>
    ''' Canned dispute paragraphs, each ending in a line break. MerchTextBox_Enter copies one into
    ''' DisRichTextBox by matching DisComboBox's trimmed text, and the user may edit it before
    ''' adding the item.
    ''' </summary>
    Public Shared D001IN As String = "I have no documentation  of ever doing business with this company" & ControlChars.NewLine & _
            "for the purpose of Credit, Insurance, Employment, License or as a" & ControlChars.NewLine & _
            "result of a Court Order or  giving my  permission, therefore this" & ControlChars.NewLine & _
            "entry does not comply with The Fair Credit Reporting Act sections" & ControlChars.NewLine & _
            "609(a)(5) [§ 1681g]. Please remove this inquiry." & ControlChars.NewLine
    Public Shared D002LP As String = "I have no documentation of being delinquent with this account.  Please remove." & ControlChars.NewLine
    Public Shared D003RE As String = "This was resolved directly with the dealership.  Please  remove this item." & ControlChars.NewLine
    Public Shared D004CO As String = "I have no documentation of an assignment to this collection" + ControlChars.NewLine + _
            "agency  and  my  account was  resolved  directly  with  the" & ControlChars.NewLine & _
            "merchant.  Please remove." & ControlChars.NewLine
    Public Shared D005CH As String = "I have no documentation of being delinquent with this" + ControlChars.NewLine + _
            "account or notification of  a  charge-off/profit-loss." + ControlChars.NewLine + _
            "Please remove." + ControlChars.NewLine
    Public Shared D006TX As String = "I do not have any record that indicates this information" + ControlChars.NewLine + _
            "belongs to me.  I have never been notified of a tax lien" + ControlChars.NewLine + _
            "imposed on me for this account. Please remove." + ControlChars.NewLine
    Public Shared D007JD As String = "I have no documentation of this judgment belonging to me." + ControlChars.NewLine + _
            "Please remove." + ControlChars.NewLine
    Public Shared D008BK As String = "I have no documentation of this bankruptcy belonging to me." + ControlChars.NewLine + _
            "Please remove." + ControlChars.NewLine
    Public Shared D009SN As String = "I have no documentation of ever using/doing business with" + ControlChars.NewLine + _
            "this number.  Please remove." + ControlChars.NewLine
    ''' <summary>
    ''' Fixed opening paragraph that follows the salutation in every letter.
    ''' </summary>
    Public Shared HeaderLine As String = "Recently I obtained a copy of my credit report, and I am " & ControlChars.NewLine & _
        "requesting that the following items be investigated as these" & ControlChars.NewLine & _
        "disputes to the foregoing item are not frivolous or irrelevant." & ControlChars.NewLine & _
        "They are being reported improperly and need to be " & ControlChars.NewLine & _
        "changed/removed to reflect my true and accurate credit" & ControlChars.NewLine & _
        "history. Thank you for your time and attention in this matter." & ControlChars.NewLine & _
        "I look forward to receiving an updated report as soon as possible. " & ControlChars.NewLine & _
        "Please send the Report to my current address shown above." & ControlChars.NewLine & ControlChars.NewLine & _
        "I have enclosed the appropriate documents as proof of my" & ControlChars.NewLine & _
        "current address." & ControlChars.NewLine
    Private Sub RepDDComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RepDDComboBox.KeyPress
        ' The comparison is made as strings, so a one-character key never equals "225" and every
        ' typed key is marked handled; the value can only be picked from the list.
        If e.KeyChar <> "225" Then
            e.Handled = True
        End If
    End Sub
    Private Sub RepMMComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RepMMComboBox.KeyPress
        If e.KeyChar <> "225" Then
            e.Handled = True
        End If
        ' Leading spaces are stripped from the month text after each key press.
        RepMMComboBox.Text = LTrim(RepMMComboBox.Text)
    End Sub

    Private Sub AcctTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AcctTextBox.Enter
    End Sub
    ''' <summary>
    ''' Clamps the chosen day to the chosen month before the year check. February days 29 to 31
    ''' become 29, and day 31 in months 4, 6, 9 and 11 becomes 30. Months are matched as text, so
    ''' "02" or " 4" is not recognized.
    ''' </summary>
    Public Sub ChkLeapYear()
        Dim Nd As String
        Dim TestDate As Boolean
        Dim pass As Boolean

        If RepMMComboBox.Text = "2" Then
            If RepDDComboBox.Text = "29" OrElse RepDDComboBox.Text = "30" OrElse RepDDComboBox.Text = "31" Then
                pass = True
            Else
                pass = False
            End If
            If pass = True Then
                RepDDComboBox.Text = "29"
            Else
                RepDDComboBox.Text = RepDDComboBox.Text
            End If
        End If

        If RepMMComboBox.Text = "4" OrElse RepMMComboBox.Text = "6" OrElse RepMMComboBox.Text = "9" OrElse RepMMComboBox.Text = "11" Then
            If RepDDComboBox.Text = "31" Then
                RepDDComboBox.Text = "30"
            End If
        End If

        Nd = ""
        ' For example, month "2", day "31" and year "2023" first become 2/29/2023, which is not a
        ' real date, so IsDate fails and the day drops to 28. An empty or partial year also fails
        ' the check.
        Nd = "#" + RepMMComboBox.Text + "/" + RepDDComboBox.Text + "/" + RepYYTextBox.Text + "#"
        TestDate = IsDate(Nd)
        If RepMMComboBox.Text = "2" AndAlso RepDDComboBox.Text = "29" Then
            If TestDate = True Then
                RepDDComboBox.Text = "29"
            Else
                RepDDComboBox.Text = "28"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entering the merchant box reloads DisRichTextBox with the canned paragraph for the chosen
    ''' type, which discards any earlier edits there. A type not in the list leaves the box empty.
    ''' Add is enabled and Finish disabled until the item is added.
    ''' </summary>
    Private Sub MerchTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MerchTextBox.Enter
        Dim TempString1 As String
        DisRichTextBox.Enabled = True
        DisRichTextBox.Clear()
        DisRichTextBox.RightMargin = 457
        TempString1 = RTrim(DisComboBox.Text)

        If TempString1 = "Inquiry" Then
            DisRichTextBox.Text = D001IN
        ElseIf TempString1 = "Wrong SSN" Then
            DisRichTextBox.Text = D009SN
        ElseIf TempString1 = "Late Payment" Then
            DisRichTextBox.Text = D002LP
        ElseIf TempString1 = "Repossession" Then
            DisRichTextBox.Text = D003RE
        ElseIf TempString1 = "Collection" Then
            DisRichTextBox.Text = D004CO
        ElseIf TempString1 = "Charge Off" Then
            DisRichTextBox.Text = D005CH
        ElseIf TempString1 = "Tax Lien" Then
            DisRichTextBox.Text = D006TX
        ElseIf TempString1 = "Judgement" Then
            DisRichTextBox.Text = D007JD
        ElseIf TempString1 = "Bankruptcy" Then
            DisRichTextBox.Text = D008BK
        End If
        AddButton.Enabled = True
        AddButton.BackColor = Color.LightGray
        FinButton.Enabled = False
        FinButton.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Only while ContAdd is False does moving into the paragraph lock the date fields and open the
    ''' account box. During continued adding the fields keep their state.
    ''' </summary>
    Private Sub DisRichTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisRichTextBox.Enter
        If ContAdd <> True Then
            AcctTextBox.Enabled = True
            RepMMComboBox.Enabled = False
            RepDDComboBox.Enabled = False
            RepYYTextBox.Enabled = False
        End If
    End Sub


    Private Sub RepYYTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepYYTextBox.Enter
    End Sub

    Private Sub FinButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FinButton.Click
        ' Reads three data files in turn: settings, bureau addresses and user profile. It then
        ' assembles the letter. Each file must exist and have the expected layout, or the reader
        ' or the array indexing throws.
        Dim TempDir As String
        Dim Temp5 As String = ""
        Dim Path As String
        Dim AgencyType As String
        Dim ConvOpChoice As String
        Dim SendName As String
        Dim SenderData As String
        Dim SenderLine As String
        Dim P01Type As String
        Dim P02AgentAttn As String
        Dim P03AgentName As String
        Dim P04AgentAddr1 As String
        Dim P05AgentAddr2 As String
        Dim P06AgentCity As String
        Dim P07AgentST As String
        Dim P08AgentZip As String
        Dim TheAdressLine As String
        Dim UserOpt As String
        Dim i As Integer
        Dim LineNo As Integer
        Dim UsName() As String
        Dim InDate As String
        Dim InDir As String
        Dim InTempFile As String
        Dim PosFile As String
        Dim UsFirst As String
        Dim UsName1 As String
        Dim UsLast As String
        Dim UsSuffix As String
        Dim UsSsn1 As String
        Dim UsSsn2 As String
        Dim UsSsn3 As String
        Dim UsDrctry2 As String
        Dim PlusParaDis As String
        Dim PlusDataDis As String
        Dim UsAddr1 As String
        Dim UsAddr2 As String
        Dim UsCity As String
        Dim UsState As String
        Dim UsZip As String
        Dim UsFile1 As String
        Dim UsFile2 As String
        Dim UsZip4 As String
        Dim UsHedData1 As String
        Dim UsHedData2 As String
        Dim UsHedData3 As String
        Dim UsHedData4 As String
        Dim UsOpt As String
        Dim UsHedPara1 As String
        Dim UsHedPara2 As String
        Dim SalutaryData As String

        AgencyType = ""
        ' Only the drive part of the program folder is kept, for example "D:" from "D:\Apps\".
        ' Every data file is then looked up under that drive's Program Files tree.
        Path = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        ' The first line of Opdata.inf must hold at least five comma fields. Field 3 picks the
        ' user's files and field 4 picks the bureau; fewer fields make the indexing throw.
        Dim TxtOpData As StreamReader = New StreamReader(Path & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        Temp5 = TxtOpData.ReadLine()
        Dim SplitArray5 = Split(Temp5, ",")
        TempDir = SplitArray5(0)
        InDate = SplitArray5(1)
        InDir = SplitArray5(2)
        UserOpt = SplitArray5(3)
        ConvOpChoice = SplitArray5(4)
        TxtOpData.Close()

        ' Bureau choice "1", "2" or "3" maps to the three-letter code looked up in AgencyInfo.inf
        ' and sets the title. New and AddButton_Click use the same mapping.
        If ConvOpChoice = "1" Then
            AgencyType = "EXP"
            Me.Text = "  Disputed Item for [Experian Letter]"
        End If
        If ConvOpChoice = "2" Then
            AgencyType = "TRA"
            Me.Text = "  Disputed Item for [TransUnion Letter]"
        End If
        If ConvOpChoice = "3" Then
            AgencyType = "EQU"
            Me.Text = "  Disputed Item for [Equifax Letter]"
        End If

        i = 0
        P01Type = ""
        P02AgentAttn = ""
        P03AgentName = ""
        P04AgentAddr1 = ""
        P05AgentAddr2 = ""
        P06AgentCity = ""
        P07AgentST = ""
        P08AgentZip = ""
        SenderLine = ""

        ' AgencyInfo.inf must contain a line of at least eight comma fields whose first field
        ' equals AgencyType. The loop keeps only the last line read, which is the matching one. If
        ' ConvOpChoice is not 1, 2 or 3, AgencyType stays "" and only a line with an empty first
        ' field matches.
        Dim TxtAgInfo As StreamReader = New StreamReader(Path & "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        Do
            ' If no line matches, reading past the end gives Nothing, which Split turns into a
            ' single empty field, so the indexing that follows throws.
            SenderLine = TxtAgInfo.ReadLine()
            SplitArray5 = Split(SenderLine, ",")
            P01Type = SplitArray5(0)
            P02AgentAttn = SplitArray5(1)
            P03AgentName = SplitArray5(2)
            P04AgentAddr1 = SplitArray5(3)
            P05AgentAddr2 = SplitArray5(4)
            P06AgentCity = SplitArray5(5)
            P07AgentST = SplitArray5(6)
            P08AgentZip = SplitArray5(7)

            If LTrim(P02AgentAttn) <> "" Then P02AgentAttn = LTrim(P02AgentAttn) + ControlChars.NewLine
            If LTrim(P05AgentAddr2) <> "" Then P05AgentAddr2 = LTrim(P05AgentAddr2) + ControlChars.NewLine

            ' As an example, fields name, addr1, addr2, city, ST and zip give "name", "addr1"
            ' and "addr2" on separate lines, then "city, ST zip" and a blank line. The addr2
            ' line is left out when that field is blank.
            SendName = P03AgentName & ControlChars.NewLine & P04AgentAddr1 & ControlChars.NewLine & _
            P05AgentAddr2 & P06AgentCity & ", " & P07AgentST & " " & P08AgentZip & ControlChars.NewLine & ControlChars.NewLine
        Loop Until SplitArray5(0) = AgencyType
        TxtAgInfo.Close()

        ' Fifty-two slots, indexes 0 to 51, one per line read below. A shorter file leaves the
        ' later slots as Nothing, because ReadLine returns Nothing at end of file.
        ReDim UsName(51)

        ' User option "2" selects the second profile and dispute log. Every other value, including
        ' "1", falls back to the first.
        If UserOpt = "1" Then
            InTempFile = Path & "\Program Files\Renrarix\ccm\inf\us1info.inf"
            PosFile = Path & "\Program Files\Renrarix\ccm\inf\us1disp.inf"
        Else
            If UserOpt = "2" Then
                InTempFile = Path & "\Program Files\Renrarix\ccm\inf\us2info.inf"
                PosFile = Path & "\Program Files\Renrarix\ccm\inf\us2disp.inf"
            Else
                InTempFile = Path & "\Program Files\Renrarix\ccm\inf\us1info.inf"
                PosFile = Path & "\Program Files\Renrarix\ccm\inf\us1disp.inf"
            End If
        End If
        Dim TxtUsInfo As StreamReader = New StreamReader(InTempFile)
        For LineNo = 1 To 52
            TheAdressLine = TxtUsInfo.ReadLine()
            UsName(LineNo - 1) = TheAdressLine
        Next
        ' Lines are read by fixed position: 0 to 3 feed the name, 10 to 15 the address, and 18 to
        ' 22 the optional header.
        UsFirst = UsName(0)
        UsName1 = UsName(1)
        UsLast = UsName(2)
        UsSuffix = UsName(3)
        UsSsn1 = UsName(4)
        UsSsn2 = UsName(5)
        UsSsn3 = UsName(6)
        UsDrctry2 = UsName(7)
        PlusParaDis = UsName(8)
        PlusDataDis = UsName(9)
        UsAddr1 = UsName(10)
        UsAddr2 = UsName(11)
        UsCity = UsName(12)
        UsState = UsName(13)
        UsZip = UsName(14)
        UsZip4 = UsName(15)
        UsFile1 = UsName(16)
        UsFile2 = UsName(17)
        UsHedData1 = UsName(18)
        UsHedData2 = UsName(19)
        UsHedData3 = UsName(20)
        UsHedData4 = UsName(21)
        UsOpt = UsName(22)          'UserOption 1/2
        TxtUsInfo.Close()

        UsHedPara1 = ""
        UsHedPara2 = ""

        ' With header option "1", the sender block is followed by a line such as "(X)Y-Z" built
        ' from header fields 1 to 3, a line holding field 4, and a blank line. Otherwise a single
        ' line break separates the sender from the bureau address.
        If Microsoft.VisualBasic.LTrim(UsOpt) = "1" Then
            UsHedPara1 = "(" & UsHedData1 & ")" & UsHedData2 & "-" & UsHedData3 & ControlChars.NewLine
            UsHedPara2 = UsHedData4 + ControlChars.NewLine + ControlChars.NewLine
        Else
            UsHedPara2 = ControlChars.NewLine
        End If
        ' For example, "A", "B", "C" and an empty UsSuffix give "A B. C" followed by a line break.
        ' A non-empty UsSuffix "D" gives "A B. C, D".
        If Microsoft.VisualBasic.LTrim(UsName1) <> "" Then UsName1 = UsName1 & ". "
        If Microsoft.VisualBasic.LTrim(UsSuffix) = "" Then
            UsSuffix = ControlChars.NewLine
        Else
            UsSuffix = ", " & UsSuffix & ControlChars.NewLine
        End If
        ' For example, addr1 "1 Main St" with addr2 "Apt 2" gives "1 Main St, Apt 2" on one line.
        ' A blank addr2 just ends the addr1 line.
        If Microsoft.VisualBasic.LTrim(UsAddr2) = "" Then
            UsAddr2 = ControlChars.NewLine
        Else
            UsAddr2 = ", " & UsAddr2 & ControlChars.NewLine
        End If
        ' For example, UsZip "12345" with UsZip4 "6789" gives "12345-6789" followed by two blank
        ' lines. An empty UsZip4 ends the line with no blank line.
        If Microsoft.VisualBasic.LTrim(UsZip4) = "" Then
            UsZip4 = ControlChars.NewLine
        Else
            UsZip4 = "-" & UsZip4 & ControlChars.NewLine + ControlChars.NewLine + ControlChars.NewLine
        End If

        ' Sender block, for example "A B. C", "1 Main St, Apt 2" and "Town, ST 12345-6789" on
        ' three lines. When the middle name is empty, the first line becomes "A C".
        SenderData = UsFirst & " " & UsName1 & UsLast & UsSuffix & UsAddr1 & UsAddr2 & _
            UsCity & ", " & UsState & " " & UsZip & UsZip4

        ' Long date in the current culture's format, placed between the bureau address and the
        ' salutation.
        SalutaryData = System.DateTime.Today.ToLongDateString
        ' AddItemLtr is Shared and is reset only by AddButton_Click, so the letter carries
        ' whatever items it holds at this moment.
        HeaderPara = SenderData + UsHedPara1 + UsHedPara2 + SendName + ControlChars.NewLine + SalutaryData + ControlChars.NewLine + ControlChars.NewLine + _
                        SirMam + ControlChars.NewLine + HeaderLine + ControlChars.NewLine + AddItemLtr + ControlChars.NewLine + ControlChars.NewLine + SalitPara
        CCMrMain.RichTextBoxPrintCtrl1.Clear()
        CCMrMain.RichTextBoxPrintCtrl1.Text = HeaderPara
        CCMrMain.RichTextBoxPrintCtrl1.Text = CCMrMain.RichTextBoxPrintCtrl1.Text.Replace("#U", CCMrMain.UserLabelItem.Text)
        ' The whole letter is set to 12-point Courier New by selecting all of it. The selection is
        ' then cleared and the caret moved to the start.
        CCMrMain.RichTextBoxPrintCtrl1.SelectAll()
        CCMrMain.RichTextBoxPrintCtrl1.SelectionFont = New Font("Courier New", 12, FontStyle.Regular)
        CCMrMain.RichTextBoxPrintCtrl1.DeselectAll()
        CCMrMain.RichTextBoxPrintCtrl1.SelectionStart = 0
        Dim NewText1 As String
        ' Disptmp.tmp holds the comma lines AddButton_Click wrote for this letter.
        ' File.ReadAllText throws when the file is absent because no item was added.
        NewText1 = System.IO.File.ReadAllText(Path + "\Program Files\Renrarix\ccm\inf\Disptmp.tmp", System.Text.Encoding.UTF8)
        ' The pending lines go to the end of the chosen user's dispute log, which is created on
        ' first use, so the log builds up items across letters.
        If File.Exists(PosFile) = False Then
            System.IO.File.WriteAllText(PosFile, NewText1, System.Text.Encoding.UTF8)
        Else
            If File.Exists(PosFile) = True Then
                System.IO.File.AppendAllText(PosFile, NewText1, System.Text.Encoding.UTF8)
            End If
        End If
        ' Deleting the temp file once it has been copied keeps the next letter's items from mixing
        ' with these.
        System.IO.File.Delete(Path & "\Program Files\Renrarix\ccm\inf\Disptmp.tmp")

        ' Only options "1" and "2" save the RTF and enable the main form's button. Any other value
        ' closes the form without saving, even though the first profile's files were used above.
        If UserOpt = "1" Then
            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(Path & "\Program Files\Renrarix\ccm\ccmreports\createsusr1\dispreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        ElseIf UserOpt = "2" Then
            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(Path & "\Program Files\Renrarix\ccm\ccmreports\createsusr2\dispreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Opdata.inf is read here only to set the title. An unknown bureau choice keeps the designer
    ''' title. Each new form starts a fresh item list.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ContAdd = False

        Dim AgencyType As String
        Dim TempPath As String
        Dim ConvOpChoice As String
        Dim Temp5 As String = ""
        Dim Month1 As String
        Dim Day1 As String
        Dim OpOrigin As String
        Dim OpUser As String
        ' Add any initialization after the InitializeComponent() call.
        AgencyType = ""
        TempPath = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        Dim TxtOpData As StreamReader = New StreamReader(TempPath & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        Temp5 = TxtOpData.ReadLine()
        Dim SplitArray5 = Split(Temp5, ",")
        OpOrigin = SplitArray5(0)
        Month1 = SplitArray5(1)
        Day1 = SplitArray5(2)
        OpUser = SplitArray5(3)
        ConvOpChoice = SplitArray5(4)
        TxtOpData.Close()
        If ConvOpChoice = "1" Then
            AgencyType = "EXP"
            Me.Text = "  Disputed Item for [Experian Letter]"
        End If
        If ConvOpChoice = "2" Then
            AgencyType = "TRA"
            Me.Text = "  Disputed Item for [TransUnion Letter]"
        End If
        If ConvOpChoice = "3" Then
            AgencyType = "EQU"
            Me.Text = "  Disputed Item for [Equifax Letter]"
        End If

    End Sub

   ''' <summary>
   ''' Checks the fields in a fixed order and stops at the first failure, showing a warning and
   ''' focusing that field. It then records the item in AddItemLtr, AddItemFile and Disptmp.tmp and
   ''' asks whether to add another.
   ''' </summary>
   Private Sub AddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Dim AgencyType As String
        Dim TempPath As String
        Dim ConvOpChoice As String
        Dim Month1 As String
        Dim Day1 As String
        Dim OpOrigin As String
        Dim OpUser As String
        Dim LINE8 As String
        ' Rejects both the "Select" placeholder and an empty type.
        If DisComboBox.Text = "Select" OrElse DisComboBox.Text = "" Then
            If MessageBox.Show("Please Choose a Dispute Item          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                DisComboBox.Enabled = True
                DisComboBox.Focus()
                Exit Sub
            End If
        End If
        If Len(LTrim(RepMMComboBox.Text)) < 1 Then
            If MessageBox.Show("Please Enter the Month.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                RepMMComboBox.Text = ""
                RepMMComboBox.Focus()
                Exit Sub
            End If
        End If
        If Len(LTrim(RepDDComboBox.Text)) < 1 Then
            If MessageBox.Show("Please Enter the Day.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                RepDDComboBox.Text = ""
                RepDDComboBox.Focus()
                Exit Sub
            End If
        End If
        ' Runs once month and day are known to be non-blank and before the year is checked, so the
        ' day is adjusted against whatever year is typed at this point.
        ChkLeapYear()
        ' The year is compared as a number, and the box's MaxLength of 4 caps its length. The
        ' upper bound is the last four characters of today's short date, which is the current year
        ' only where that format ends in a four-digit year.
        If Val(RepYYTextBox.Text) < 1970 OrElse Val(RepYYTextBox.Text) > Val(Microsoft.VisualBasic.Right(Today.ToShortDateString, 4)) Then
            ' An empty box has Val 0 and fails, as do 1969 and any year after the current one.
            If MessageBox.Show("Please Enter the correct year.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                RepYYTextBox.Enabled = True
                RepYYTextBox.Focus()
                Exit Sub
            End If
        End If

        ' The account must have at least three characters once leading spaces are removed; for
        ' example "  12" becomes "12" and is rejected.
        If Len(LTrim(AcctTextBox.Text)) < 3 Then
            If MessageBox.Show("Please Enter the correct Account or Ref. No.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.OK Then
                AcctTextBox.Text = ""
                AcctTextBox.Enabled = True
                AcctTextBox.Focus()
                Exit Sub
            End If
        End If

        LINE8 = ""
        AgencyType = ""
        ' Opdata.inf is read again here so each item is tagged with the current bureau code.
        TempPath = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        Dim TxtOpData As StreamReader = New StreamReader(TempPath & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        LINE8 = TxtOpData.ReadLine()
        Dim SplitArray5 = Split(LINE8, ",")
        OpOrigin = SplitArray5(0)
        Month1 = SplitArray5(1)
        Day1 = SplitArray5(2)
        OpUser = SplitArray5(3)
        ConvOpChoice = SplitArray5(4)
        TxtOpData.Close()

        If ConvOpChoice = "1" Then
            AgencyType = "EXP"
            Me.Text = "  Disputed Item for [Experian Letter]"
        End If
        If ConvOpChoice = "2" Then
            AgencyType = "TRA"
            Me.Text = "  Disputed Item for [TransUnion Letter]"
        End If
        If ConvOpChoice = "3" Then
            AgencyType = "EQU"
            Me.Text = "  Disputed Item for [Equifax Letter]"
        End If
        ' ContAdd is Shared. A new form and the No branch below set it back to False, and only a
        ' False value starts a fresh item list.
        If ContAdd <> True Then
            AddItemLtr = ""
            AddItemFile = ""
        End If
        ' For example, 3, 5, 2021, "Late Payment", account "ab12" and merchant "main street shop"
        ' give "3/5/2021 Late Payment - Account or Ref. No.: AB12", then "Merchant Name or Source:
        ' Main Street Shop", then the paragraph and a line break.
        AddItemLtr = AddItemLtr + RepMMComboBox.Text + "/" + RepDDComboBox.Text + "/" + RepYYTextBox.Text + " " + Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(DisComboBox.Text)) + " - Account or Ref. No.: " + Microsoft.VisualBasic.StrConv(Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(AcctTextBox.Text)), VbStrConv.Uppercase) + ControlChars.NewLine + "Merchant Name or Source: " + Microsoft.VisualBasic.StrConv(Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(MerchTextBox.Text)), VbStrConv.ProperCase) + ControlChars.NewLine + DisRichTextBox.Text + ControlChars.NewLine
        ' Only this item, as comma fields: bureau code, today's short date, item date, type,
        ' account label and merchant label. A comma typed into the account or merchant adds extra
        ' fields to the line.
        AddItemFile = AgencyType + "," + Today.ToShortDateString + "," + RepMMComboBox.Text + "/" + RepDDComboBox.Text + "/" + RepYYTextBox.Text + "," + Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(DisComboBox.Text)) + ",Account or Ref. No.: " + Microsoft.VisualBasic.StrConv(Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(AcctTextBox.Text)), VbStrConv.Uppercase) + ",Merchant Name or Source: " + Microsoft.VisualBasic.StrConv(Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(MerchTextBox.Text)), VbStrConv.ProperCase)

        ' Each item becomes one line of Disptmp.tmp, with the file created for the first item and
        ' appended to after that. The file stays until FinButton_Click copies and deletes it, or
        ' CanButton_Click deletes it.
        If File.Exists(TempPath & "\Program Files\Renrarix\ccm\inf\Disptmp.tmp") = False Then
            Dim strListDir As StreamWriter = _
            File.CreateText(TempPath & "\Program Files\Renrarix\ccm\inf\Disptmp.tmp")
            strListDir.WriteLine(AddItemFile)

            strListDir.Flush()
            strListDir.Close()

        ElseIf File.Exists(TempPath & "\Program Files\Renrarix\ccm\inf\Disptmp.tmp") = True Then
            Dim strListDir As StreamWriter = _
            File.AppendText(TempPath & "\Program Files\Renrarix\ccm\inf\Disptmp.tmp")
            strListDir.WriteLine(AddItemFile)

            strListDir.Flush()
            strListDir.Close()
        End If

        ' Answering Yes sets ContAdd so the next add extends AddItemLtr. It also clears and
        ' reopens the item fields for another entry and enables Finish.
        If DevComponents.DotNetBar.MessageBoxEx.Show("Do you want to add another Item?                     ", DisComboBox.Text & " - A Dispute Item has been included in your letter", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ContAdd = True
            RepYYTextBox.Clear()
            RepDDComboBox.Text = ""
            RepMMComboBox.Text = ""
            MerchTextBox.Text = ""
            AcctTextBox.Text = ""
            MerchTextBox.Enabled = True
            DisRichTextBox.Enabled = False
            AcctTextBox.Enabled = True
            DisRichTextBox.Enabled = False
            RepYYTextBox.BackColor = Color.White
            AcctTextBox.BackColor = Color.White
            MerchTextBox.BackColor = Color.White
            RepMMComboBox.BackColor = Color.White
            RepDDComboBox.BackColor = Color.White
            CanButton.BackColor = Color.LightGray
            DisComboBox.Enabled = True
            RepMMComboBox.Enabled = True
            RepDDComboBox.Enabled = True
            RepYYTextBox.Enabled = True
            DisComboBox.Focus()
            FinButton.Enabled = True
            FinButton.BackColor = Color.LightGray
        Else
            ' DialogResult.No is a nonzero constant, so this block runs for any answer other than
            ' Yes.
            If Windows.Forms.DialogResult.No Then
                AddButton.Enabled = False
                AddButton.BackColor = Color.White
                FinButton.Enabled = True
                DisComboBox.Enabled = False
                MerchTextBox.Enabled = False
                DisRichTextBox.Enabled = False
                AcctTextBox.Enabled = False
                DisRichTextBox.Enabled = False
                RepMMComboBox.Enabled = False
                RepDDComboBox.Enabled = False
                RepYYTextBox.Enabled = False
                RepYYTextBox.BackColor = Color.Beige
                RepDDComboBox.BackColor = Color.Beige
                RepMMComboBox.BackColor = Color.Beige
                AcctTextBox.BackColor = Color.Beige
                MerchTextBox.BackColor = Color.Beige
                FinButton.Enabled = True
                FinButton.BackColor = Color.LightGray
                CanButton.BackColor = Color.LightGray
                ' Clearing ContAdd means a later add would start a new list, but AddItemLtr keeps
                ' its items for FinButton_Click. Add stays disabled and the item fields stay
                ' locked.
                ContAdd = False
            End If
        End If
    End Sub

    Private Sub CopyButtonItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButtonItem.Click
        If DisRichTextBox.SelectionLength > 0 Then DisRichTextBox.Copy()
    End Sub

    Private Sub PasteButtonItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteButtonItem.Click
        ' Determine if there is any text in the Clipboard to paste into the text box.
        If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then

            ' Determine if any text is currently selected in the text box.
            If DisRichTextBox.SelectionLength > 0 Then
                ' Ask user if the text in the text box should be overwritten by the text on the Clipboard.
                If DevComponents.DotNetBar.MessageBoxEx.Show("Do you want to paste over current selection?", "Paste Operation", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    DisRichTextBox.SelectionStart = DisRichTextBox.SelectionStart + DisRichTextBox.SelectionLength
                End If
            End If

            ' Paste current text in Clipboard into text box.
            DisRichTextBox.Paste()
        End If
    End Sub

    Private Sub CutButtonItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutButtonItem.Click
        ' Ensure that text is selected in the text box.
        If DisRichTextBox.SelectedText <> "" Then
            ' Cut the selected text in the control and paste it into the Clipboard.
            DisRichTextBox.Cut()
        End If
    End Sub

    Private Sub UndoButtonItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoButtonItem.Click
        If DisRichTextBox.CanUndo = True Then

            ' Undo the last operation.
            DisRichTextBox.Undo()

            ' Clearing the undo buffer after one undo makes CanUndo False, so the next press does
            ' nothing until a new edit is made.
            DisRichTextBox.ClearUndo()
        End If
    End Sub

    ''' <summary>
    ''' Cancel drops the pending items by deleting Disptmp.tmp, so they never reach the user's
    ''' dispute log. File.Delete does not fail when the file is already absent.
    ''' </summary>
    Private Sub CanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CanButton.Click
        Dim temppath As String

        temppath = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        System.IO.File.Delete(temppath + "\Program Files\Renrarix\ccm\inf\Disptmp.tmp")
        Me.Close()
    End Sub

    Private Sub RepYYTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RepYYTextBox.KeyPress
        ' Every non-digit but Backspace is swallowed. ShortcutsEnabled is off, so pasting through
        ' the keyboard is blocked too.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub DisComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DisComboBox.KeyPress
        ' As with the month and day boxes, typed keys are discarded, so the type comes from the
        ' list and keeps matching the names tested in MerchTextBox_Enter.
        If e.KeyChar <> "225" Then
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
