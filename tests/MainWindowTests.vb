''' <summary>The main window (CheckTime): start, the card reader, the queue, the buttons, exit.</summary>
Public Class MainWindowTests
    Inherits Desk

    ''' <summary>
    ''' Dates are written as the window and database write them: day and month, then the Gregorian
    ''' year plus 543 (the Buddhist era year). This lets expected values be compared directly with
    ''' LblDate and the OnDate column.
    ''' </summary>
    Private Shared ReadOnly Today As String = Now.ToString("dd/MM/") & (Now.Year + 543)

    ''' <summary>A loaded main window that shows and saves what it reads, and prints nothing.</summary>
    Private Function LoadSavingWindow() As CheckTime
        Dim window = LoadMainWindow()
        ' These options are forced on whatever status.txt held at load, and PrintQueue is cleared
        ' so a read never reaches the printer.
        window.PhotoDisplay.Checked = True
        window.CheckSaveData.Checked = True
        window.PrintQueue.Checked = False
        Return window
    End Function

    <Fact>
    Public Sub TheApplicationOpensCheckTime()
        Dim application As New NID_Card_Jallemex_Information_Module.My.MyApplication()
        ' After OnCreateMainForm runs, the application's non-public MainForm property is read by
        ' reflection to see which form it chose.
        Member(application, "OnCreateMainForm")
        Assert.IsType(Of CheckTime)(application.GetType().GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(application))
    End Sub

    <Fact>
    Public Sub StartReadsItsFilesTheQueueAndStopsAtTheLicence()
        ' Three seeded rows: a today row in queue Q, a Q row on another date, and a today row in
        ' queue A. The window starts on Q, so only the first row counts: counter 0004 and next
        ' number 0005. The 0009 and 0008 rows are ignored.
        Query("INSERT INTO personal (Queue, OnDate, NID) VALUES ('0004', '" & Today & "', 'Q'), ('0009', '01/01/2500', 'Q'), ('0008', '" & Today & "', 'A')")
        WriteProgramFile("ScreenMessage.txt", String.Join(vbCrLf, Enumerable.Range(0, 19).Select(Function(i) "line" & i)))
        WriteProgramFile("status.txt", "1011001")
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' With no licence file, exactly one message is shown: the licence-check failure
                ' naming SchoolLicense.txt in the program folder.
                Assert.Equal({"ตรวจสอบลิขสิทธิ์การใช้งานล้มเหลว" & vbCrLf & ProgramFolder & "\SchoolLicense.txt"}, Messages)
                Assert.Equal("line0", window.LabelTitle.Text)
                Assert.Equal("line17", window.Cmd9.Text)
                Assert.Equal("line18", window.lbl9.Text)
                Assert.Equal(Today, window.LblDate.Text)
                Assert.Equal("0004", window.lblCounter.Text)
                Assert.Equal("0005", window.lblreader.Text)
                Assert.Equal("RDNID Stand-in Reader", window.mCbxReaderList.Text)
                Assert.Equal({True, False, True, True, False, False, True},
                             {window.PhotoDisplay.Checked, window.ShowXXXX.Checked, window.CheckSaveData.Checked, window.PrintQueue.Checked, window.PrintCopy.Checked, window.PrintGraphic.Checked, window.PrintText.Checked})

                ' A two-line file fills only the title and Cmd1. lbl1 is left empty, which shows
                ' that a short file is accepted.
                WriteProgramFile("ScreenMessage.txt", "title" & vbCrLf & "caption")
                window = LoadMainWindow()
                Assert.Equal({"title", "caption", ""}, {window.LabelTitle.Text, window.Cmd1.Text, window.lbl1.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub PreparingTheReaderListsItAndShowsTheLibraryInfo()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' The list is emptied first, so the single item afterwards must come from
                ' getReadCard_Click, which also selects it and fills both info labels.
                window.mCbxReaderList.Items.Clear()
                window.getReadCard_Click(window, EventArgs.Empty)
                Assert.Equal({"RDNID Stand-in Reader"}, window.mCbxReaderList.Items.Cast(Of String))
                Assert.Equal(0, window.mCbxReaderList.SelectedIndex)
                Assert.Equal("DLL info : RDNIDLib stand-in 1.0", window.DLLInfo.Text)
                Assert.Equal("DLX info : RDNIDLib.DLX stand-in (0)", window.DLXInfo.Text)
                Assert.Equal("NID Check", window.LabelStatus.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnUnreadableDlxShowsItsError()
        Dim dlx As String = Path.Combine(ProgramFolder, "RDNIDLib.DLX")
        ' The DLX file is renamed away so that getReadCard_Click fails on it. The Finally block
        ' restores it for every later test.
        File.Move(dlx, dlx & ".away")
        Try
            AtTheDesk(
                Sub()
                    ' A window that was never loaded is enough; the error is reported through
                    ' LabelStatus, not a message box.
                    Dim window As New CheckTime()
                    window.getReadCard_Click(window, EventArgs.Empty)
                    Assert.Equal("NID Error:DLX file error", window.LabelStatus.Text)
                End Sub)
        Finally
            File.Move(dlx & ".away", dlx)
        End Try
    End Sub

    <Fact>
    Public Sub ReadingACardShowsSavesCountsAndMasksIt()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadSavingWindow()
                Raise(window, "readCard_Click_Click")
                Assert.Equal("1234567890123", window.SNID.Text)
                ' The on-screen ID hides the last four digits: 1234567890123 becomes
                ' 123456789XXXX.
                Assert.Equal("123456789XXXX", window.mIND.Text)
                Assert.Equal({"นาย", "สมชาย", "ใจดี", "Mr.", "Somchai", "Jaidee", "ชาย"},
                             {window.TPrefix.Text, window.TFirstName.Text, window.TLastName.Text, window.EPrefix.Text, window.EFirstName.Text, window.ELastName.Text, window.TSex.Text})
                Assert.Equal({"15/01/25XX", "01/03/2560", "28/02/2569"}, {window.TBirthday.Text, window.iDate.Text, window.xDate.Text})
                Assert.Equal({"99/1", "5", "วัด", "สุขใจ", "พหลโยธิน", "ในเมือง", "เมือง", "เชียงใหม่"},
                             {window.THOME_NO.Text, window.TMoo.Text, window.TTrok.Text, window.TSoi.Text, window.TStreet.Text, window.TTumbol.Text, window.TAmphur.Text, window.TProvince.Text})
                ' The card photo is saved under DataFolder as "<ID>.jpg", byte for byte equal to
                ' the test photo. The on-screen copy is 60×75.
                Assert.Equal(File.ReadAllBytes(Path.Combine(ProgramFolder, "testdata", "photo.jpg")), File.ReadAllBytes(Path.Combine(DataFolder, "1234567890123.jpg")))
                Assert.Equal(New Size(60, 75), window.SPhoto1.Image.Size)
                Assert.Equal("0001", window.lblCounter.Text)

                Raise(window, "readCard_Click_Click")
                Assert.Equal("0002", window.lblCounter.Text)
            End Sub)
        Dim rows = Query("SELECT * FROM personal ORDER BY pCounter")
        Assert.Equal(2, rows.Rows.Count)
        Dim row = rows.Rows(0)
        ' The NID column holds the queue letter, and NID_CardNO joins that letter to the queue
        ' number, as in Q0001.
        Assert.Equal({"0001", Today, "1234567890123", "สมชาย", "ใจดี", "15/01/2540", "Q", "Q0001"},
                     {row("Queue"), row("OnDate"), row("PIN"), row("FirstName"), row("LastName"), row("BIRTHDAY"), row("NID"), row("NID_CardNO")})
        Assert.Matches("^[0-9A-F]+$", row("CheckCode"))
        ' TimeStamps uses year/month/day with the Buddhist year and a 24-hour style time.
        Assert.Matches("^" & (Now.Year + 543) & "/\d\d/\d\d \d\d:\d\d:\d\d$", row("TimeStamps"))
        Using stored As New MemoryStream(DirectCast(row("Photograph"), Byte()))
            Assert.Equal(New Size(60, 75), Image.FromStream(stored).Size)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedReadUsesNoQueueNumber()
        AtTheDesk(
            Sub()
                Dim window = LoadSavingWindow()
                ' With no card inserted, the read fails with "NID Error" and leaves the ID blank.
                Raise(window, "readCard_Click_Click")
                Assert.Equal("NID Error", window.LabelStatus.Text)
                Assert.Equal("", window.SNID.Text)

                ' Only the first line of the card file is inserted. It is enough to show the ID,
                ' but the read still fails.
                InsertCard(File.ReadAllLines(Path.Combine(ProgramFolder, "testdata", "card.txt"))(0))
                Raise(window, "readCard_Click_Click")
                Assert.Equal("NID Error", window.LabelStatus.Text)
                Assert.Equal("1234567890123", window.SNID.Text)

                InsertCard()
                ' A full card with no reader selected also fails.
                window.mCbxReaderList.SelectedIndex = -1
                Raise(window, "readCard_Click_Click")
                Assert.Equal("NID Error", window.LabelStatus.Text)
                Assert.Equal("0000", window.lblCounter.Text)
            End Sub)
        Assert.Equal(0, Query("SELECT * FROM personal").Rows.Count)
    End Sub

    <Fact>
    Public Sub CutpreDropsEachAddressPrefix()
        Dim window As New CheckTime()
        ' Each known prefix is dropped together with the space after it ("ซอย 5" becomes "5").
        ' Spaces inside the rest are kept. A word that only begins like a prefix ("หมู่บ้าน…") and
        ' the short strings "", "ab" and "abc" come back unchanged.
        Assert.Equal({"บางรัก", "5", "พระราม 4", "สีลม", "บางรัก", "วัด", "เมือง", "7", "เชียงใหม่", "หมู่บ้านสุขใจ", "", "ab", "abc"},
                     {"เขตบางรัก", "ซอย 5", "ถนนพระราม 4", "ตำบลสีลม", "แขวงบางรัก", "ตรอกวัด", "อำเภอเมือง", "หมู่ที่ 7", "จังหวัดเชียงใหม่", "หมู่บ้านสุขใจ", "", "ab", "abc"}.Select(Function(part) window.cutpre(part)))
    End Sub

    <Fact>
    Public Sub EnterSetsTheCommandAndReadsTheCard()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadSavingWindow()
                ' CmdIN sets the command, colours lblComment and then reads and saves. The row
                ' stores "ENTER" as Command and the button's designer caption as Comment.
                Raise(window, "CmdIN_Click")
                Assert.Equal("ENTER", window.EComment.Text)
                Assert.Equal(window.CmdIN.BackColor, window.lblComment.BackColor)
            End Sub)
        Dim row = Query("SELECT Command, Comment FROM personal").Rows(0)
        Assert.Equal("ENTER", row("Command"))
        Assert.Equal(New CheckTime().CmdIN.Text, row("Comment"))
    End Sub

    <Fact>
    Public Sub AnActivityButtonSetsTheCommentWithoutReading()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' Cmd3 copies its caption, label and colour into the comment fields but does not
                ' read. The inserted card leaves SNID empty.
                Raise(window, "Cmd3_Click")
                Assert.Equal(window.Cmd3.Text, window.TComment.Text)
                Assert.Equal(window.lbl3.Text, window.EComment.Text)
                Assert.Equal(window.Cmd3.BackColor, window.EComment.BackColor)
                Assert.Equal("", window.SNID.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ADirectorButtonStopsAutoReadSetsTheCaseAndClears()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' A read first fills the screen and the timer is switched on, so the test can see
                ' CmdDirector2 clear the fields and stop auto-reading.
                Raise(window, "readCard_Click_Click")
                window.TimeOfRead.Enabled = True
                Raise(window, "CmdDirector2_Click")
                Assert.Equal("6", window.lblCase.Text)
                Assert.False(window.TimeOfRead.Enabled)
                Assert.Equal({"", ""}, {window.mIND.Text, window.TFirstName.Text})
                Assert.Equal(window.CmdDirector2.BackColor, window.lblButton.BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheQueueLetterCyclesAndReloadsItsCount()
        Query("INSERT INTO personal (Queue, OnDate, NID) VALUES ('0007', '" & Today & "', 'A')")
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' One click moves the queue from Q to A and reloads today's A numbers: 0007 in
                ' use, 0008 next.
                Raise(window, "Queue_Click")
                Assert.Equal("A", window.Queue.Text)
                Assert.Equal("0007", window.lblCounter.Text)
                Assert.Equal("0008", window.lblreader.Text)
                Dim letters As New List(Of String)
                ' Six more clicks run B to F and wrap back to Q. Q has no rows today, so the
                ' counter reads 0000.
                For i As Integer = 1 To 6
                    Raise(window, "Queue_Click")
                    letters.Add(window.Queue.Text)
                Next
                Assert.Equal({"B", "C", "D", "E", "F", "Q"}, letters)
                Assert.Equal("0000", window.lblCounter.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSliderSetsAutoReadAndStopAutoTurnsItOff()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' Slider value 5 starts auto-read at 5 × 1000 = 5000 ms and labels it Loop5s.
                MoveSlider(window, window.TimerScroll, 5)
                Assert.True(window.TimeOfRead.Enabled)
                Assert.Equal(5000, window.TimeOfRead.Interval)
                Assert.Equal("Loop5s", window.Label5Loop.Text)
                ' StopAuto turns the timer off and returns the slider to 0. Clicking the photo
                ' afterwards does not restart it.
                Raise(window, "StopAuto_Click")
                Assert.False(window.TimeOfRead.Enabled)
                Assert.Equal(0, window.TimerScroll.Value)
                Raise(window, "SPhoto1_Click")
                Assert.False(window.TimeOfRead.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheBannerReadsOnlyWhileItAsksForACard()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                Raise(window, "lblButton_Click")
                Assert.Equal("", window.SNID.Text)
                window.lblButton.Text = "เสียบบัตร"
                Raise(window, "lblButton_Click")
                Assert.Equal("1234567890123", window.SNID.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadPictShowsTheNewestStoredPhoto()
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadSavingWindow()
                Raise(window, "readCard_Click_Click")
                ' Clearing the screen after a saved read shows that ReadPict_Click refills the
                ' masked ID and the 60×75 photo from stored data.
                Member(window, "clearscreen")
                Raise(window, "ReadPict_Click")
                Assert.Equal("1234567890123", window.mIND.Text)
                Assert.Equal(New Size(60, 75), window.SPhoto1.Image.Size)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesTheOptionsAndClosesOnlyOnYes()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                Dim closed As Boolean = False
                AddHandler window.FormClosed, Sub() closed = True
                ' Reading Handle creates the window, so the Yes answer below has a real form to
                ' close.
                Assert.NotEqual(IntPtr.Zero, window.Handle)
                window.PhotoDisplay.Checked = True
                window.ShowXXXX.Checked = False
                window.PrintGraphic.Checked = True
                Answer = DialogResult.No
                Raise(window, "CmdExit_Click")
                Assert.Equal("Are you sure you want to EXIT ?", Messages.Last())
                Assert.Equal(If(window.CheckSaveData.Checked, "101", "100") & If(window.PrintQueue.Checked, "1", "0") & If(window.PrintCopy.Checked, "1", "0") & "10",
                             File.ReadAllText(Path.Combine(ProgramFolder, "status.txt")))
                Assert.False(closed)
                Answer = DialogResult.Yes
                Raise(window, "CmdExit_Click")
                Assert.True(closed)
            End Sub)
        ' status.txt is removed so that later tests load with default options.
        File.Delete(Path.Combine(ProgramFolder, "status.txt"))
    End Sub

    <Fact>
    Public Sub ClosingWaitsWhileACardIsRead()
        Dim window As New CheckTime()
        ' ReadingFg is set by reflection to 1. FormClosing must then cancel the close, since a
        ' read is in progress.
        window.GetType().GetField("ReadingFg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(window, 1)
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Member(window, "CheckTime_FormClosing", window, closing)
        Assert.True(closing.Cancel)
    End Sub

    <Fact>
    Public Sub TextAndGraphicSlipsExcludeEachOther()
        Dim window As New CheckTime()
        ' Checking either slip type clears the other, in both directions.
        window.PrintGraphic.Checked = True
        Assert.False(window.PrintText.Checked)
        window.PrintText.Checked = True
        Assert.False(window.PrintGraphic.Checked)
    End Sub

    <Fact>
    Public Sub TheClockTicksInTheBuddhistEra()
        Dim window As New CheckTime()
        Raise(window, "TimerOfTime_Tick")
        Raise(window, "TimeOfDay_Tick")
        Assert.Matches("^\d\d:\d\d:\d\d$", window.LblTimer.Text)
        Assert.Equal(Today, window.LblDate.Text)
        ' z2s pads to two digits and zero4 to four. A longer value such as 12345 is returned
        ' whole, not cut.
        Assert.Equal({"07", "10", "0007", "12345"}, {window.z2s(7), window.z2s(10), Member(window, "zero4", 7), Member(window, "zero4", 12345)})
    End Sub
End Class
