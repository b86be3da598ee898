Imports DevComponents.DotNetBar
Namespace CreditCheckMate
''' <summary>
''' Dialog that collects one statement per disputed account into a temp file, then builds the bureau
''' letter from that file.
''' </summary>
Public Class Append
    Private Sub Append_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppendRichTextBox.RightMargin = 400
    End Sub

    Private Sub AppendAcctComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AppendAcctComboBox.KeyPress
        If e.KeyChar <> "225" Then
            e.Handled = True
        End If
    End Sub

    Private Sub AppendRichTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppendRichTextBox.Enter

        ' The warning does not stop entry, but Add stays off until an item is chosen.
        If AppendAcctComboBox.Text = "Select" Then
            Dim intreply As Integer
            intreply = MessageBox.Show("Please Choose a Dispute Item.          ", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If intreply = DialogResult.OK Then
                Exit Sub
            End If

        End If
        AppendAddButton.Enabled = True
        AppendAddButton.BackColor = Color.LightGray

    End Sub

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
        Dim xg As String = ""
        ' These are the first two characters of the base directory, the drive such as "C:". All
        ' data files are read from that drive's Program Files folder.
        Dim xg1 As String = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)
        Dim FileReader As New System.IO.StreamReader(xg1 & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        opdata = FileReader.ReadLine
        fields = Split(opdata, ",")
        Dim Mdirectory As String = fields(0)
        Dim Cdirectory As String = fields(1)
        Dim smallname As String = fields(2)
        Dim majorname As String = fields(3)
        Dim xuser As String = fields(4)
        FileReader.Close()
        xg = AppendAcctComboBox.Text

        ' Remove(13, 13) drops characters 13 through 25 and keeps the first 13 plus anything from
        ' index 26 on, so a 40-character entry keeps 0–12 and 26–39. The entry must be at least 26
        ' characters long or Remove throws.
        statement2 = statement2 & AppendAcctComboBox.Text.Remove(13, 13) & " -> Append with the following:" & vbNewLine & AppendRichTextBox.Text & vbNewLine

        ' IndexOf needs the text to match a list item exactly. The item is then removed so the
        ' same account cannot get a second statement.
        i = AppendAcctComboBox.Items.IndexOf(AppendAcctComboBox.Text)

        AppendAcctComboBox.Items.RemoveAt(i)

            
            Dim Appendtmp As IO.StreamWriter

            ' The first Add creates the file and later ones append, so it collects one block per
            ' account until Build Letter reads and deletes it, or Cancel deletes it.
            If System.IO.File.Exists(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp") = False Then

                Appendtmp = System.IO.File.CreateText(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
                Appendtmp.WriteLine(statement2)
                Appendtmp.Flush()
                Appendtmp.Close()

            ElseIf System.IO.File.Exists(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp") = True Then

                Appendtmp = System.IO.File.AppendText(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
                Appendtmp.WriteLine(statement2)
                Appendtmp.Flush()
                Appendtmp.Close()

            End If

            ' Both answers enable Build Letter. No also locks the inputs so no further statements
            ' are added.
            If MessageBoxEx.Show("Do you want to add a statement to another Item?      ", RTrim(Microsoft.VisualBasic.Left(xg, 13)) & " - An Append Item has been included in your letter", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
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
                If True Then
                    AppendFinButton.Enabled = True
                    AppendFinButton.BackColor = Color.LightGray
                    AppendAddButton.Enabled = False
                    AppendAddButton.BackColor = Color.White
                    AppendRichTextBox.Clear()
                    AppendRichTextBox.Enabled = False
                    AppendAcctComboBox.Enabled = False

                End If
                
            End If

    End Sub

    Private Sub AppendFinButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppendFinButton.Click
        Dim Mdirectory As String
        Dim Cdirectory As String
        Dim smallname As String
        Dim majorname As String
        Dim xuser As String
        Dim fields As String()
        Dim cc As String = ""
        Dim xg1 As String = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)

        Dim massagetext As String
        massagetext = "In accordance with the Fair Credit Reporting Act § 611 (8)(C)" & vbCrLf & _
        "[15 U.S.C. § 1681i], I am requesting that the following" & vbCrLf & _
        "unresolved item(s) contain a statement of dispute that I have" & vbCrLf & _
        "delineated hereto. And that all subsequent consumer reports" & vbCrLf & _
        "contain this statement of the disputes noting that it is" & vbCrLf & _
        "disputed by me. After you have added the statements that I have" & vbCrLf & _
        "requested please furnish me with a notification of the" & vbCrLf & _
        "statement(s) sent to my above current address. Thank you for" & vbCrLf & _
        "your time and attention in this matter." & vbCrLf

        Dim massage As String
        massage = "Dear Sir/Madam," & vbCrLf
        Dim massage7 As String
        massage7 = "Sincerely," & vbNewLine & vbNewLine & vbNewLine & "#U" & vbNewLine
        Dim massage3 As String = ""
        Dim opdata2 As String = ""
        Dim opdata3 As String = ""
        Dim FileReader As New System.IO.StreamReader(xg1 & "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        opdata2 = FileReader.ReadLine
        fields = Split(opdata2, ",")
        Mdirectory = fields(0)
        opdata3 = fields(1)
        Cdirectory = fields(2)
        smallname = fields(3)
        xuser = fields(4)
        FileReader.Close()

        Dim AgencyType As String = ""
        ' Only "1", "2" and "3" are mapped. Any other value leaves AgencyType empty, and the
        ' agency loop then looks for a line with an empty first field.
        If xuser = "1" Then
            AgencyType = "EXP"
            Text = "  Disputed Item for [Experian Letter]"
        End If

        If xuser = "2" Then
            AgencyType = "TRA"
            Text = "  Disputed Item for [TransUnion Letter]"
        End If

        If xuser = "3" Then
            AgencyType = "EQU"
            Text = "  Disputed Item for [Equifax Letter]"

        End If

        Dim opdata1 As String = ""
        Dim Agencyname As String = ""
        Dim Agencyname2 As String = ""
        Dim Address As String = ""
        Dim Address2 As String = ""
        Dim Reader As New System.IO.StreamReader(xg1 & "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        Dim addressvariable As String = ""
        Dim i As Integer
        Dim stritem As String = ""
        Dim xsplit() As String

        ' Each AgencyInfo.inf line needs at least eight comma fields. massage3 is rebuilt on every
        ' pass, so only the address of the first line whose first field equals AgencyType
        ' survives. Such a line must exist, as the loop has no end-of-file exit.
        Do

            opdata1 = Reader.ReadLine

            xsplit = Split(opdata1, ",")
            Agencyname = xsplit(0)
            Agencyname2 = xsplit(1)
            Address = xsplit(2)
            Address2 = xsplit(3)
            addressvariable = xsplit(4)
            stritem = xsplit(5)
            Dim state As String = xsplit(6)
            Dim zipcode As String = xsplit(7)

            If LTrim(Agencyname2) <> "" Then
                Agencyname2 = LTrim(Agencyname2) & vbNewLine
            End If

            If LTrim(addressvariable) <> "" Then
                addressvariable = LTrim(addressvariable) & vbNewLine
            End If

            massage3 = Address & vbNewLine & Address2 & vbNewLine & addressvariable & stritem & ", " & state & " " & zipcode & vbNewLine & vbNewLine

        Loop Until xsplit(0) = AgencyType

        Reader.Close()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim usinfo(0 To 51) As String
        Dim sline As String
        Dim fileoutput1 As System.IO.StreamReader
        Dim fileinfotype As String
        ' Any value other than "2" reads us1info.inf.
        If smallname = "1" Then
            fileinfotype = xg1 & "\Program Files\Renrarix\ccm\inf\us1info.inf"
        ElseIf smallname = "2" Then
            fileinfotype = xg1 & "\Program Files\Renrarix\ccm\inf\us2info.inf"
        Else
            fileinfotype = xg1 & "\Program Files\Renrarix\ccm\inf\us1info.inf"
        End If
        fileoutput1 = New System.IO.StreamReader(fileinfotype)

        ' Exactly 52 lines are read. Past end of file ReadLine returns Nothing, and String.Concat
        ' writes those entries as empty.
        For i = 1 To 52
            sline = fileoutput1.ReadLine
            usinfo(i - 1) = sline
        Next
        Dim firstname As String = usinfo(0)
        Dim middlename As String = usinfo(1)
        Dim lastname As String = usinfo(2)
        Dim socsec1 As String = usinfo(3)
        Dim socsec2 As String = usinfo(4)
        Dim socsec3 As String = usinfo(5)
        Dim socsec4 As String = usinfo(6)
        Dim adr1 As String = usinfo(7)
        Dim adr2 As String = usinfo(8)
        Dim adr3 As String = usinfo(9)
        Dim city As String = usinfo(10)
        Dim state11 As String = usinfo(11)
        Dim zipcode11 As String = usinfo(12)
        Dim previousad1 As String = usinfo(13)
        Dim previousad2 As String = usinfo(14)
        Dim previousad3 As String = usinfo(15)
        Dim dispatepreviousad4 As String = usinfo(16)
        Dim maidenname As String = usinfo(17)
        Dim homephone1 As String = usinfo(18)
        Dim homephone2 As String = usinfo(19)
        Dim homephone3 As String = usinfo(20)
        Dim mailingdifferentadress As String = usinfo(21)
        Dim mailingaddresssame As String = usinfo(22)
        fileoutput1.Close()
        Dim incdappendline As String = ""
        Dim middleinc As String = ""
        Dim xdispute1(0 To 6) As String
        xdispute1(0) = "SSN: "
        xdispute1(1) = socsec2
        xdispute1(2) = "-"
        xdispute1(3) = socsec3
        xdispute1(4) = "-"
        xdispute1(5) = socsec4
        xdispute1(6) = vbNewLine & vbNewLine
        Dim ssdis As String = String.Concat(xdispute1)

        ' "1" adds the phone as (h1)h2-h3 and the mailing address line; otherwise only a blank
        ' line goes here.
        If LTrim(mailingaddresssame) = "1" Then

            Dim xdispute2(0 To 6) As String
            xdispute2(0) = "("
            xdispute2(1) = homephone1
            xdispute2(2) = ")"
            xdispute2(3) = homephone2
            xdispute2(4) = "-"
            xdispute2(5) = homephone3
            xdispute2(6) = vbNewLine
            incdappendline = String.Concat(xdispute2)
            middleinc = mailingdifferentadress & vbNewLine & vbNewLine
        Else
            middleinc = vbNewLine
        End If

        If LTrim(middlename) <> "" Then
            middlename = middlename & ". "
        End If
        ' socsec1 becomes the suffix after the last name: "Ann", "B", "Lee", "Jr" give "Ann B.
        ' Lee, Jr" and a line break.
        If LTrim(socsec1) = "" Then
            socsec1 = vbNewLine
        Else
            socsec1 = ", " & socsec1 & vbNewLine
        End If
        If LTrim(state11) = "" Then
            state11 = vbNewLine
        Else
            state11 = ", " & state11 & vbNewLine
        End If

        If LTrim(previousad3) = "" Then
            previousad3 = vbNewLine
        Else
            previousad3 = "-" & previousad3 & vbNewLine & vbNewLine & vbNewLine
        End If

        Dim usadress(0 To 12) As String
        usadress(0) = firstname
        usadress(1) = " "
        usadress(2) = middlename
        usadress(3) = lastname
        usadress(4) = socsec1
        usadress(5) = city
        usadress(6) = state11
        usadress(7) = zipcode11
        usadress(8) = ", "
        usadress(9) = previousad1
        usadress(10) = " "
        usadress(11) = previousad2
        usadress(12) = previousad3
        Dim Customeruseradress As String = String.Concat(usadress)

        ' This is the Appendtmp.tmp written by Add, named in the same case, as not every file
        ' system ignores case. Build Letter is only enabled after an Add has run.
        Dim statement As String = System.IO.File.ReadAllText(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp", System.Text.Encoding.UTF8)
        Dim dated As String = Date.Today.ToLongDateString
        ' Letter order: consumer block, phone and mailing lines, SSN, bureau address, date,
        ' salutation, body, statements, closing.
        Dim severalstring(0 To 14) As String
        severalstring(0) = Customeruseradress
        severalstring(1) = incdappendline
        severalstring(2) = middleinc
        severalstring(3) = ssdis
        severalstring(4) = massage3
        severalstring(5) = vbNewLine
        severalstring(6) = dated
        severalstring(7) = vbNewLine & vbNewLine
        severalstring(8) = massage
        severalstring(9) = vbNewLine
        severalstring(10) = massagetext
        severalstring(11) = vbCrLf
        severalstring(12) = statement
        severalstring(13) = vbCrLf & vbCrLf
        severalstring(14) = massage7
        Dim severalstring1 As String = String.Concat(severalstring)

        CCMrMain.RichTextBoxPrintCtrl1.Clear()
        CCMrMain.RichTextBoxPrintCtrl1.Text = severalstring1
        ' Replace swaps every "#U", including any typed into a statement, for the user label text.
        CCMrMain.RichTextBoxPrintCtrl1.Text = CCMrMain.RichTextBoxPrintCtrl1.Text.Replace("#U", CCMrMain.UserLabelItem.Text)
        CCMrMain.RichTextBoxPrintCtrl1.SelectAll()
        ' The font is applied after the last Text assignment so it covers the whole final letter.
        CCMrMain.RichTextBoxPrintCtrl1.SelectionFont = New System.Drawing.Font("Courier New", 12, FontStyle.Regular)
        CCMrMain.RichTextBoxPrintCtrl1.DeselectAll()
        CCMrMain.RichTextBoxPrintCtrl1.SelectionStart = 0
       
        ' The temp file is deleted before saving. A letter whose smallname is neither "1" nor "2"
        ' is shown but never saved, and its statements are gone.
        IO.File.Delete(xg1 & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
        If smallname = "1" Then

            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(xg1 & "\Program Files\Renrarix\ccm\ccmreports\createsusr1\appendreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        End If
        If smallname = "2" Then

            CCMrMain.RichTextBoxPrintCtrl1.SaveFile(xg1 & "\Program Files\Renrarix\ccm\ccmreports\createsusr2\appendreport.rtf")
            CCMrMain.DispCButtonItem.Enabled = True
        End If
        Me.Close()
    End Sub

    Private Sub AppendCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendCancelButton.Click
        ' This discards the statements added so far.
        IO.File.Delete(Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2) & "\Program Files\Renrarix\ccm\inf\Appendtmp.tmp")
        Me.Close()
    End Sub
End Class
End Namespace
