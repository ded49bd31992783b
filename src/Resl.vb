' Builds a grid of percentage forecasts for each entry in Form1.CheckedListBox1 and prints it as a
' landscape table. On load, each entry's Persian date becomes a day count, CountPrcnt turns it
' into seven days of values in three fields (ep, ee, ei), and the grid gets one formatted row per
' entry. For printing, BeginPrint must run first: it splits the grid into pages, bands of rows by
' groups of columns, and stores them in pages. PrintPage then draws one of those pages per call,
' and the Static j remembers which page is next.
Imports System.Globalization

Public Class Resl
    ''' <summary>
    ''' Per-day results from CountPrcnt: index 0 is today and 1 to 6 are the following days, for
    ''' cycle lengths 23 (ep), 28 (ee) and 33 (ei). Each value is a signed whole percent from -100
    ''' to 100.
    ''' </summary>
    Dim ep(7), ee(7), ei(7) As Integer
    ''' <summary>
    ''' Print layout keyed by page number: key = rowBand * maxPagesWide + columnGroup. It is rebuilt
    ''' by each BeginPrint and read by PrintPage.
    ''' </summary>
    Dim pages As Dictionary(Of Integer, pageDetails)
    Dim maxPagesWide As Integer
    Dim maxPagesTall As Integer
    ''' <summary>
    ''' Public so it still holds the clicked grid row while Chart is shown from CellContentClick.
    ''' </summary>
    Public CurRow As Integer = 0
    ''' <summary>
    ''' One printed page: the grid columns startCol to startCol + columns - 1 and the rows startRow
    ''' to startRow + rows - 1.
    ''' </summary>
    Private Structure pageDetails
        Dim columns As Integer
        Dim rows As Integer
        Dim startCol As Integer
        Dim startRow As Integer
    End Structure

    ''' <summary>
    ''' Clears the grid first, so every load rebuilds it from the list. A date out of range stops
    ''' the whole loop, and rows already added stay in the grid.
    ''' </summary>
    Private Sub Resl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Clear()
        For Each item In Form1.CheckedListBox1.Items
            ' Items are expected as "name (yyyy/mm/dd)". For "X (1370/05/12)", findnm = "X", dtm =
            ' "1370/05/12", and the Mid calls take characters 1-4, 6-7 and 9-10.
            Dim SepPstn = InStr(item, " (")
            If SepPstn > 0 Then
                Dim findnm = Mid(item, 1, SepPstn - 1)
                Dim dtm = Replace(Mid(item, SepPstn + 2), ")", "")
                Dim yr = Trim(Mid(dtm, 1, 4))
                Dim mnt = Trim(Mid(dtm, 6, 2))
                Dim dy = Trim(Mid(dtm, 9, 2))
                ' The chain evaluates as (range checks) OrElse (day check), so GetDaysInMonth only
                ' runs once year and month are known to be in range. Empty parts give Val = 0 and
                ' fail the check.
                If Val(yr) < 1300 Or Val(yr) > 1500 Or Val(mnt) < 1 Or Val(mnt) > 12 Or Val(dy) < 1 OrElse Val(dy) > New PersianCalendar().GetDaysInMonth(CInt(yr), CInt(mnt)) Then
                    MsgBox("Date is out of range!")
                    Exit Sub
                End If
                ' Converts the Persian date into an ordinary Date, so DateDiff can count days from
                ' it up to now.
                Dim myPersianDate As New Date(CInt(yr), CInt(mnt), CInt(dy), New PersianCalendar)
                Dim days = DateDiff(DateInterval.Day, myPersianDate, Now)

                CountPrcnt(days)
                ' Each day cell reads "˄52% - ˅14% - 0%": up arrow for positive, down arrow for
                ' negative, no arrow for zero, and the absolute value. The last cell is the text
                ' of the chart button column.
                DataGridView1.Rows.Add({findnm _
                                       , CStr(IIf(ep(0) = 0, "", IIf(ep(0) > 0, "˄", "˅")) & Math.Abs(ep(0)) & "% - " _
                                             & IIf(ee(0) = 0, "", IIf(ee(0) > 0, "˄", "˅")) & Math.Abs(ee(0)) & "% - " _
                                             & IIf(ei(0) = 0, "", IIf(ei(0) > 0, "˄", "˅")) & Math.Abs(ei(0)) & "%") _
                                       , CStr(IIf(ep(1) = 0, "", IIf(ep(1) > 0, "˄", "˅")) & Math.Abs(ep(1)) & "% - " _
                                             & IIf(ee(1) = 0, "", IIf(ee(1) > 0, "˄", "˅")) & Math.Abs(ee(1)) & "% - " _
                                             & IIf(ei(1) = 0, "", IIf(ei(1) > 0, "˄", "˅")) & Math.Abs(ei(1)) & "%") _
                                       , CStr(IIf(ep(2) = 0, "", IIf(ep(2) > 0, "˄", "˅")) & Math.Abs(ep(2)) & "% - " _
                                             & IIf(ee(2) = 0, "", IIf(ee(2) > 0, "˄", "˅")) & Math.Abs(ee(2)) & "% - " _
                                             & IIf(ei(2) = 0, "", IIf(ei(2) > 0, "˄", "˅")) & Math.Abs(ei(2)) & "%") _
                                       , CStr(IIf(ep(3) = 0, "", IIf(ep(3) > 0, "˄", "˅")) & Math.Abs(ep(3)) & "% - " _
                                             & IIf(ee(3) = 0, "", IIf(ee(3) > 0, "˄", "˅")) & Math.Abs(ee(3)) & "% - " _
                                             & IIf(ei(3) = 0, "", IIf(ei(3) > 0, "˄", "˅")) & Math.Abs(ei(3)) & "%") _
                                       , CStr(IIf(ep(4) = 0, "", IIf(ep(4) > 0, "˄", "˅")) & Math.Abs(ep(4)) & "% - " _
                                             & IIf(ee(4) = 0, "", IIf(ee(4) > 0, "˄", "˅")) & Math.Abs(ee(4)) & "% - " _
                                             & IIf(ei(4) = 0, "", IIf(ei(4) > 0, "˄", "˅")) & Math.Abs(ei(4)) & "%") _
                                       , CStr(IIf(ep(5) = 0, "", IIf(ep(5) > 0, "˄", "˅")) & Math.Abs(ep(5)) & "% - " _
                                             & IIf(ee(5) = 0, "", IIf(ee(5) > 0, "˄", "˅")) & Math.Abs(ee(5)) & "% - " _
                                             & IIf(ei(5) = 0, "", IIf(ei(5) > 0, "˄", "˅")) & Math.Abs(ei(5)) & "%") _
                                       , CStr(IIf(ep(6) = 0, "", IIf(ep(6) > 0, "˄", "˅")) & Math.Abs(ep(6)) & "% - " _
                                             & IIf(ee(6) = 0, "", IIf(ee(6) > 0, "˄", "˅")) & Math.Abs(ee(6)) & "% - " _
                                             & IIf(ei(6) = 0, "", IIf(ei(6) > 0, "˄", "˅")) & Math.Abs(ei(6)) & "%") _
                                       , "نمودار"})
                ' Keeps the raw day count on the row, so the row itself still carries it after the
                ' text has been formatted.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Tag = days

                Dim pc As New PersianCalendar
                Dim i = 0
                ' Headers 1 to 7 get the Persian dates for today through six days ahead, with no
                ' zero padding. They are rewritten for every item but come out the same each time.
                Do While i <= 6
                    DataGridView1.Columns(i + 1).HeaderCell.Value = pc.GetYear(Now.AddDays(i)) & "/" & pc.GetMonth(Now.AddDays(i)) & "/" & pc.GetDayOfMonth(Now.AddDays(i))
                    i += 1
                Loop
            Else
                MessageBox.Show("!نرم‌افزار به دليل نادرستي اطلاعات قادر به محاسبه نيست", "", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Day offset i fills index i of ep, ee and ei, so column i + 1 of the grid shows day mds + i.
    ''' </summary>
    Public Sub CountPrcnt(ByVal mds As Integer)
        Dim i = 0
        Do While i <= 6
            ep(i) = CInt(Math.Round(CalculatePercent(mds + i, 23)))
            ee(i) = CInt(Math.Round(CalculatePercent(mds + i, 28)))
            ei(i) = CInt(Math.Round(CalculatePercent(mds + i, 33)))
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Returns a triangle wave: it is 0 at the start of each half-cycle, ±100 at each quarter and
    ''' back to 0 at the half. It is positive in the first half of the prd-day cycle and negative in
    ''' the second half and at exact multiples of prd. For dys &lt;= 0 it returns 0. Example: dys =
    ''' 3, prd = 23 gives avg 11.5 and qrt 5.75, so pas = 3 * 100 / 5.75 ≈ 52.2. Since 3 Mod 23 = 3
    ''' is not above 11.5, it stays positive.
    ''' </summary>
    Public Function CalculatePercent(ByVal dys As Integer, ByVal prd As Integer) As Double
        Dim avg, pas As Double
        If dys > 0 Then
            avg = prd / 2
            ' Mod on a Double keeps the fraction, so an odd prd such as 23 gives a half-cycle of
            ' 11.5 days.
            pas = dys Mod avg
            Dim qrt = avg / 2
            ' Folds the second quarter back down. For dys = 15, prd = 28: pas = 15 Mod 14 = 1,
            ' which is at most 7 and so stays 1. That gives 1 * 100 / 7 ≈ 14.3, and because 15 Mod
            ' 28 = 15 > 14, the result becomes about -14.3.
            If pas > qrt Then pas = avg - pas
            If pas > qrt Then pas = qrt
            pas = (pas * 100) / qrt
            If pas > 100 Then pas = 100
            dys = dys Mod prd
            If dys > avg Or dys = 0 Then pas = -pas
        Else
            pas = 0
        End If
        Return pas
    End Function

    ''' <summary>
    ''' Draws exactly one page from pages per call, starting at page j. It then either sets
    ''' HasMorePages and returns, or resets j to 0 after the last page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PrintDocument1.DefaultPageSettings.Landscape = True

        ' With landscape printing, PrintableArea.Height is used as the usable width across the
        ' page. This title band is 40 units tall, starting 30 units down.
        Dim r As New Rectangle(30, 30, CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Height), 40)
        Dim fmt As New StringFormat()
        fmt.FormatFlags = StringFormatFlags.DirectionRightToLeft
        fmt.Alignment = StringAlignment.Center
        fmt.LineAlignment = StringAlignment.Center
        Dim fnt As New Font("Tahoma", 7)
        Dim nameWidth = 150
        ' Seven day columns share what is left after the 150-unit name column and a 50-unit
        ' margin. For example, a height of 1100 gives (1100 - 150 - 50) \ 7 = 128 per column.
        Dim dayWidth = (CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Height) - nameWidth - 50) \ 7
        e.Graphics.DrawString(Label1.Text, fnt, Brushes.Black, r, fmt)
        Dim cellLeft = 50
        Dim cellTop = 80
        ' Static, so the next page index survives between PrintPage calls in the same print job.
        Static j As Integer = 0
        For i As Integer = j To pages.Count - 1
            Dim rect As Rectangle
            rect = New Rectangle(cellLeft, cellTop, dayWidth, DataGridView1.ColumnHeadersHeight)
            ' Header cells start at the title band's bottom (70), not at 80.
            cellTop = r.Bottom
            ' Walks columns from high to low index while x grows, so the name column lands
            ' rightmost, as in the right-to-left grid. ChartButtonColumn, the grid's last column, is
            ' never drawn.
            For col As Integer = Math.Min(pages(i).startCol + pages(i).columns - 1, DataGridView1.Columns.Count - 2) To pages(i).startCol Step -1
                If col = 0 Then
                    rect = New Rectangle(cellLeft, cellTop, nameWidth, DataGridView1.ColumnHeadersHeight)
                    e.Graphics.FillRectangle(SystemBrushes.ControlLight, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                    e.Graphics.DrawString(DataGridView1.Columns(col).HeaderCell.Value.ToString(), fnt, Brushes.Black, rect, fmt)
                    cellLeft += nameWidth
                Else
                    rect = New Rectangle(cellLeft, cellTop, dayWidth, DataGridView1.ColumnHeadersHeight)
                    e.Graphics.FillRectangle(SystemBrushes.ControlLight, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                    e.Graphics.DrawString(DataGridView1.Columns(col).HeaderCell.Value.ToString(), fnt, Brushes.Black, rect, fmt)
                    cellLeft += dayWidth
                End If
            Next
            ' Data rows begin directly under the header row.
            cellTop = r.Bottom + DataGridView1.ColumnHeadersHeight
            ' Draws the rows counted in BeginPrint: startRow through startRow + rows - 1.
            For y As Integer = pages(i).startRow To pages(i).startRow + pages(i).rows - 1
                cellLeft = 50
                For x As Integer = Math.Min(pages(i).startCol + pages(i).columns - 1, DataGridView1.Columns.Count - 2) To pages(i).startCol Step -1
                    If x = 0 Then
                        rect = New Rectangle(cellLeft, cellTop, nameWidth, DataGridView1.Rows(y).Height)
                        e.Graphics.DrawRectangle(Pens.Black, rect)
                        e.Graphics.DrawString(DataGridView1(x, y).Value.ToString(), fnt, Brushes.Black, rect, fmt)
                        cellLeft += nameWidth
                    Else
                        rect = New Rectangle(cellLeft, cellTop, dayWidth, DataGridView1.Rows(y).Height)
                        e.Graphics.DrawRectangle(Pens.Black, rect)
                        e.Graphics.DrawString(DataGridView1(x, y).Value.ToString(), fnt, Brushes.Black, rect, fmt)
                        cellLeft += dayWidth
                    End If
                Next
                cellTop += DataGridView1.Rows(y).Height
            Next
            ' Returning here makes each call draw only one page. Setting j tells the next call
            ' where to resume.
            If i <> pages.Count - 1 Then
                j = i + 1
                e.HasMorePages = True
                fnt.Dispose()
                fmt.Dispose()
                Return
            Else
                ' Resetting j lets a later preview or print start again from the first page.
                j = 0
            End If
        Next
        fnt.Dispose()
        fmt.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintPreviewDialog1.Dock = DockStyle.Fill
        PrintPreviewDialog1.ClientSize = New Size(800, 400)
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.ShowHelp = False
        PrintDialog1.UseEXDialog = True
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds pages before each print job. Columns are packed first, which fixes how many pages
    ''' cover the width. Rows are then packed into bands, and each band repeats that set of column
    ''' groups.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.OriginAtMargins = True
        PrintDocument1.DefaultPageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        pages = New Dictionary(Of Integer, pageDetails)
        ' Because the page is landscape, the printable height limits how many columns fit across
        ' and the printable width limits how many rows fit down. Room is taken off for margins and
        ' Label1.
        Dim pageHeight = CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Height) - 40
        Dim pageWidth = CInt(PrintDocument1.DefaultPageSettings.PrintableArea.Width) - 80 - Label1.Height
        Dim curPage = 0

        pages.Add(curPage, New pageDetails)
        Dim colsThisPage = 0
        Dim colWidths = DataGridView1.RowHeadersWidth
        For col As Integer = 0 To DataGridView1.Columns.Count - 1
            ' A column joins the current page only while the running width, which starts from
            ' RowHeadersWidth, stays strictly below pageHeight. Otherwise the page is closed and a
            ' new one starts at this column.
            If (colWidths + DataGridView1.Columns(col).Width) < pageHeight Then
                colWidths += DataGridView1.Columns(col).Width
                colsThisPage += 1
            Else
                pages(curPage) = New pageDetails With {
                    .columns = colsThisPage,
                    .rows = 0,
                    .startCol = pages(curPage).startCol
                }

                colWidths = DataGridView1.RowHeadersWidth + DataGridView1.Columns(col).Width
                colsThisPage = 1
                curPage += 1
                pages.Add(curPage, New pageDetails With
                            {
                                        .startCol = col
                            })

            End If

            ' Closes the last column group, which has not yet been given its column count.
            If col = DataGridView1.Columns.Count - 1 AndAlso pages(curPage).columns = 0 Then
                pages(curPage) = New pageDetails With {
                            .columns = colsThisPage,
                            .rows = 0,
                            .startCol = pages(curPage).startCol
                        }
            End If
        Next
        ' Keys are still 0 to n - 1 here, so this is the number of column groups across.
        maxPagesWide = pages.Keys.Max + 1

        curPage = 0
        Dim rowsThisPage = 0
        Dim rowHeights = DataGridView1.ColumnHeadersHeight
        For row As Integer = 0 To DataGridView1.Rows.Count - 1
            If (rowHeights + DataGridView1.Rows(row).Height) < pageWidth Then
                rowHeights += DataGridView1.Rows(row).Height
                rowsThisPage += 1
            Else
                ' When a row overflows, every page of the current band gets the same row count and
                ' the first page's startRow. Then a new band is added with the column layout
                ' copied from band 0, starting at this row.
                pages(curPage) = New pageDetails With {
                    .columns = pages(curPage).columns,
                    .rows = rowsThisPage,
                    .startCol = pages(curPage).startCol,
                    .startRow = pages(curPage).startRow
                }
                For pg As Integer = 1 To maxPagesWide - 1
                    pages(curPage + pg) = New pageDetails With {
                       .columns = pages(curPage + pg).columns,
                       .rows = rowsThisPage,
                       .startCol = pages(curPage + pg).startCol,
                       .startRow = pages(curPage).startRow
                   }
                Next
                curPage += maxPagesWide
                For pg As Integer = 0 To maxPagesWide - 1
                    pages.Add(curPage + pg, New pageDetails With {
                       .columns = pages(pg).columns,
                       .rows = 0,
                       .startCol = pages(pg).startCol,
                       .startRow = row
                   })
                Next
                rowHeights = DataGridView1.ColumnHeadersHeight + DataGridView1.Rows(row).Height
                rowsThisPage = 1
            End If

            ' After the last row, the last band's pages take the rows counted so far. If there are
            ' no rows, this never runs and pages print headers only.
            If row = DataGridView1.Rows.Count - 1 Then
                For pg As Integer = 0 To maxPagesWide - 1
                    If pages(curPage + pg).rows = 0 Then
                        pages(curPage + pg) = New pageDetails With {
                            .columns = pages(curPage + pg).columns,
                            .rows = rowsThisPage,
                            .startCol = pages(curPage + pg).startCol,
                            .startRow = pages(curPage + pg).startRow
                        }
                    End If
                Next
            End If
        Next
        ' Each band adds exactly maxPagesWide pages, so this division is the number of row bands.
        maxPagesTall = pages.Count \ maxPagesWide
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.Document.DefaultPageSettings.Color = False
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim senderGrid = DirectCast(sender, DataGridView)
        ' Only the button column reacts. RowIndex -1 is the header row and is ignored.
        If TypeOf senderGrid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso e.RowIndex >= 0 Then
            CurRow = e.RowIndex
            Chart.ShowDialog(Me)
        End If
    End Sub
End Class
