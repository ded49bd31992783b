Imports System.Globalization
Imports System.Reflection
Imports Biorhythm_Group
Imports Biorhythm_Group.My

''' <summary>
''' Checks the table, error messages, removal and chart by driving the forms through FormTest's
''' helpers. Cell rebuilds the expected text of one grid cell from Resl.CalculatePercent for the
''' three periods, and Names reads the name column, so each assertion compares the grid against the
''' same calculation the program uses. The chart test instead samples pixels of a painted bitmap at
''' the points Chart_Paint computes.
''' </summary>
Public Class JobTests
    Inherits FormTest

    Private Shared ReadOnly Periods As Integer() = {23, 28, 33}

    ''' <summary>
    ''' For a person days old, offset picks the day column: 0 is today, 6 the last day.
    ''' </summary>
    Private Shared Function Cell(resl As Resl, days As Integer, offset As Integer) As String
        Return String.Join(" - ", Periods.Select(
            Function(period)
                ' Math.Round rounds halves to even by default, so 12.5 gives 12.
                Dim value = CInt(Math.Round(resl.CalculatePercent(days + offset, period)))
                ' A rounded 57.1 gives "˄57%", -85.7 gives "˅86%", and 0 gets no arrow.
                Return If(value = 0, "", If(value > 0, "˄", "˅")) & Math.Abs(value) & "%"
            End Function))
    End Function

    Private Shared Function Names(resl As Resl) As IEnumerable(Of Object)
        Return resl.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(row) row.Cells(0).Value)
    End Function

    <Fact>
    Public Sub TableShowsEachPersonsPercentagesForTheWeek()
        AddPerson("Ali", 9000)
        AddPerson("Sara", 12345)
        Dim resl = OpenResl()

        Dim pc As New PersianCalendar
        Assert.Equal(2, resl.DataGridView1.Rows.Count)
        For i = 0 To 6
            Dim day = Now.AddDays(i)
            ' Headers carry month and day without leading zeros, unlike the padded dates AddPerson
            ' types.
            Assert.Equal($"{pc.GetYear(day)}/{pc.GetMonth(day)}/{pc.GetDayOfMonth(day)}", resl.DataGridView1.Columns(i + 1).HeaderCell.Value)
        Next
        For Each person In {("Ali", 9000, 0), ("Sara", 12345, 1)}
            Assert.Equal(person.Item1, resl.DataGridView1(0, person.Item3).Value)
            For i = 0 To 6
                Assert.Equal(Cell(resl, person.Item2, i), resl.DataGridView1(i + 1, person.Item3).Value)
            Next
        Next

        ' Reopening rebuilds the same default Resl from the whole list, so the earlier reference
        ' sees all three rows in list order.
        AddPerson("Reza", 5000)
        OpenResl()
        Assert.Equal({"Ali", "Sara", "Reza"}, Names(resl))
        ' Column 7, row 2 is Reza's last day.
        Assert.Equal(Cell(resl, 5000, 6), resl.DataGridView1(7, 2).Value)
    End Sub

    <Theory>
    <InlineData("1299/05/12")>
    <InlineData("1400/07/31")>
    <InlineData("")>
    Public Sub DateOutOfRangeStopsTheTable(birthDate As String)
        AddPerson("Ali", 9000)
        ' Reading stops at the first bad date: Sara, after it, never gets a row, and only one
        ' message appears.
        AddPerson("Old", birthDate)
        AddPerson("Sara", 12345)
        Dim resl = OpenResl()

        Assert.Equal({"Date is out of range!"}, Messages)
        Assert.Equal({"Ali"}, Names(resl))
    End Sub

    <Fact>
    Public Sub ItemWithoutDateIsReportedAndSkipped()
        ' Added directly, with no parenthesised date, so it is reported but the next person is
        ' still read.
        MyProject.Forms.Form1.CheckedListBox1.Items.Add("Ali 1360/05/12")
        AddPerson("Sara", 12345)
        Dim resl = OpenResl()

        Assert.Equal({"!نرم‌افزار به دليل نادرستي اطلاعات قادر به محاسبه نيست"}, Messages)
        Assert.Equal({"Sara"}, Names(resl))
    End Sub

    <Fact>
    Public Sub CalculatePercentFollowsItsTriangleWave()
        Dim resl = MyProject.Forms.Resl
        ' The last argument is the number of decimal places compared.
        Assert.Equal(57.1, resl.CalculatePercent(10, 28), 1)
        Assert.Equal(0, resl.CalculatePercent(0, 23))
        Assert.Equal(0, resl.CalculatePercent(-5, 23))
        Assert.Equal(-85.7, resl.CalculatePercent(20, 28), 1)
    End Sub

    <Fact>
    Public Sub RemoveTakesOutTheCheckedPeople()
        AddPerson("Ali", 9000)
        AddPerson("Sara", 12345)
        AddPerson("Reza", 5000)
        Dim list = MyProject.Forms.Form1.CheckedListBox1
        ' Kept before removal, since Button2 removes checked indices from the highest down.
        Dim sara = list.Items(1)
        list.SetItemChecked(0, True)
        list.SetItemChecked(2, True)
        MyProject.Forms.Form1.Button2.PerformClick()

        Assert.Equal({sara}, list.Items.Cast(Of Object))
    End Sub

    <Fact>
    Public Sub ChartDrawsTheClickedPersonsCycles()
        AddPerson("Ali", 9000)
        AddPerson("Sara", 12345)
        Dim chart = MyProject.Forms.Chart
        Dim picture As Bitmap = Nothing
        Dim resl = OpenResl(
            Sub(shown)
                ' Column 8 is the chart column and row 1 is Sara's, reached through DataGridView's
                ' protected click handler.
                WhileShown(chart,
                    Sub() GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(shown.DataGridView1, {New DataGridViewCellEventArgs(8, 1)}),
                    Sub()
                        picture = New Bitmap(chart.ClientSize.Width, chart.ClientSize.Height)
                        Using g = Graphics.FromImage(picture)
                            GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, {New PaintEventArgs(g, chart.ClientRectangle)})
                        End Using
                    End Sub)
            End Sub)

        Assert.Equal("Sara", chart.Text)
        Dim area As New Rectangle(50, 40, picture.Width - 100, picture.Height - 80)
        Dim colors = {Color.Red, Color.Green, Color.Blue}
        For c = 0 To 2
            For i = 0 To 6
                ' Same y as Chart_Paint; markers are drawn last, so each point's centre pixel has
                ' its cycle's colour.
                Dim y = area.Top + CInt((100 - resl.CalculatePercent(12345 + i, Periods(c))) * area.Height / 200)
                Assert.Equal(colors(c).ToArgb(), picture.GetPixel(area.Left + i * area.Width \ 6, y).ToArgb())
            Next
        Next
    End Sub
End Class
