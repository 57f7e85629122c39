Imports System.Reflection
Imports Fieldindicator

''' <summary>The journal, its deletions and its CSV and Excel export, joined as the main form joins it.</summary>
Public Class JournalTests

    ''' <summary>
    ''' Calls the protected OnKeyDown through reflection, so the window's key handling runs with no
    ''' real key message and no need for focus.
    ''' </summary>
    Private Shared Sub Press(Window As Form, Key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window, {New KeyEventArgs(Key)})
    End Sub

    ''' <summary>
    ''' Gives the texts of every sub-item of one journal row. The columns run in the CSV header's
    ''' order: #, Client #, MaxN, MaxS, MaxAC, Current, Unit, Mode, Date &amp; Time.
    ''' </summary>
    Private Shared Function Row(J As Journal, Index As Integer) As String()
        Return J.DataList.Items(Index).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
    End Function

    <Fact>
    Public Sub SpaceAndNoteRecordTheReadingsAndResetThePeaks()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            ' 1.00625 V reads 160 * 0.00625 = 1.0, while the north peak stays at the 2.0 reached
            ' at 1.0125 V.
            Program.Change(1.00625)
            Press(Main, Keys.Space)
            Assert.True(Main.J.Visible)
            ' A DC entry fills MaxN and MaxS and leaves MaxAC empty. The current reading is 1.0,
            ' against the kept peak of 2.0.
            Assert.Equal({"1", "", "2.0", "0.0", "", "1.0", "A/cm", "DC"}, Row(Main.J, 0).Take(8))
            ' Recording resets the peaks. Pumping lets the sampling thread refill the north peak
            ' from the present 1.0.
            Dialogs.Pump(100)
            Assert.Equal("1.0", Main.lblPeakN.Text)
            Press(Main.J, Keys.Space)
            Press(Main.VL, Keys.Space)
            ' Changing to RMS also resets the peaks, so the AC peak starts from the RMS reading of
            ' 160 * 0.0125 = 2.0.
            Program.Change(1.0125, Rms:=1, Dc:=0)
            Main.J.BtnNote.PerformClick()
            ' Space on the main form, Space on the journal, Space on the limit window and the Note
            ' button each add one entry.
            Assert.Equal(4, Main.J.DataList.Items.Count)
            ' An AC entry leaves MaxN and MaxS empty and fills MaxAC instead.
            Assert.Equal({"4", "", "", "", "2.0", "2.0", "A/cm", "AC RMS"}, Row(Main.J, 3).Take(8))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PartNumberIsAskedWhenTheOptionIsOn()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125, Sub(Saved) Saved.IdPart = True)
        Try
            Using Boxes As New Dialogs(DialogResult.OK, Sub(f)
                                                            ' The part number dialog is answered through its own
                                                            ' controls. The Dialogs timer hands it here because
                                                            ' it is not a message box.
                                                            CType(f, PartIdent).txtPartNr.Text = "P-17"
                                                            CType(f, PartIdent).btnOK.PerformClick()
                                                        End Sub)
                Main.NoteReset()
            End Using
            ' The part number lands in the Client # column of the new entry.
            Assert.Equal("P-17", Row(Main.J, 0)(1))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RecordingWithoutAConnectionSaysNoConnection()
        Dim Main As frmMTestRFComputerDisplay = Program.Start()
        Try
            Using Boxes As New Dialogs(DialogResult.OK)
                Press(Main, Keys.Space)
                ' With no connection, recording only shows this box, and the journal stays empty.
                Assert.Equal("No Connection", Boxes.Texts.Single)
            End Using
            Assert.Equal(0, Main.J.DataList.Items.Count)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClearLastSelectedAndAll()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.00625)
        Try
            ' The four voltages read 2.0, 3.0, 4.0 and 5.0 in turn, and each one is recorded.
            For Each Volts As Double In {1.0125, 1.01875, 1.025, 1.03125}
                Program.Change(Volts)
                Main.NoteReset()
            Next
            ' Backspace on the main form and BtnClearLast each drop the newest entry, leaving 2.0
            ' and 3.0.
            Press(Main, Keys.Back)
            Main.J.BtnClearLast.PerformClick()
            Assert.Equal({"2.0", "3.0"}, {Row(Main.J, 0)(5), Row(Main.J, 1)(5)})
            Using Boxes As New Dialogs(DialogResult.OK)
                ' With nothing selected, clearing one entry only warns and removes no entry.
                Main.J.btnClearOne.PerformClick()
                Assert.Equal("No Entry selected", Boxes.Texts.Single)
            End Using
            Assert.Equal(2, Main.J.DataList.Items.Count)
            Main.J.DataList.Items(0).Selected = True
            Main.J.btnClearOne.PerformClick()
            ' After the first entry is removed, the one left is numbered 1 again and keeps its
            ' reading of 3.0.
            Assert.Equal({"1", "3.0"}, {Row(Main.J, 0)(0), Row(Main.J, 0)(5)})
            Assert.Equal(1, Main.J.DataList.Items.Count)
            Main.J.btnClearAll.PerformClick()
            Assert.Equal(0, Main.J.DataList.Items.Count)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CsvHasTheHeaderARowAnEntryAndTheFooter()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.0125)
        Try
            Main.NoteReset()
            ' Rms 0 with Dc 0 selects AC PEAK, which reads 160 * 1.4142 * 0.0125 = 2.83, shown as
            ' 2.8.
            Program.Change(1.0125, Rms:=0, Dc:=0)
            Main.NoteReset()
            Dim Lines() As String = Main.J.writecsv().Split({vbNewLine}, StringSplitOptions.None)
            ' The five pieces are the header, two entries, the user line and the measurement line.
            ' The text therefore does not end with a line break, or a sixth, empty piece would
            ' appear.
            Assert.Equal(5, Lines.Length)
            Assert.Equal("#,Client #,MaxN,MaxS,MaxAC,Current,Unit,Mode,Date & Time,", Lines(0))
            ' Each row ends with a comma after the date and time, like the header; DateString
            ' gives the expected date part.
            Assert.StartsWith("1,,2.0,0.0,,2.0,A/cm,DC," & DateString & " ", Lines(1))
            Assert.StartsWith("2,,,,2.8,2.8,A/cm,AC PEAK,", Lines(2))
            Assert.EndsWith(",", Lines(2))
            Assert.Equal("Measurements by user: " & Environ("UserName"), Lines(3))
            ' The limit and unit in this line come from the saved LimitValue and Unit set in
            ' Program.Start.
            Assert.Equal("Measurement with Velsatia Magnetic M-Test LL: Measurement distance 0.5mm / Limit set to: 2 A/cm", Lines(4))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExcelMarksTheHeaderTheReadingsPastTheLimitAndTheFooter()
        Dim Main As frmMTestRFComputerDisplay = Program.Connected(1.00625)
        Dim Output As New StringWriter, Standard As TextWriter = Console.Out
        Try
            Main.NoteReset()
            ' 0.984375 V reads -2.5, past the limit of 2 on the south side; 2.0625 V then reads
            ' 160 * 1.0625 = 170, past the overrange.
            Program.Change(0.984375)
            Main.NoteReset()
            Program.Change(2.0625)
            Main.NoteReset()
            ' Excel is started by the export, not with the journal.
            Assert.Null(GetType(Journal).GetField("oExcel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main.J))
            Console.SetOut(Output)
            Main.J.BTN_OpenInXLS.PerformClick()
            Console.SetOut(Standard)
            Dim Cells() As String = File.ReadAllLines(Output.ToString.Trim)
            Dim Red As String = vbTab & "color=" & RGB(156, 0, 6) & vbTab & "interior=" & RGB(255, 199, 206)
            ' There are nine columns for the header and each of the three entries, plus one cell
            ' each for the two footer lines.
            Assert.Equal(9 * 4 + 2, Cells.Length)
            ' Cells are listed in the order they were first written, row by row. So index 9 * (row
            ' - 1) + column finds a cell: 14 is F2, 21 is D3 and 32 is F4.
            Assert.Equal("A1" & vbTab & "#" & vbTab & "bold", Cells(0))
            Assert.Equal("I1" & vbTab & "Date & Time" & vbTab & "bold", Cells(8))
            Assert.Equal("F2" & vbTab & "1.0", Cells(14))
            ' Readings past the limit get both the red font colour and the red fill; the 1.0 in F2
            ' gets neither.
            Assert.Equal("D3" & vbTab & "-2.5" & Red, Cells(21))
            Assert.Equal("F4" & vbTab & "O/R" & Red, Cells(32))
            Assert.Equal("A5" & vbTab & "Measurements by user: " & Environ("UserName") & vbTab & "italic", Cells(36))
            Assert.StartsWith("A6" & vbTab & "Measurement with", Cells(37))
            Assert.EndsWith(vbTab & "italic", Cells(37))
        Finally
            ' Restores the console even if an assertion failed before the earlier restore.
            Console.SetOut(Standard)
            Main.Close()
        End Try
    End Sub

End Class
