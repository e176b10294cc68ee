Imports System.Data

''' <summary>The data table (Form2) and the nurse-room log (NurseForm3).</summary>
Public Class TableWindowsTests
    Inherits Desk

    Private Shared Function BuddhistDate(day As Date) As String
        ' Renders a date as dd/MM/ followed by the Gregorian year plus 543, the form the OnDate
        ' column holds.
        Return day.ToString("dd/MM/") & (day.Year + 543)
    End Function

    Private Shared ReadOnly Today As String = BuddhistDate(Now)
    Private Shared ReadOnly TwoWeeksAgo As String = BuddhistDate(Now.AddDays(-14))
    Private Shared ReadOnly LastMonth As String = BuddhistDate(Now.AddMonths(-1))

    ''' <summary>Twelve visits over three days and two cases; pCounter 1 to 12.</summary>
    Private Sub AddTwelveVisits()
        For i As Integer = 1 To 12
            ' (i − 1) \ 4 spreads the visits over the three days. Visits 1–4 fall last month, 5–8
            ' two weeks ago and 9–12 today. Even visits are EXIT and odd ones ENTER, and every
            ' third visit has the other comment. For example, visit 6 is two weeks ago, EXIT,
            ' "ปวดหัว".
            AddVisit({LastMonth, TwoWeeksAgo, Today}((i - 1) \ 4), If(i Mod 2 = 0, "EXIT", "ENTER"), If(i Mod 3 = 0, "ปวดหัว", "ป่วย"), "คน" & i)
        Next
    End Sub

    Private Function Counters() As Long()
        Return Query("SELECT pCounter FROM personal ORDER BY pCounter").Rows.Cast(Of DataRow).Select(Function(r) CLng(r(0))).ToArray()
    End Function

    Private Function ExportedFile(extension As String) As String
        ' Strips both message prefixes and takes the first path with the wanted extension, failing
        ' the test if there is none. RemoveAfterTest marks the file for cleanup.
        Dim exported As String = Messages.Select(Function(m) m.Replace("Export File To ", "").Replace("File Export Successfully!" & vbCrLf, "")).First(Function(m) m.EndsWith(extension))
        RemoveAfterTest(exported)
        Return exported
    End Function

    <Fact>
    Public Sub TheTableButtonShowsEveryRecordAndTheSliderRefreshes()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Raise(New CheckTime(), "CmdTable1_Click")
                Dim table = Application.OpenForms.OfType(Of Form2).Single()
                ' The table lists every record, newest first, which is why the added คน13 appears
                ' at row 0 after the timer tick.
                Assert.Equal(12, table.DataGridView1.Rows.Count)
                Assert.Equal(25, table.DataGridView1.Rows(0).Height)
                Assert.Equal("Personal Data From " & DataFolder & "\NIDData.accdb   12 Records", table.Label1.Text)
                AddVisit(Today, "ENTER", "ป่วย", "คน13")
                ' Slider value 5 gives a 5000 ms refresh. The tick is raised by hand to reload the
                ' grid.
                MoveSlider(table, table.TimerScroll, 5)
                Assert.True(table.TimerForShow.Enabled)
                Assert.Equal(5000, table.TimerForShow.Interval)
                Raise(table, "TimerForShow_Tick")
                Assert.Equal(13, table.DataGridView1.Rows.Count)
                Assert.Equal("คน13", table.DataGridView1.Rows(0).Cells("FirstName").Value)
                table.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCounterRangeAndNothingWhenReversed()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                ' The range 5 to 3 deletes nothing. The range 3 to 5 deletes counters 3, 4 and 5
                ' inclusive, so 1, 2 and 6–12 remain.
                For Each range As String() In {New String() {"5", "3"}, New String() {"3", "5"}}
                    Dim table As New Form2()
                    Raise(table, "Form2_Load")
                    table.TextBox1.Text = range(0)
                    table.TextBox2.Text = range(1)
                    Raise(table, "Button1_Click")
                Next
            End Sub)
        Assert.Equal({1L, 2L, 6L, 7L, 8L, 9L, 10L, 11L, 12L}, Counters())
    End Sub

    <Fact>
    Public Sub DeleteAllRemovesEveryRecordOnlyAfterYes()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Dim table As New Form2()
                Raise(table, "Form2_Load")
                ' The delete-all confirmation is declined first, which must keep all 12 rows.
                Answer = DialogResult.No
                Raise(table, "Button2_Click")
                Assert.Equal(12, Counters().Length)
                Answer = DialogResult.Yes
                Raise(table, "Button2_Click")
            End Sub)
        Assert.Empty(Counters())
    End Sub

    <Fact>
    Public Sub TheTableExportsItsGridAsXml()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Dim table As New Form2()
                Raise(table, "Form2_Load")
                Raise(table, "BtnExport_Click")
            End Sub)
        Dim exported As New DataSet()
        exported.ReadXml(ExportedFile(".XML"))
        ' The export name ends in eight digits, a dash, six digits and ".XML". The XML holds every
        ' row, newest first.
        Assert.Matches("\d{8}-\d{6}\.XML$", ExportedFile(".XML"))
        Assert.Equal(12, exported.Tables(0).Rows.Count)
        Assert.Equal("คน12", exported.Tables(0).Rows(0)("FirstName"))
    End Sub

    <Fact>
    Public Sub TheNurseLogOpensWithPhotosAndItsLists()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Raise(New CheckTime(), "CmdTable2_Click")
                Dim log = Application.OpenForms.OfType(Of NurseForm3).Single()
                ' The log opens with 10 rows, newest first, across all days, although the date box
                ' shows today. Column 8 holds the 60×75 photos.
                Assert.Equal(10, log.DataGridView1.Rows.Count)
                Assert.Equal("คน12", log.DataGridView1.Rows(0).Cells(2).Value)
                Assert.IsType(Of DataGridViewImageColumn)(log.DataGridView1.Columns(8))
                Assert.Equal(New Size(60, 75), DirectCast(log.DataGridView1.Rows(0).Cells(8).FormattedValue, Image).Size)
                ' Date choices are "All" followed by each distinct date, newest first. Comments
                ' are sorted here, so their order in the box is not checked.
                Assert.Equal({"All", Today, TwoWeeksAgo, LastMonth}, log.CbOndate.Items.Cast(Of String))
                Assert.Equal(Today, log.CbOndate.Text)
                Assert.Equal({"All", "ENTER", "EXIT"}, log.CBCommand.Items.Cast(Of String))
                Assert.Equal({"All", "ปวดหัว", "ป่วย"}, log.CBComment.Items.Cast(Of String).OrderBy(Function(c) c, StringComparer.Ordinal))
                log.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadShowsTheMatchingRowsNumberedFromOne()
        AddTwelveVisits()
        AddVisit(Today, "ENTER", "", "คน13")
        AtTheDesk(
            Sub()
                Dim log As New NurseForm3()
                Raise(log, "NurseForm3_Load")
                ' Sets the three filters and the row limit, reads, and returns each row's number
                ' joined to its name.
                Dim read = Function(onDate As String, command As String, comment As String, rows As Integer)
                               log.CbOndate.Text = onDate
                               log.CBCommand.Text = command
                               log.CBComment.Text = comment
                               log.NumbRecord.Value = rows
                               Raise(log, "ButtonRead_Click")
                               Return log.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString() & r.Cells(2).Value.ToString()).ToArray()
                           End Function
                ' Visits 5–8 fall two weeks ago and are numbered from 1, newest first. EXIT keeps
                ' the even visits 8 and 6, and adding "ปวดหัว" keeps only 6.
                Assert.Equal({"1คน8", "2คน7", "3คน6", "4คน5"}, read(TwoWeeksAgo, "All", "All", 10))
                Assert.Equal({"1คน8", "2คน6"}, read(TwoWeeksAgo, "EXIT", "All", 10))
                Assert.Equal({"1คน6"}, read(TwoWeeksAgo, "EXIT", "ปวดหัว", 10))
                ' A limit of 0 means no limit: all 13 rows, including the one with an empty
                ' comment. A limit of 3 returns three rows.
                Assert.Equal(13, read("All", "All", "All", 0).Length)
                Assert.Equal(3, read("All", "All", "All", 3).Length)
                Assert.IsType(Of DataGridViewImageColumn)(log.DataGridView1.Columns(8))
                Assert.True(log.ButtonPrint.Enabled)
                MoveSlider(log, log.TimerScroll, 7)
                Assert.True(log.TimerForShow.Enabled)
                Assert.Equal(7000, log.TimerForShow.Interval)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheNurseLogExportsXmlAndAWorkbookWithItsHeader()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Dim log As New NurseForm3()
                Raise(log, "NurseForm3_Load")
                log.CbOndate.Text = Today
                log.CBCommand.Text = "ENTER"
                ' The workbook is tab-separated with a header line. It holds only today's ENTER
                ' visits, 11 then 9, so it has three lines. The XML export carries the 10 rows
                ' shown at load, with the "ภาพ" photo column.
                Raise(log, "BtnExport_Click")
            End Sub)
        Dim lines = File.ReadAllLines(ExportedFile(".XLS"))
        Assert.Equal({"pCounter", "Prefix", "FirstName", "LastName", "OnDate", "OnTime", "Command", "Comment"}, lines(0).Split(CChar(vbTab)))
        Assert.Equal({"11", "นาย", "คน11", "ใจดี", Today, "08:00:00", "ENTER", "ป่วย"}, lines(1).Split(CChar(vbTab)))
        Assert.Equal(3, lines.Length)
        Dim exported As New DataSet()
        exported.ReadXml(ExportedFile(".XML"))
        Assert.Equal(10, exported.Tables(0).Rows.Count)
        Assert.True(exported.Tables(0).Columns.Contains("ภาพ"))
    End Sub

    <Fact>
    Public Sub AWorkbookIsReplacedOnlyAfterYes()
        Dim workbook As String = Path.Combine(DataFolder, "visits.XLS")
        File.WriteAllText(workbook, "old")
        Dim visits As New DataTable()
        visits.Columns.Add("FirstName")
        visits.Rows.Add("คน1")
        AtTheDesk(
            Sub()
                Dim log As New NurseForm3()
                ' With CheckBox1 cleared, the header line is written empty. Declining the
                ' overwrite leaves the old file untouched.
                log.CheckBox1.Checked = False
                Answer = DialogResult.No
                Member(log, "ExportToExcel", visits, workbook)
                Assert.Equal("old", File.ReadAllText(workbook))
                Answer = DialogResult.Yes
                Member(log, "ExportToExcel", visits, workbook)
            End Sub)
        Assert.Equal({"", "คน1"}, File.ReadAllLines(workbook))
    End Sub

    <Fact>
    Public Sub PrintSendsTenRowsAPage()
        AddTwelveVisits()
        AtTheDesk(
            Sub()
                Dim log As New NurseForm3()
                Raise(log, "NurseForm3_Load")
                log.CbOndate.Text = "All"
                ' All dates and no limit print 12 rows, ten per page. Row 1 is คน12 and row 10 is
                ' คน3 on page one, and row 12, คน1, is on page two.
                log.NumbRecord.Value = 0
                Raise(log, "ButtonPrint_Click")
            End Sub)
        Dim pages = PrintedJobs().Select(Function(job) PrintedText(job)).ToArray()
        Assert.Equal(2, pages.Length)
        Assert.Contains("ระเบียนข้อมูลประจำวันที่ All", pages(0))
        Assert.Contains("10  นายคน3 ใจดี", pages(0))
        Assert.Contains("1  นายคน12 ใจดี", pages(0))
        Assert.Contains("12  นายคน1 ใจดี", pages(1))
        ' No row from the first page is printed again on the second.
        Assert.DoesNotContain("คน3 ", pages(1))
    End Sub
End Class
