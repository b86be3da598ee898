#Region "Imports Statements"
Imports System.ComponentModel.Design
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports DevComponents.DotNetBar
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Strings
#End Region
Namespace CreditCheckMate
Public Class AgencyEdit
    Public Shared CurBur As String

    ''' <summary>
    ''' Fills the boxes for the bureau named by the fifth field of the first Opdata.inf line, using
    ''' that bureau's line from AgencyInfo.inf.
    ''' </summary>
    Private Sub AgencyEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TradeArr(), EXPArr(), EQUArr(), TRAArr(), StateArr(), CityArr(), ZipArr(), Addr2Arr(), Addr1Arr(), AttnArr() As String
        Dim TradeStr, StrA, StrB(), StrC(), StrD(), AttnNameArr(), AddArrX1(), AddArrX2(), BureauArr() As String
        Dim BureauRecCnt, IRC, TRAIRC, EQUIRC, EXPIRC As Integer
        Dim FileData, CurBureau, EXPName, EQUName, TRAName, RecStr, AppDrive As String

        FileData = ""
        CurBureau = ""
        ' Takes the drive of the program folder, for example "C:" from "C:\Apps\", so both
        ' settings files are opened on the drive the program runs from.
        AppDrive = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)

        ' READ THE TODAY'S DATE FROM THE Opdata.inf FILE
        Dim OpDataFile As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        ' Read the first record of the Opdata.inf file
        FileData = OpDataFile.ReadLine()

        'Extract the Today's Date from the Opdata.inf file
        Dim WS() As String
        WS = Split(FileData, ",")                    'Get Today's date
        Dim DW, MS, DYS, UserOpt, BureauOpt As String 'days of week name, month name, and year number
        DW = WS(0)                                   'Day of Week - Example: Friday
        MS = WS(1)                                   'Month Name - Example:January
        DYS = WS(2)                                  'Day of Month - Example: 10
        UserOpt = WS(3)                              'User: 1 or 2 - Example: 1
        ' Only BureauOpt is used below. "1", "2" or "3" picks Experian, TransUnion or Equifax for
        ' display; any other value leaves all fields empty.
        BureauOpt = WS(4)                            'Bureau: 1 Experian, 2 TransUnion, 3 Equifax
        OpDataFile.Close()

        '----------------------------------------------
        'START READING FOR UPDATING THE CREDIT BUREAU
        '----------------------------------------------
        IRC = 0
        Dim GArr(4), AArr(4), NArr(4), A1Arr(4), A2Arr(4), CArr(4), SArr(4), ZArr(4) As String

        ReDim StrC(4)

        Dim AgArFile As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        ' Each pass reads four lines, and the end check looks only at the last of them. The file
        ' must therefore hold three bureau lines with the "~!" marker as the fourth line; with the
        ' marker anywhere else, the loop goes on to read another four lines.
        Do
            'Read the records of the AgencyInfo.inf file: three bureaus and the end marker
            For IRC = 0 To 3
                RecStr = AgArFile.ReadLine()
                ' Every line, the marker included, needs at least eight comma-separated fields or
                ' WS(7) throws. The marker "~!,,,,,,," splits into exactly eight.
                WS = Split(RecStr, ",")               'Pull out the credit bureau data

                ' Field order in each line: bureau code, attention, display name, address 1,
                ' address 2, city, state, zip.
                GArr(IRC) = WS(0)
                AArr(IRC) = WS(1)
                NArr(IRC) = WS(2)
                A1Arr(IRC) = WS(3)
                A2Arr(IRC) = WS(4)
                CArr(IRC) = WS(5)
                SArr(IRC) = WS(6)
                ZArr(IRC) = WS(7)

                StrC(IRC) = GArr(IRC) + "," + AArr(IRC) + "," + NArr(IRC) + "," + A1Arr(IRC) + "," + A2Arr(IRC) + "," + CArr(IRC) + "," + SArr(IRC) + "," + ZArr(IRC)

                ' A code missing from the file leaves its index at 0, so that bureau would show
                ' the data of the first line.
                If GArr(IRC) = "EXP" Then
                    EXPIRC = IRC
                End If

                If GArr(IRC) = "TRA" Then
                    TRAIRC = IRC
                End If

                If GArr(IRC) = "EQU" Then
                    EQUIRC = IRC
                End If
            Next
            'Continue reading records until end of file
        Loop Until WS(0) = "~!"
        AgArFile.Close()

        ' DISPLAY THE APPROPRIATE UPDATE FOR THE REQUESTED CREDIT BUREAU
        If BureauOpt = "1" Then
            CurBureau = "EXP"
            BureauComboBox.Text = "Experian"
            AgenAttnTextBox.Text = AArr(EXPIRC)
            Addr1TextBox.Text = A1Arr(EXPIRC)
            Addr2TextBox.Text = A2Arr(EXPIRC)
            CityTextBox.Text = CArr(EXPIRC)
            StateComboBox.Text = SArr(EXPIRC)
            ZipTextBox.Text = ZArr(EXPIRC)

        End If

        If BureauOpt = "2" Then
            CurBureau = "TRA"
            BureauComboBox.Text = "TransUnion"
            'User selected transunion, now pull its data and use it as the default data.
            AgenAttnTextBox.Text = AArr(TRAIRC)
            Addr1TextBox.Text = A1Arr(TRAIRC)
            Addr2TextBox.Text = A2Arr(TRAIRC)
            CityTextBox.Text = CArr(TRAIRC)
            StateComboBox.Text = SArr(TRAIRC)
            ZipTextBox.Text = ZArr(TRAIRC)

        End If

        If BureauOpt = "3" Then
            CurBureau = "EQU"
            BureauComboBox.Text = "Equifax"
            'User selected equifax, now pull its data and use it as the default data.
            AgenAttnTextBox.Text = AArr(EQUIRC)
            Addr1TextBox.Text = A1Arr(EQUIRC)
            Addr2TextBox.Text = A2Arr(EQUIRC)
            CityTextBox.Text = CArr(EQUIRC)
            StateComboBox.Text = SArr(EQUIRC)
            ZipTextBox.Text = ZArr(EQUIRC)

        End If

    End Sub

    ''' <summary>
    ''' Delete raises no KeyPress, so it is caught here in KeyDown. The key is not marked handled,
    ''' so only the warning is added.
    ''' </summary>
    Private Sub BureauComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BureauComboBox.KeyDown
        If e.KeyCode = Keys.Delete Then
            MessageBox.Show("Bureau Names should not be changed           " + vbCrLf + "from the available selections.", "Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            BureauComboBox.Focus()
        End If
    End Sub

    Private Sub BureauComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BureauComboBox.KeyPress
        ' Val of a single character is at most 9, so it never equals 225 and every typed character
        ' is discarded. The bureau can only be changed through the drop-down list.
        If Val(e.KeyChar) <> 225 Then
            e.Handled = True
        End If
    End Sub

    Private Sub StateComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StateComboBox.KeyPress
        ' As with the bureau box, every typed character is discarded, so the state comes only from
        ' the list.
        If Val(e.KeyChar) <> 225 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ZipTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ZipTextBox.KeyPress
        ' Only digits, the hyphen and Backspace get through, and MaxLength 10 fits "12345-6789".
        If e.KeyChar < "0" OrElse e.KeyChar > "9" Then e.Handled = True
        If e.KeyChar = "-" OrElse e.KeyChar = ControlChars.Back Then
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Rereads the file on every selection, so switching bureaus shows the saved values and drops
    ''' any unsaved edits in the boxes.
    ''' </summary>
    Private Sub BureauComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BureauComboBox.SelectedIndexChanged
        Dim TradeArr(), EXPArr(), EQUArr(), TRAArr(), StateArr(), CityArr(), ZipArr(), Addr2Arr(), Addr1Arr(), AttnArr() As String
        Dim TradeStr, StrA, StrB(), StrC(), StrD(), AttnNameArr(), AddArrX1(), AddArrX2(), BureauArr() As String
        Dim BureauRecCnt, IRC, TRAIRC, EQUIRC, EXPIRC As Integer
        Dim FileData, CurBureau, EXPName, EQUName, TRAName, RecStr, AppDrive As String

        FileData = ""
        CurBureau = ""
        AppDrive = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)

        ' READ THE TODAY'S DATE FROM THE Opdata.inf FILE
        Dim OpDataFile As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        ' Read the first record of the Opdata.inf file
        FileData = OpDataFile.ReadLine()

        'Extract the Today's Date from the Opdata.inf file
        Dim WS() As String
        WS = Split(FileData, ",")                    'Get Today's date
        Dim DW, MS, DYS, UserOpt, BureauOpt As String 'days of week name, month name, and year number
        DW = WS(0)                                   'Day of Week - Example: Friday
        MS = WS(1)                                   'Month Name - Example:January
        DYS = WS(2)                                  'Day of Month - Example: 10
        UserOpt = WS(3)                              'User: 1 or 2 - Example: 1
        BureauOpt = WS(4)                            'Bureau: 1 Experian, 2 TransUnion, 3 Equifax
        OpDataFile.Close()

        '----------------------------------------------
        'START READING FOR UPDATING THE CREDIT BUREAU
        '----------------------------------------------
        IRC = 0
        Dim GArr(4), AArr(4), NArr(4), A1Arr(4), A2Arr(4), CArr(4), SArr(4), ZArr(4) As String

        ReDim StrD(4)
        ' Clears all five slots before reading so no value survives from an earlier read.
        For IRC = 0 To 4

            GArr(IRC) = ""
            AArr(IRC) = ""
            NArr(IRC) = ""
            A1Arr(IRC) = ""
            A2Arr(IRC) = ""
            CArr(IRC) = ""
            SArr(IRC) = ""
            ZArr(IRC) = ""
            RecStr = ""
            StrD(IRC) = ""
        Next

        Dim AgArFile As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        Do
            'Read the records of the AgencyInfo.inf file: three bureaus and the end marker
            For IRC = 0 To 3
                RecStr = AgArFile.ReadLine()
                WS = Split(RecStr, ",")               'Pull out the credit bureau data

                GArr(IRC) = WS(0)
                AArr(IRC) = WS(1)
                NArr(IRC) = WS(2)
                A1Arr(IRC) = WS(3)
                A2Arr(IRC) = WS(4)
                CArr(IRC) = WS(5)
                SArr(IRC) = WS(6)
                ZArr(IRC) = WS(7)

                StrD(IRC) = GArr(IRC) + "," + AArr(IRC) + "," + NArr(IRC) + "," + A1Arr(IRC) + "," + A2Arr(IRC) + "," + CArr(IRC) + "," + SArr(IRC) + "," + ZArr(IRC)

                If GArr(IRC) = "EXP" Then
                    EXPIRC = IRC
                End If

                If GArr(IRC) = "TRA" Then
                    TRAIRC = IRC
                End If

                If GArr(IRC) = "EQU" Then
                    EQUIRC = IRC
                End If
            Next
            'Continue reading records until end of file
        Loop Until WS(0) = "~!"
        AgArFile.Close()


        ' DISPLAY THE APPROPRIATE UPDATE FOR THE REQUESTED CREDIT BUREAU
        If RTrim(BureauComboBox.Text) = "Experian" Then        'to remove the blanks to the right for the ,"Experian",
            CurBureau = "EXP"
            BureauComboBox.Text = "Experian"
            AgenAttnTextBox.Text = AArr(EXPIRC)
            Addr1TextBox.Text = A1Arr(EXPIRC)
            Addr2TextBox.Text = A2Arr(EXPIRC)
            CityTextBox.Text = CArr(EXPIRC)
            StateComboBox.Text = SArr(EXPIRC)
            ZipTextBox.Text = ZArr(EXPIRC)
        End If

        If RTrim(BureauComboBox.Text) = "TransUnion" Then
            CurBureau = "TRA"
            BureauComboBox.Text = "TransUnion"
            'User selected transunion, now pull its data and use it as the default data.
            AgenAttnTextBox.Text = AArr(TRAIRC)
            Addr1TextBox.Text = A1Arr(TRAIRC)
            Addr2TextBox.Text = A2Arr(TRAIRC)
            CityTextBox.Text = CArr(TRAIRC)
            StateComboBox.Text = SArr(TRAIRC)
            ZipTextBox.Text = ZArr(TRAIRC)
        End If

        If RTrim(BureauComboBox.Text) = "Equifax" Then
            CurBureau = "EQU"
            BureauComboBox.Text = "Equifax"
            'User selected equifax, now pull its data and use it as the default data.
            AgenAttnTextBox.Text = AArr(EQUIRC)
            Addr1TextBox.Text = A1Arr(EQUIRC)
            Addr2TextBox.Text = A2Arr(EQUIRC)
            CityTextBox.Text = CArr(EQUIRC)
            StateComboBox.Text = SArr(EQUIRC)
            ZipTextBox.Text = ZArr(EQUIRC)
        End If
    End Sub

    Private Sub AgenEdCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgenEdCancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the required boxes, then rewrites AgencyInfo.inf with the edited bureau's line
    ''' replaced and closes the form. Nothing is written while any check fails.
    ''' </summary>
    Private Sub AgenEdSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgenEdSaveButton.Click
        Dim TradeArr(), EXPArr(), EQUArr(), TRAArr(), StateArr(), CityArr(), ZipArr(), Addr2Arr(), Addr1Arr(), AttnArr() As String
        Dim TradeStr, StrA, StrB(), StrC(), StrD(), AttnNameArr(), AddArrX1(), AddArrX2(), BureauArr() As String
        Dim BureauRecCnt, WRC, TRAIRC, EQUIRC As Integer
        Dim FileData, CurBureau, EXPName, EQUName, TRAName, RecStr, AppDrive As String

        FileData = ""
        CurBureau = ""
        AppDrive = Microsoft.VisualBasic.Left(AppDomain.CurrentDomain.BaseDirectory, 2)

        ' READ THE TODAY'S DATE FROM THE Opdata.inf FILE
        Dim OpDataFile As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\Opdata.inf")
        ' Read the first record of the Opdata.inf file
        FileData = OpDataFile.ReadLine()

        'Extract the Today's Date from the Opdata.inf file
        Dim WS() As String
        WS = Split(FileData, ",")                    'Get Today's date
        Dim DW, MS, DYS, UserOpt, BureauOpt As String 'days of week name, month name, and year number
        DW = WS(0)                                   'Day of Week - Example: Friday
        MS = WS(1)                                   'Month Name - Example:January
        DYS = WS(2)                                  'Day of Month - Example: 10
        UserOpt = WS(3)                              'User: 1 or 2 - Example: 1
        BureauOpt = WS(4)                            'Bureau: 1 Experian, 2 TransUnion, 3 Equifax
        OpDataFile.Close()

        '----------------------------------------------
        'START READING FOR UPDATING THE CREDIT BUREAU
        '----------------------------------------------
        WRC = 0
        Dim GArr(4), AArr(4), NArr(4), A1Arr(4), A2Arr(4), CArr(4), SArr(4), ZArr(4) As String

        ReDim StrD(4)

        Dim AgArFile2 As StreamReader = _
         New StreamReader(AppDrive + "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        ' Same four-line pass as on load. Slots are filled by line position, not by bureau code.
        Do
            'Read the records of the AgencyInfo.inf file: three bureaus and the end marker
            For WRC = 0 To 3
                RecStr = AgArFile2.ReadLine()
                WS = Split(RecStr, ",")               'Pull out the credit bureau data

                GArr(WRC) = WS(0)
                AArr(WRC) = WS(1)
                NArr(WRC) = WS(2)
                A1Arr(WRC) = WS(3)
                A2Arr(WRC) = WS(4)
                CArr(WRC) = WS(5)
                SArr(WRC) = WS(6)
                ZArr(WRC) = WS(7)

                StrD(WRC) = GArr(WRC) + "," + AArr(WRC) + "," + NArr(WRC) + "," + A1Arr(WRC) + "," + A2Arr(WRC) + "," + CArr(WRC) + "," + SArr(WRC) + "," + ZArr(WRC)
            Next
            'Continue reading records until end of file
        Loop Until WS(0) = "~!"
        AgArFile2.Close()

        'clears the form textbox background color
        RefreshBkColor()

        'Managing added corporation requirement to enter all major evident fields
        Dim IWC As Integer = 1                   'Information Warning Counter
        ' IWC starts at 1, so it is the number of the next listed item and IWC - 1 is the count of
        ' boxes missing.
        Dim IWStr As String = ""                 'Information Warning String

        'Check for Mandatory Fields being Entered or Not which are the appropriate input fields
        If Len(BureauComboBox.Text) < 1 Then
            ' Str adds a leading space for positive numbers. With two boxes missing the list reads
            ' " 1- Attention Box" and " 2- City Box", and the heading reads " 2 Box(es)".
            IWStr = IWStr + Str(IWC) + "- Bureau Name Box" + vbNewLine
            BureauComboBox.Text = BureauComboBox.Text
            BureauComboBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        If Len(AgenAttnTextBox.Text) < 1 Then
            IWStr = IWStr + Str(IWC) + "- Attention Box" + vbNewLine
            AgenAttnTextBox.Text = AgenAttnTextBox.Text
            AgenAttnTextBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        ' Minimum lengths are attention 1, address 1 5, city 4, state 2 and zip 5. Address 2 is
        ' optional and is never checked or highlighted.
        If Len(Addr1TextBox.Text) < 5 Then
            IWStr = IWStr + Str(IWC) + "- Address 1 Box" + vbNewLine
            Addr1TextBox.Text = Addr1TextBox.Text
            Addr1TextBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        If Len(CityTextBox.Text) < 4 Then
            IWStr = IWStr + Str(IWC) + "- City Box" + vbNewLine
            CityTextBox.Text = CityTextBox.Text
            CityTextBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        If Len(StateComboBox.Text) < 2 Then
            IWStr = IWStr + Str(IWC) + "- State Box" + vbNewLine
            StateComboBox.Text = StateComboBox.Text
            StateComboBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        If Len(ZipTextBox.Text) < 5 Then
            IWStr = IWStr + Str(IWC) + "- Zipcode Box" + vbNewLine
            ZipTextBox.Text = ZipTextBox.Text
            ZipTextBox.BackColor = Color.LightSalmon
            IWC = IWC + 1
        End If

        'here is where the warning message is displayed if the op forgets to put in some input
        If IWC > 1 Then
            MessageBox.Show("Please Enter Information Also in the:" + Str(IWC - 1) + " Box(es) Listed below" + vbCrLf + IWStr, "Data Entry Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Leaves the form open with the short boxes highlighted until the next Save calls
            ' RefreshBkColor.
            Exit Sub
        End If

        ' A comma would be read back as a field separator, so the boxes are saved without theirs.
        AgenAttnTextBox.Text = Replace(AgenAttnTextBox.Text, ",", "")
        Addr1TextBox.Text = Replace(Addr1TextBox.Text, ",", "")
        Addr2TextBox.Text = Replace(Addr2TextBox.Text, ",", "")
        CityTextBox.Text = Replace(CityTextBox.Text, ",", "")

        ' Only the chosen bureau's slot is rebuilt: Experian 0, TransUnion 1, Equifax 2. The other
        ' two lines are written back exactly as read from the same position, so the file is
        ' expected in that order.
        If RTrim(BureauComboBox.Text) = "Experian" Then
            GArr(0) = "EXP"
            NArr(0) = "Experian"
            ' Attention is stored in proper case; address, city and state in upper case; zip as
            ' typed.
            AArr(0) = StrConv(AgenAttnTextBox.Text, VbStrConv.ProperCase)
            A1Arr(0) = StrConv(Addr1TextBox.Text, VbStrConv.Uppercase)
            A2Arr(0) = StrConv(Addr2TextBox.Text, VbStrConv.Uppercase)
            CArr(0) = StrConv(CityTextBox.Text, VbStrConv.Uppercase)
            SArr(0) = StrConv(StateComboBox.Text, VbStrConv.Uppercase)
            ZArr(0) = ZipTextBox.Text
            StrD(0) = GArr(0) + "," + AArr(0) + "," + NArr(0) + "," + A1Arr(0) + "," + A2Arr(0) + "," + CArr(0) + "," + SArr(0) + "," + ZArr(0)
        End If

        If RTrim(BureauComboBox.Text) = "TransUnion" Then
            GArr(1) = "TRA"
            NArr(1) = "TransUnion"
            AArr(1) = StrConv(AgenAttnTextBox.Text, VbStrConv.ProperCase)
            A1Arr(1) = StrConv(Addr1TextBox.Text, VbStrConv.Uppercase)
            A2Arr(1) = StrConv(Addr2TextBox.Text, VbStrConv.Uppercase)
            CArr(1) = StrConv(CityTextBox.Text, VbStrConv.Uppercase)
            SArr(1) = StrConv(StateComboBox.Text, VbStrConv.Uppercase)
            ZArr(1) = ZipTextBox.Text
            StrD(1) = GArr(1) + "," + AArr(1) + "," + NArr(1) + "," + A1Arr(1) + "," + A2Arr(1) + "," + CArr(1) + "," + SArr(1) + "," + ZArr(1)
        End If

        If RTrim(BureauComboBox.Text) = "Equifax" Then
            GArr(2) = "EQU"
            NArr(2) = "Equifax"
            AArr(2) = StrConv(AgenAttnTextBox.Text, VbStrConv.ProperCase)
            A1Arr(2) = StrConv(Addr1TextBox.Text, VbStrConv.Uppercase)
            A2Arr(2) = StrConv(Addr2TextBox.Text, VbStrConv.Uppercase)
            CArr(2) = StrConv(CityTextBox.Text, VbStrConv.Uppercase)
            SArr(2) = StrConv(StateComboBox.Text, VbStrConv.Uppercase)
            ZArr(2) = ZipTextBox.Text
            StrD(2) = GArr(2) + "," + AArr(2) + "," + NArr(2) + "," + A1Arr(2) + "," + A2Arr(2) + "," + CArr(2) + "," + SArr(2) + "," + ZArr(2)

        End If

        ' SAVE THE AGENCY FILE UPDATED FROM THE COMBO SELECTION AND/OR TEXT BOXES JUST FILLED IN.
        ' BELOW WOULD WRITE ALL THREE CREDIT BUREAU INFO TO THE SAME FILE FOR EDITS AND DELETES
        Dim AFile As StreamWriter = File.CreateText(AppDrive + "\Program Files\Renrarix\ccm\inf\AgencyInfo.inf")
        ' File.CreateText replaces the whole file. The marker line carries seven commas so it
        ' splits into the eight fields the reader needs.
        AFile.WriteLine(StrD(0))
        AFile.WriteLine(StrD(1))
        AFile.WriteLine(StrD(2))
        AFile.WriteLine("~!,,,,,,,")
        AFile.Flush()
        AFile.Close()
        'This is for screen focus to disappear
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the highlight before each check so a box fixed since the last Save loses its colour.
    ''' Addr2TextBox is never highlighted, so it is not reset.
    ''' </summary>
    Sub RefreshBkColor()
        BureauComboBox.BackColor = System.Drawing.Color.LightYellow
        AgenAttnTextBox.BackColor = System.Drawing.Color.LightYellow
        Addr1TextBox.BackColor = System.Drawing.Color.LightYellow
        CityTextBox.BackColor = System.Drawing.Color.LightYellow
        StateComboBox.BackColor = System.Drawing.Color.LightYellow
        ZipTextBox.BackColor = System.Drawing.Color.LightYellow
    End Sub

End Class
End Namespace
