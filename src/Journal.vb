''' <summary>
''' A window that keeps a running journal of peak readings, one row per recorded measurement, and
''' exports it as a CSV file or an Excel workbook. Initialize must run first, since it supplies the
''' settings, measurement source, test state and save dialog that every other method uses. Rows live
''' in the DataLVI array with R0 as the count, and Display copies that array into the DataList
''' control. The export methods read cell text back from DataList, so they see what Display last put
''' there. Space and Backspace add a row and remove the last one.
''' </summary>
Public Class Journal
    Private SE As Settings
    Private M As Measure
    Private MT As MTest
    Private SFD As SaveFileDialog
    Public ACTIVE As Boolean = False
    Private Address As String = Nothing
    Const Str0 As String = ""
    Dim R As Integer
    Dim C As Integer
    Const C0 As Integer = 9 'Anzahl Spalten 
    Dim R0 As Integer = 0
    ''' <summary>
    ''' Always has at least one element: with no rows, slot 0 holds an empty placeholder item and R0
    ''' is 0, so only the first R0 entries are real rows.
    ''' </summary>
    Dim DataLVI() As ListViewItem = New ListViewItem(R0) {}
    Dim StrUser As String = "Measurements by user: "
    Dim StrDevice As String = "Measurement with Velsatia Magnetic M-Test LL: Measurement distance 0.5mm"
    Dim StrLimit As String = "Limit set to: "
    Dim PI As New PartIdent
    Public PartNrTX As String
    ''' <summary>
    ''' Nine captions, one per column, matching C0 and CA.
    ''' </summary>
    Dim CTX() As String = {"#", "Client #", "MaxN", "MaxS", "MaxAC", "Current", "Unit", "Mode", "Date & Time"}
    Dim oExcel As Microsoft.Office.Interop.Excel.Application
    Dim oBook As Object
    Dim oSheet As Object
    Dim CA() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I"}
    Dim CSV As String = Nothing
    Dim CSV_Separator As String = ","

    Public Sub Initialize(SE0 As Settings, M0 As Measure, MT0 As MTest, SFD0 As SaveFileDialog)
        SE = SE0
        M = M0
        MT = MT0
        SFD = SFD0
        PI.Initialize(Me)
        DeleteAll()
    End Sub

    Private Sub Journal_Close(sender As Object, e As EventArgs) Handles Me.Closed
        ACTIVE = False
    End Sub

    Private Sub btnClearAll_Click(sender As Object, e As EventArgs) Handles btnClearAll.Click
        DeleteAll()
        DataList.Select()
    End Sub

    Private Sub btnClearOne_Click(sender As Object, e As EventArgs) Handles btnClearOne.Click
        DeleteSelected()
        DataList.Select()
    End Sub

    Private Sub btnNote_Click(sender As Object, e As EventArgs) Handles BtnNote.Click
        AddCurrent()
        M.PeakReset()
        DataList.Select()
    End Sub

    Private Sub BtnClearLast_Click(sender As Object, e As EventArgs) Handles BtnClearLast.Click
        DeleteLast()
        DataList.Select()
    End Sub

    Private Sub BTN_OpenInXLS_Click(sender As Object, e As EventArgs) Handles BTN_OpenInXLS.Click
        Save2xls()
        DataList.Select()
    End Sub

    Private Sub BTN_Save2CSV_Click(sender As Object, e As EventArgs) Handles BTN_Save2CSV.Click
        Save2csv()
        DataList.Select()
    End Sub

    ''' <summary>
    ''' This handler is on the form, the buttons and the list, which is why every button handler
    ''' hands focus back to DataList afterwards.
    ''' </summary>
    Private Sub frmJ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, btnClearAll.KeyDown, btnClearOne.KeyDown, BtnNote.KeyDown, BtnClearLast.KeyDown, DataList.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                AddCurrent()
                M.PeakReset()
            Case Keys.Back
                DeleteLast()
        End Select
    End Sub

    Private Sub Add(PartNr As String, MaxN As String, MaxS As String, MaxAC As String, Cur As String, U As String, Mode As String, DT As String)
        ' The first row reuses the placeholder from DeleteAll and reshows a closed window. Later
        ' rows grow the array by one, so its length equals R0 after the increment.
        If R0 = 0 Then
            DeleteAll()
            Show()
            ACTIVE = True
        Else
            ReDim Preserve DataLVI(R0)
            DataLVI(R0) = New ListViewItem()
        End If
        ' The row number comes from the position, so rebuilding after a deletion renumbers the
        ' rows, e.g. 1, 2, 3 becomes 1, 2.
        DataLVI(R0).SubItems(0).Text = Convert.ToString(R0 + 1)
        DataLVI(R0).SubItems.Add(PartNr)
        DataLVI(R0).SubItems.Add(MaxN)
        DataLVI(R0).SubItems.Add(MaxS)
        DataLVI(R0).SubItems.Add(MaxAC)
        DataLVI(R0).SubItems.Add(Cur)
        DataLVI(R0).SubItems.Add(U)
        DataLVI(R0).SubItems.Add(Mode)
        DataLVI(R0).SubItems.Add(DT)
        R0 += 1
        Display()
    End Sub
    Public Sub AddCurrent()
        ' The peak values are read before the optional part dialog, so they belong to the
        ' measurement in progress when the row was requested.
        Dim Dis As String = M.GetDIS()
        Dim MaxN As String = M.GetMaxN()
        Dim MaxS As String = M.GetMaxS()
        Dim MaxAC As String = M.GetMaxAC()
        If SE.IdPartTX Then
            PI.ShowDialog()
        End If
        ' In AC mode only MaxAC is kept and the N and S cells stay blank; otherwise MaxAC is
        ' blank.
        If MT.ACMode Then
            Add(PartNrTX, "", "", MaxAC, Dis, SE.UNIT, MT.MODE, DateString + " " + Format(TimeOfDay, "Long Time"))
        Else
            Add(PartNrTX, MaxN, MaxS, "", Dis, SE.UNIT, MT.MODE, DateString + " " + Format(TimeOfDay, "Long Time"))
        End If
        M.PeakReset()
        ' Cleared so a part number set for one row does not carry into the next.
        PartNrTX = Nothing
        ACTIVE = True
        BringToFront()
    End Sub

    Public Sub Display()
        DataList.Items.Clear()
        ' With no rows, the placeholder in slot 0 is kept out of the list.
        If R0 > 0 Then
            DataList.Items.AddRange(DataLVI)
        End If
        Me.Select()
    End Sub
    Public Sub DeleteAll()
        R0 = 0
        ReDim DataLVI(R0)
        DataList.Items.Clear()
        DataLVI(R0) = New ListViewItem()
        Display()
    End Sub
    Private Sub DeleteSelected()
        If DataList.SelectedIndices.Count = 0 Then
            MsgBox("No Entry selected")
        Else
            DeleteOne(DataList.SelectedIndices(0))
        End If
        Display()
    End Sub

    Private Sub DeleteOne(Entry As Integer)
        ' DeleteAll allocates a new array, so TD still holds the old items while the remaining
        ' rows are added back in order, skipping Entry.
        Dim TD() As ListViewItem = DataLVI
        DeleteAll()
        For R = 0 To TD.Length - 1
            If R <> Entry Then 'alle ausser der Ausgewählten
                Add(TD(R).SubItems(1).Text, TD(R).SubItems(2).Text, TD(R).SubItems(3).Text, TD(R).SubItems(4).Text, TD(R).SubItems(5).Text, TD(R).SubItems(6).Text, TD(R).SubItems(7).Text, TD(R).SubItems(8).Text)
            End If
        Next
    End Sub
    Public Sub DeleteLast()
        ' Length is never 0. With no rows it is 1, and DeleteOne(0) simply rebuilds an empty
        ' journal.
        If DataLVI.Length > 0 Then
            DeleteOne(DataLVI.Length - 1)
        End If
        Display()
    End Sub

    Public Sub Save2csv()
        SFD.CreatePrompt = True
        SFD.OverwritePrompt = True
        SFD.FileName = "*.csv"
        SFD.DefaultExt = "csv"
        SFD.Filter = "csv files (*.csv)|*.csv|text files (*.txt)|*.txt"
        If SFD.ShowDialog() = DialogResult.OK Then
            Using filewriter As New System.IO.StreamWriter(SFD.FileName)
                filewriter.Write(writecsv())
                filewriter.Close()
            End Using
        End If
    End Sub
    Public Function writecsv() As String
        CSV = Str0
        C = 0
        ' The header gives each caption a trailing separator, and the data rows below do the same,
        ' since C never reaches C0 there.
        Do
            CSV += CTX(C) + CSV_Separator
            C += 1
        Loop While C <= C0 - 1
        CSV += vbNewLine
        ' Reads DataList rather than DataLVI, so it relies on Display having run after the last
        ' change.
        For R = 0 To R0 - 1
            C = 0
            Do
                ' A field that holds the separator or a quote is quoted, its quotes doubled, so it
                ' stays one column.
                Dim Field As String = DataList.Items(R).SubItems(C).Text
                ' Example: 1,5 is written as "1,5" and a"b as "a""b".
                If Field.Contains(CSV_Separator) Or Field.Contains("""") Then Field = """" + Field.Replace("""", """""") + """"
                CSV += Field
                If C < C0 Then CSV += CSV_Separator
                C += 1
            Loop While C <= C0 - 1
            CSV += vbNewLine 'End Of Line
        Next
        ' Two footer lines follow the rows: the Windows user name, then the device text with the
        ' limit and unit from the settings.
        CSV += StrUser + Environ("UserName")
        CSV += vbNewLine + StrDevice + " / " + StrLimit & SE.LIMIT & " " & SE.UNIT
        Return CSV
    End Function

    Public Sub Save2xls()
        ' One Excel instance is kept and reused, but each call adds a new workbook.
        If oExcel Is Nothing Then oExcel = New Microsoft.Office.Interop.Excel.Application()
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.Worksheets(1)
        oSheet.Range("A1").Value = "#"
        oSheet.Range("B1").Value = "Client #"
        oSheet.Range("C1").Value = "Max N"
        oSheet.Range("D1").Value = "Max S"
        oSheet.Range("E1").Value = "Max AC"
        oSheet.Range("F1").Value = "Current"
        oSheet.Range("G1").Value = "Unit"
        oSheet.Range("H1").Value = "Mode"
        oSheet.Range("I1").Value = "Date & Time"
        oSheet.Range("1:1").Font.Bold = True
        ' Data starts on sheet row 2 under the bold header row. For example, R = 0 and C = 3 gives
        ' cell D2.
        For R = 0 To R0 - 1
            For C = 0 To C0 - 1
                Address = CA(C) + (R + 2).ToString
                oSheet.Range(Address).Value = DataList.Items(R).SubItems(C).Text
                ' Only the columns MaxN, MaxS, MaxAC and Current are checked against the limit.
                If C = 2 Or C = 3 Or C = 4 Or C = 5 Then
                    If DataList.Items(R).SubItems(C).Text = "O/R" Then
                        oSheet.Range(Address).Value = "O/R"
                        oSheet.Range(Address).Font.Color = RGB(156, 0, 6)
                        oSheet.Range(Address).Interior.Color = RGB(255, 199, 206)
                    End If
                    ' Val yields 0 for blank or non-numeric text, so empty cells are never marked
                    ' while LIMIT is not negative. A reading of -12 with a limit of 10 is marked,
                    ' because the absolute value is compared.
                    If System.Math.Abs(Val(DataList.Items(R).SubItems(C).Text)) > SE.LIMIT Then
                        oSheet.Range(Address).Font.Color = RGB(156, 0, 6)
                        oSheet.Range(Address).Interior.Color = RGB(255, 199, 206)
                    End If
                End If
            Next
        Next
        ' The footer goes right below the data. With three rows, the user line lands in A5 and the
        ' device line in A6.
        Address = CA(0) + (R0 + 2).ToString
        oSheet.Range(Address).Value = StrUser + Environ("UserName")
        oSheet.Range(Address).Font.Italic = True
        Address = CA(0) + (R0 + 3).ToString
        oSheet.Range(Address).Value = StrDevice + " / " + StrLimit & SE.LIMIT & " " & SE.UNIT
        oSheet.Range(Address).Font.Italic = True
        oExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        oExcel.Visible = True
    End Sub
End Class
