' Stand-in for Microsoft Excel's interop (Microsoft.Office.Interop.Excel): Excel is a host program
' and there is no COM here. It keeps the cells of each new workbook's sheet with their marks; when
' it is made Visible it writes the newest sheet as text, a cell a line (address, value, marks), to
' a file in the temp folder and prints that file's path on standard output.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlWindowState
        xlMaximized = 1
        xlMinimized = 2
        xlNormal = 3
    End Enum

    Public Class Application
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal
        Public ReadOnly Property Workbooks As New Workbooks

        Public WriteOnly Property Visible As Boolean
            Set(value As Boolean)
                If value AndAlso Workbooks.Newest IsNot Nothing Then
                    Dim SheetFile As String = Path.Combine(Path.GetTempPath(), "excel-" & Guid.NewGuid.ToString("N") & ".txt")
                    File.WriteAllText(SheetFile, Workbooks.Newest.Worksheets(1).ToText())
                    Console.WriteLine(SheetFile)
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend Newest As Workbook

        Public Function Add() As Workbook
            Newest = New Workbook
            Return Newest
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Sheet As New Worksheet

        Public ReadOnly Property Worksheets(Index As Integer) As Worksheet
            Get
                ' Any index but 1 throws here; a real workbook's Worksheets collection takes any
                ' index up to its sheet count, or a sheet name.
                If Index <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(Index))
                Return Sheet
            End Get
        End Property
    End Class

    Public Class Cell
        Public Address As String
        Public Value As Object
        Public Bold As Boolean
        Public Italic As Boolean
        Public Color As Integer?
        Public InteriorColor As Integer?
    End Class

    Public Class Worksheet
        ''' <summary>The cells in the order they were first written.</summary>
        Public ReadOnly Cells As New List(Of Cell)

        ''' <summary>A cell such as "B3", or a whole row such as "1:1" (its cells written so far).</summary>
        Public Function Range(Address As String) As Range
            Dim Parts() As String = Address.Split(":"c)
            ' Only a one-row address such as "1:1" is read as a row, and it holds just the cells
            ' written so far, where Excel's row covers every cell. Any other colon address, such
            ' as "1:3" or "A1:B2", becomes a single cell stored under that text.
            If Parts.Length = 2 AndAlso Parts(0) = Parts(1) AndAlso Integer.TryParse(Parts(0), Nothing) Then
                Return New Range(Cells.FindAll(Function(c) c.Address.TrimStart("ABCDEFGHIJKLMNOPQRSTUVWXYZ".ToCharArray) = Parts(0)))
            End If
            Dim Found As Cell = Cells.Find(Function(c) c.Address = Address)
            If Found Is Nothing Then
                Found = New Cell With {.Address = Address}
                Cells.Add(Found)
            End If
            Return New Range(New List(Of Cell) From {Found})
        End Function

        Public Function ToText() As String
            Dim Text As New StringBuilder
            For Each c As Cell In Cells
                Text.Append(c.Address & vbTab & Convert.ToString(c.Value))
                If c.Bold Then Text.Append(vbTab & "bold")
                If c.Italic Then Text.Append(vbTab & "italic")
                If c.Color.HasValue Then Text.Append(vbTab & "color=" & c.Color.Value)
                If c.InteriorColor.HasValue Then Text.Append(vbTab & "interior=" & c.InteriorColor.Value)
                Text.AppendLine()
            Next
            Return Text.ToString
        End Function
    End Class

    Public Class Range
        Private ReadOnly Cells As List(Of Cell)
        Public ReadOnly Property Font As Font
        Public ReadOnly Property Interior As Interior

        Friend Sub New(Cells0 As List(Of Cell))
            Cells = Cells0
            Font = New Font With {.Cells = Cells0}
            Interior = New Interior With {.Cells = Cells0}
        End Sub

        Public WriteOnly Property Value As Object
            Set(value As Object)
                Cells.ForEach(Sub(c) c.Value = value)
            End Set
        End Property
    End Class

    Public Class Font
        Friend Cells As List(Of Cell)

        Public WriteOnly Property Bold As Boolean
            Set(value As Boolean)
                Cells.ForEach(Sub(c) c.Bold = value)
            End Set
        End Property

        Public WriteOnly Property Italic As Boolean
            Set(value As Boolean)
                Cells.ForEach(Sub(c) c.Italic = value)
            End Set
        End Property

        Public WriteOnly Property Color As Integer
            Set(value As Integer)
                Cells.ForEach(Sub(c) c.Color = value)
            End Set
        End Property
    End Class

    Public Class Interior
        Friend Cells As List(Of Cell)

        Public WriteOnly Property Color As Integer
            Set(value As Integer)
                Cells.ForEach(Sub(c) c.InteriorColor = value)
            End Set
        End Property
    End Class

End Namespace
