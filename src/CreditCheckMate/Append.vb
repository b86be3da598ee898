' Gathers a dispute statement for each chosen account and builds a letter asking a credit bureau
' to add statements of dispute. Add appends one block per account to the shared Appendtmp.tmp file
' and removes that account from the combo box. Build Letter combines that file with Opdata.inf,
' AgencyInfo.inf and a user info file, shows the letter in CCMrMain's print control, deletes the
' temp file and saves the letter as RTF. Cancel deletes the temp file. Every path is built on the
' drive the program runs from, and MessageBoxEx comes from the DotNetBar import.
Imports DevComponents.DotNetBar
Namespace CreditCheckMate
Public Class Append
    Private Sub Append_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RightMargin is in pixels, so typed statements wrap 400 pixels from the left edge of the
        ' box.
        AppendRichTextBox.RightMargin = 400
    End Sub

    Private Sub AppendAcctComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AppendAcctComboBox.KeyPress
        ' KeyChar is compared as a one-character string, which can never equal this
        ' three-character text, so every key press is marked handled and the box takes no typing;
        ' accounts can only be picked from the list.
        If e.KeyChar <> "225" Then
            e.Handled = True
        End If
    End Sub

    Private Sub AppendRichTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppendRichTextBox.Enter

        ' The warning does not stop entry, but Add stays off until an item is chosen.
        If AppendAcctComboBox.Text = "Select" Then
            Dim intreply As Integer
            ' The box has only an OK button, so the reply is always OK and Exit Sub always runs,
            ' leaving Add disabled while "Select" is shown.
            intreply = MessageBox.Show("Please Choose a Dispute Item.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If intreply = DialogResult.OK Then
                Exit Sub
            End If

        End If
        AppendAddButton.Enabled = True
        AppendAddButton.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Writes the typed statement for the chosen account as one block in the temp file and removes
    ''' that account so it cannot be picked twice. It then asks whether to continue, and either
    ''' readies the form for the next account or locks entry so that only Build Letter or Cancel
    ''' remain.
    ''' </summary>
    Private Sub AppendAddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendAddButton.Click

        Dim fields As String()
        Dim opdata As String
        Dim i As Integer
        Dim xstmt As String
        opdata = ""
        xstmt = ""
        Dim statement As String = ""
        Dim statement2 As String = ""
        Dim statement3 As String = ""
        Dim pickeditem As String = ""
        ' Keeps the first two characters of the base directory, such as "C:" from "C:\App\", so
        ' every file path below is on the program's drive.
        Dim drive As String = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        ' The first line must hold at least five comma-separated fields, or the indexing below
        ' throws.
        Dim FileReader As New System.IO.StreamReader(drive & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        opdata = FileReader.ReadLine
        fields = Split(opdata, ",")
        Dim Mdirectory As String = fields(0)
        Dim Cdirectory As String = fields(1)
        Dim smallname As String = fields(2)
        Dim useroption As String = fields(3)
        Dim bureauchoice As String = fields(4)
        FileReader.Close()
        pickeditem = AppendAcctComboBox.Text

        ' Remove(13, 13) drops characters 13 through 25 and keeps the first 13 and anything after,
        ' so the text must be at least 26 characters long. A 30-character entry keeps its first 13
        ' and last 4 characters.
        statement2 = statement2 & AppendAcctComboBox.Text.Remove(13, 13) & " -> Append with the following:" & vbNewLine & AppendRichTextBox.Text & vbNewLine

        ' The shown text must match an item exactly, because IndexOf returns -1 otherwise and
        ' RemoveAt then throws.
        i = AppendAcctComboBox.Items.IndexOf(AppendAcctComboBox.Text)

        AppendAcctComboBox.Items.RemoveAt(i)

            
            Dim Appendtmp As IO.StreamWriter

            ' The first Add creates the file and later ones append, so it collects one block per
            ' account until Build Letter reads and deletes it, or Cancel deletes it.
            If System.IO.File.Exists(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp") = False Then

                Appendtmp = System.IO.File.CreateText(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
                Appendtmp.WriteLine(statement2)
                Appendtmp.Flush()
                Appendtmp.Close()

            ElseIf System.IO.File.Exists(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp") = True Then

                Appendtmp = System.IO.File.AppendText(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
                Appendtmp.WriteLine(statement2)
                Appendtmp.Flush()
                Appendtmp.Close()

            End If

            ' The title uses the first 13 characters of the account with trailing spaces trimmed,
            ' the same leading part that starts the block written above.
            If MessageBoxEx.Show("Do you want to add a statement to another Item?      ", RTrim(Microsoft.VisualBasic.Left(pickeditem, 13)) & " - An Append Item has been included in your letter", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                AppendFinButton.Enabled = True
                AppendFinButton.BackColor = Color.LightGray
                AppendRichTextBox.Clear()
                ' Resets the box to the first remaining account. Once every item has been removed,
                ' there is none to add, and Add goes off.
                If AppendAcctComboBox.Items.Count > 0 Then
                    AppendAcctComboBox.Text = AppendAcctComboBox.Items.Item(0)
                Else
                    AppendAddButton.Enabled = False
                End If
            Else
                ' On No, entry is locked and only Build Letter and Cancel remain usable.
                AppendFinButton.Enabled = True
                AppendFinButton.BackColor = Color.LightGray
                AppendAddButton.Enabled = False
                AppendAddButton.BackColor = Color.White
                AppendRichTextBox.Clear()
                AppendRichTextBox.Enabled = False
                AppendAcctComboBox.Enabled = False

            End If

    End Sub

    ''' <summary>
    ''' Builds the whole letter in a fixed order: user address block, phone and mailing lines, SSN
    ''' line, bureau address, date, salutation, body, collected statements and closing. It places
    ''' the letter in CCMrMain's print control, deletes the temp file, saves the letter for user 1
    ''' or 2, and closes the form.
    ''' </summary>
    Private Sub AppendFinButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppendFinButton.Click
        Dim Mdirectory As String
        Dim Cdirectory As String
        Dim useroption As String
        Dim majorname As String
        Dim bureauchoice As String
        Dim fields As String()
        Dim cc As String = ""
        Dim drive As String = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)

        Dim bodytext As String
        bodytext = "In accordance with the Fair Credit Reporting Act § 611 (8)(C)" & vbCrLf & _
        "[15 U.S.C. § 1681i], I am requesting that the following" & vbCrLf & _
        "unresolved item(s) contain a statement of dispute that I have" & vbCrLf & _
        "delineated hereto. And that all subsequent consumer reports" & vbCrLf & _
        "contain this statement of the disputes noting that it is" & vbCrLf & _
        "disputed by me. After you have added the statements that I have" & vbCrLf & _
        "requested please furnish me with a notification of the" & vbCrLf & _
        "statement(s) sent to my above current address. Thank you for" & vbCrLf & _
        "your time and attention in this matter." & vbCrLf

        Dim salutation As String
        salutation = "Dear Sir/Madam," & vbCrLf
        Dim closingtext As String
        ' "#U" marks where the user name goes; it is replaced once the letter is in the print
        ' control.
        closingtext = "Sincerely," & vbNewLine & vbNewLine & vbNewLine & "#U" & vbNewLine
        Dim agencyaddress As String = ""
        Dim opdata As String = ""
        Dim opdata3 As String = ""
        ' Here field 3 selects the user info file and save folder, and field 4 selects the bureau.
        Dim FileReader As New System.IO.StreamReader(drive & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        opdata = FileReader.ReadLine
        fields = Split(opdata, ",")
        Mdirectory = fields(0)
        opdata3 = fields(1)
        Cdirectory = fields(2)
        useroption = fields(3)
        bureauchoice = fields(4)
        FileReader.Close()

        Dim AgencyType As String = ""
        ' Values 1, 2 and 3 map to the codes searched for in AgencyInfo.inf. Any other value
        ' leaves AgencyType empty, so the search then needs a line whose first field is empty.
        If bureauchoice = "1" Then
            AgencyType = "EXP"
            Text = "  Disputed Item for [Experian Letter]"
        End If

        If bureauchoice = "2" Then
            AgencyType = "TRA"
            Text = "  Disputed Item for [TransUnion Letter]"
        End If

        If bureauchoice = "3" Then
            AgencyType = "EQU"
            Text = "  Disputed Item for [Equifax Letter]"

        End If

        Dim agencyline As String = ""
        Dim agencycode As String = ""
        Dim attention As String = ""
        Dim agencyname As String = ""
        Dim agencyaddress1 As String = ""
        Dim Reader As New System.IO.StreamReader(drive & "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        Dim agencyaddress2 As String = ""
        Dim i As Integer
        Dim agencycity As String = ""
        Dim xsplit() As String

        ' Each AgencyInfo.inf line needs at least eight comma fields. agencyaddress is rebuilt on
        ' every pass, so only the address of the first line whose first field equals AgencyType
        ' survives. Such a line must exist, as the loop has no end-of-file exit.
        Do

            agencyline = Reader.ReadLine

            xsplit = Split(agencyline, ",")
            agencycode = xsplit(0)
            attention = xsplit(1)
            agencyname = xsplit(2)
            agencyaddress1 = xsplit(3)
            agencyaddress2 = xsplit(4)
            agencycity = xsplit(5)
            Dim state As String = xsplit(6)
            Dim zipcode As String = xsplit(7)

            If LTrim(attention) <> "" Then
                attention = LTrim(attention) & vbNewLine
            End If

            ' A blank second address line gets no line break, so no empty line appears in the
            ' bureau address.
            If LTrim(agencyaddress2) <> "" Then
                agencyaddress2 = LTrim(agencyaddress2) & vbNewLine
            End If

            ' Fields "N", "A1", "", "C", "S", "Z" give "N", "A1" and "C, S Z" on three lines
            ' followed by a blank line.
            agencyaddress = agencyname & vbNewLine & agencyaddress1 & vbNewLine & agencyaddress2 & agencycity & ", " & state & " " & zipcode & vbNewLine & vbNewLine

        Loop Until xsplit(0) = AgencyType

        Reader.Close()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim usinfo(0 To 51) As String
        Dim sline As String
        Dim userinforeader As System.IO.StreamReader
        Dim userinfofile As String
        ' Any value other than "2" reads us1info.inf.
        If useroption = "1" Then
            userinfofile = drive & "\Program Files\Renrarix\ccm\inf\us1info.inf"
        ElseIf useroption = "2" Then
            userinfofile = drive & "\Program Files\Renrarix\ccm\inf\us2info.inf"
        Else
            userinfofile = drive & "\Program Files\Renrarix\ccm\inf\us1info.inf"
        End If
        userinforeader = New System.IO.StreamReader(userinfofile)

        ' Reads 52 lines by position, though only the first 23 are used. Past the end of the file,
        ' ReadLine gives Nothing for the remaining slots.
        For i = 1 To 52
            sline = userinforeader.ReadLine
            usinfo(i - 1) = sline
        Next
        Dim firstname As String = usinfo(0)
        Dim middlename As String = usinfo(1)
        Dim lastname As String = usinfo(2)
        Dim suffix As String = usinfo(3)
        Dim socsec2 As String = usinfo(4)
        Dim socsec3 As String = usinfo(5)
        Dim socsec4 As String = usinfo(6)
        Dim adr1 As String = usinfo(7)
        Dim adr2 As String = usinfo(8)
        Dim adr3 As String = usinfo(9)
        Dim address1 As String = usinfo(10)
        Dim address2 As String = usinfo(11)
        Dim usercity As String = usinfo(12)
        Dim userstate As String = usinfo(13)
        Dim userzip As String = usinfo(14)
        Dim userzip4 As String = usinfo(15)
        Dim dispatepreviousad4 As String = usinfo(16)
        Dim maidenname As String = usinfo(17)
        Dim homephone1 As String = usinfo(18)
        Dim homephone2 As String = usinfo(19)
        Dim homephone3 As String = usinfo(20)
        Dim mailingdifferentadress As String = usinfo(21)
        Dim mailingaddresssame As String = usinfo(22)
        userinforeader.Close()
        Dim phoneline As String = ""
        Dim mailingline As String = ""
        Dim ssnparts(0 To 6) As String
        ssnparts(0) = "SSN: "
        ssnparts(1) = socsec2
        ssnparts(2) = "-"
        ssnparts(3) = socsec3
        ssnparts(4) = "-"
        ssnparts(5) = socsec4
        ssnparts(6) = vbNewLine & vbNewLine
        ' Joins to "SSN: x-y-z" followed by a blank line, using the three stored SSN parts.
        Dim ssnline As String = String.Concat(ssnparts)

        ' The phone line and the extra mailing line appear only when that flag trims to "1".
        ' Otherwise the phone line stays empty and a single line break stands in for the mailing
        ' line.
        If LTrim(mailingaddresssame) = "1" Then

            Dim phoneparts(0 To 6) As String
            phoneparts(0) = "("
            phoneparts(1) = homephone1
            phoneparts(2) = ")"
            phoneparts(3) = homephone2
            phoneparts(4) = "-"
            phoneparts(5) = homephone3
            phoneparts(6) = vbNewLine
            phoneline = String.Concat(phoneparts)
            mailingline = mailingdifferentadress & vbNewLine & vbNewLine
        Else
            mailingline = vbNewLine
        End If

        If LTrim(middlename) <> "" Then
            middlename = middlename & ". "
        End If
        ' The suffix follows the last name: "Ann", "B", "Lee", "Jr" give "Ann B.
        ' Lee, Jr" and a line break.
        If LTrim(suffix) = "" Then
            suffix = vbNewLine
        Else
            suffix = ", " & suffix & vbNewLine
        End If
        ' A second street line joins the first on the same line after a comma, and a blank one
        ' just ends the line.
        If LTrim(address2) = "" Then
            address2 = vbNewLine
        Else
            address2 = ", " & address2 & vbNewLine
        End If

        ' With a ZIP+4 part the zip reads "12345-6789" and is followed by three line breaks.
        ' Without it, one break follows.
        If LTrim(userzip4) = "" Then
            userzip4 = vbNewLine
        Else
            userzip4 = "-" & userzip4 & vbNewLine & vbNewLine & vbNewLine
        End If

        Dim usadress(0 To 12) As String
        usadress(0) = firstname
        usadress(1) = " "
        usadress(2) = middlename
        usadress(3) = lastname
        usadress(4) = suffix
        usadress(5) = address1
        usadress(6) = address2
        usadress(7) = usercity
        usadress(8) = ", "
        usadress(9) = userstate
        usadress(10) = " "
        usadress(11) = userzip
        usadress(12) = userzip4
        ' Gives the name line, then street, then "City, ST 12345", each ending with the breaks set
        ' above.
        Dim Customeruseradress As String = String.Concat(usadress)

        ' This is the Appendtmp.tmp written by Add, named in the same case, as not every file
        ' system ignores case. Build Letter is only enabled after an Add has run.
        Dim statement As String = System.IO.File.ReadAllText(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp", System.Text.Encoding.UTF8)
        ' The long date format follows the current culture settings.
        Dim dated As String = Date.Today.ToLongDateString
        Dim letterparts(0 To 14) As String
        letterparts(0) = Customeruseradress
        letterparts(1) = phoneline
        letterparts(2) = mailingline
        letterparts(3) = ssnline
        letterparts(4) = agencyaddress
        letterparts(5) = vbNewLine
        letterparts(6) = dated
        letterparts(7) = vbNewLine & vbNewLine
        letterparts(8) = salutation
        letterparts(9) = vbNewLine
        letterparts(10) = bodytext
        letterparts(11) = vbCrLf
        letterparts(12) = statement
        letterparts(13) = vbCrLf & vbCrLf
        letterparts(14) = closingtext
        ' The order of the parts is the layout of the letter from top to bottom.
        Dim letter As String = String.Concat(letterparts)

        CCMrMain.RichTextBoxPrintCtrl1.Clear()
        CCMrMain.RichTextBoxPrintCtrl1.Text = letter
        ' Puts the user name from the main form under "Sincerely," in place of "#U".
        CCMrMain.RichTextBoxPrintCtrl1.Text = CCMrMain.RichTextBoxPrintCtrl1.Text.Replace("#U", CCMrMain.UserLabelItem.Text)
        CCMrMain.RichTextBoxPrintCtrl1.SelectAll()
        ' Setting Text leaves the default formatting, so the whole text is selected to apply
        ' Courier New 12 and then deselected with the caret placed at the start.
        CCMrMain.RichTextBoxPrintCtrl1.SelectionFont = New System.Drawing.Font("Courier New", 12, FontStyle.Regular)
        CCMrMain.RichTextBoxPrintCtrl1.DeselectAll()
        CCMrMain.RichTextBoxPrintCtrl1.SelectionStart = 0
       
        ' The temp file is deleted before saving. A letter whose useroption is neither "1" nor "2"
        ' is shown but never saved, and its statements are gone.
        IO.File.Delete(drive & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
        If useroption = "1" Then

            ' SaveFile with only a path writes rich text format. The display button on the main
            ' form is enabled only after a save.
            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(drive & "\Program Files\Renrarix\ccm\ccmreports\createsusr1\appendreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        End If
        If useroption = "2" Then

            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(drive & "\Program Files\Renrarix\ccm\ccmreports\createsusr2\appendreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        End If
        ' The form closes even when no save took place.
        Me.Close()
    End Sub

    ''' <summary>
    ''' File.Delete raises no error when the file is absent, so Cancel also works before any Add.
    ''' </summary>
    Private Sub AppendCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendCancelButton.Click
        ' This discards the statements added so far.
        IO.File.Delete(Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2) & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
        Me.Close()
    End Sub
End Class
End Namespace
