Imports System.Drawing.Printing
Imports System.Reflection
Imports Biorhythm_Group

Public Class PrintTests
    Inherits FormTest

    ''' <summary>Cells as "column,row", in the order PrintPage draws them.</summary>
    Private ReadOnly drawn As New List(Of String)

    ''' <summary>A cell value that notes when PrintPage draws it.</summary>
    Private Class Noted
        Public Column, Row As Integer
        Public Drawn As List(Of String)
        Public Overrides Function ToString() As String
            Drawn.Add($"{Column},{Row}")
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' Prints Resl's table as its preview does, on a letter page whose printable area is 800 x 1100 as a
    ''' printer driver reports it (Mono leaves it empty), and returns the number of pages.
    ''' </summary>
    Private Function PrintTable(resl As Resl) As Integer
        For Each row As DataGridViewRow In resl.DataGridView1.Rows
            For Each cell As DataGridViewCell In row.Cells
                cell.Value = New Noted With {.Column = cell.ColumnIndex, .Row = cell.RowIndex, .Drawn = drawn}
            Next
        Next
        GetType(PageSettings).GetField("printableArea", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(resl.PrintDocument1.DefaultPageSettings, New RectangleF(0, 0, 800, 1100))
        Dim preview As New PreviewPrintController
        resl.PrintDocument1.PrintController = preview
        resl.PrintDocument1.Print()
        Return preview.GetPreviewPageInfo().Length
    End Function

    ''' <summary>Name and the seven day columns of each row, right to left, and no chart column.</summary>
    Private Shared Function EveryRowOnce(rows As Integer) As IEnumerable(Of String)
        Return Enumerable.Range(0, rows).SelectMany(Function(row) Enumerable.Range(0, 8).Reverse().Select(Function(column) $"{column},{row}"))
    End Function

    Private Sub AddPeople(count As Integer)
        For i = 1 To count
            AddPerson("P" & i, 9000 + i)
        Next
    End Sub

    <Fact>
    Public Sub TableThatFitsPrintsOnOnePage()
        AddPeople(3)
        OpenResl(Sub(resl) Assert.Equal(1, PrintTable(resl)))
        Assert.Equal(EveryRowOnce(3), drawn)
    End Sub

    <Fact>
    Public Sub LongTableSpreadsOverPagesEachRowOnce()
        AddPeople(45)
        OpenResl(Sub(resl) Assert.True(PrintTable(resl) > 1))
        Assert.Equal(EveryRowOnce(45), drawn)
    End Sub

    <Fact>
    Public Sub PrintingAgainStartsAtTheFirstPage()
        AddPeople(45)
        Dim pages = 0
        OpenResl(Sub(resl)
                     pages = PrintTable(resl)
                     Assert.Equal(pages, PrintTable(resl))
                 End Sub)
        Assert.Equal(EveryRowOnce(45).Concat(EveryRowOnce(45)), drawn)
    End Sub

    <Fact>
    Public Sub EmptyTablePrintsOnePageWithNoRow()
        OpenResl(Sub(resl) Assert.Equal(1, PrintTable(resl)))
        Assert.Empty(drawn)
    End Sub
End Class
