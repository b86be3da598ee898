Imports CreditCheckMate

''' <summary>
''' Checks the bureau editor. It opens on the bureau chosen in the main window, Cancel and failed
''' saves leave AgencyInfo.inf byte for byte unchanged, and Save rewrites the bureau's line.
''' </summary>
Public Class AgencyEditTests
    Inherits ProgramTest

    ''' <summary>
    ''' All seven boxes are joined with "|" so one string compares the whole dialog; an empty second
    ''' address line shows as "||".
    ''' </summary>
    Private Shared Function Boxes(ByVal E As AgencyEdit) As String
        Return String.Join("|", E.BureauComboBox.Text, E.AgenAttnTextBox.Text, E.Addr1TextBox.Text, E.Addr2TextBox.Text, E.CityTextBox.Text, E.StateComboBox.Text, E.ZipTextBox.Text)
    End Function

    <Fact>
    Public Sub OpensOnTheChosenBureauShowsThePickedOneAndCancelWritesNothing()
        ' The raw bytes are compared afterwards, so even a rewrite with the same text would be
        ' caught.
        Dim Before() As Byte = File.ReadAllBytes(Inf("AgencyInfo.inf"))
        Dim Shown As New List(Of String)
        WithMainWindow(Sub(Main)
                           ' This writes "2" into Opdata.inf's fifth field before the dialog
                           ' opens, which is why the first snapshot is TransUnion's.
                           ClickItem(Main, "TransUnionButtonItem")
                           OnDialog(Of AgencyEdit)(Sub(E)
                                                       Shown.Add(Boxes(E))
                                                       ' Index 2 is Equifax: the list runs Experian,
                                                       ' TransUnion, Equifax, as the expected snapshots
                                                       ' show.
                                                       E.BureauComboBox.SelectedIndex = 2
                                                       Shown.Add(Boxes(E))
                                                       E.AgenEdCancelButton.PerformClick()
                                                   End Sub)
                           ClickItem(Main, "AgencyButtonItem")
                       End Sub)
        Assert.Equal({"TransUnion|Dispute Department|P.O. BOX 2000||CHESTER|PA|19016", "Equifax|Dispute Department|P.O. BOX 740256||ATLANTA|GA|30374"}, Shown)
        Assert.Equal(Before, File.ReadAllBytes(Inf("AgencyInfo.inf")))
    End Sub

    <Fact>
    Public Sub SaveWithShortBoxesWarnsAndWritesNothing()
        Dim Before() As Byte = File.ReadAllBytes(Inf("AgencyInfo.inf"))
        Dim Marked As New List(Of String)
        WithMainWindow(Sub(Main)
                           ' The three short entries are "PO 1" (4 characters), "Ely" (3) and
                           ' "7501" (4); every other box keeps its shipped value.
                           OnDialog(Of AgencyEdit)(Sub(E)
                                                       E.Addr1TextBox.Text = "PO 1"
                                                       E.CityTextBox.Text = "Ely"
                                                       E.ZipTextBox.Text = "7501"
                                                       ' The warning is modal and would block PerformClick,
                                                       ' so its answer is queued first.
                                                       OnMessage(DialogResult.OK)
                                                       E.AgenEdSaveButton.PerformClick()
                                                       ' A box with a failed entry is coloured LightSalmon;
                                                       ' the names are sorted afterwards because Controls
                                                       ' order differs from the warning's numbering.
                                                       For Each Box As Control In E.Controls
                                                           If Box.BackColor = Color.LightSalmon Then Marked.Add(Box.Name)
                                                       Next
                                                       ' A refused save leaves the dialog open, so it is
                                                       ' closed here.
                                                       E.Close()
                                                   End Sub)
                           ClickItem(Main, "AgencyButtonItem")
                       End Sub)
        ' The warning counts the boxes, then numbers each one on its own line, in the order
        ' Address 1, City, Zipcode.
        Assert.Equal("Data Entry Warning: Please Enter Information Also in the: 3 Box(es) Listed below" & vbCrLf & " 1- Address 1 Box" & vbCrLf & " 2- City Box" & vbCrLf & " 3- Zipcode Box" & vbCrLf, Messages.Single())
        Assert.Equal({"Addr1TextBox", "CityTextBox", "ZipTextBox"}, Marked.OrderBy(Function(N) N))
        Assert.Equal(Before, File.ReadAllBytes(Inf("AgencyInfo.inf")))
    End Sub

    <Fact>
    Public Sub SaveRewritesTheBureauForTheNextLetter()
        ' Only the first line is expected to change, so the lines after it are kept for
        ' comparison.
        Dim Others() As String = File.ReadAllLines(Inf("AgencyInfo.inf")).Skip(1).ToArray()
        Dim Letter As String = Nothing
        WithMainWindow(Sub(Main)
                           ' No bureau is clicked, so the dialog opens on Experian, the bureau in
                           ' the shipped fifth field.
                           OnDialog(Of AgencyEdit)(Sub(E)
                                                       ' The input is typed in lower case. The saved line
                                                       ' shows how Save normalises it: the attention is
                                                       ' title-cased, the address is upper-cased with its
                                                       ' comma dropped, and the city and state are
                                                       ' upper-cased.
                                                       E.AgenAttnTextBox.Text = "consumer disputes"
                                                       E.Addr1TextBox.Text = "po box 9701, dept 5"
                                                       E.CityTextBox.Text = "dallas"
                                                       E.StateComboBox.Text = "tx"
                                                       E.ZipTextBox.Text = "75001"
                                                       E.AgenEdSaveButton.PerformClick()
                                                   End Sub)
                           ClickItem(Main, "AgencyButtonItem")
                           ' The letter is built in the same session, showing that the new address
                           ' takes effect without a restart.
                           Letter = WriteDisputeLetter(Main)
                       End Sub)
        ' The record's fields run code, attention, bureau name, address 1, address 2 (empty here),
        ' city, state and zip.
        Assert.Equal({"EXP,Consumer Disputes,Experian,PO BOX 9701 DEPT 5,,DALLAS,TX,75001"}.Concat(Others), File.ReadAllLines(Inf("AgencyInfo.inf")))
        Assert.Contains(vbLf & "Experian" & vbLf & "PO BOX 9701 DEPT 5" & vbLf & "DALLAS, TX 75001" & vbLf, Letter)
    End Sub
End Class
