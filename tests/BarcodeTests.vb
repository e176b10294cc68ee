''' <summary>The barcode check-in of the main window.</summary>
Public Class BarcodeTests
    Inherits Desk

    <Fact>
    Public Sub TheBarcodeButtonArmsTheBox()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                ' The box is disabled and mIND filled first, so the assertions show that the click
                ' itself enables the box and clears the previous ID.
                window.BarCodeBox.Enabled = False
                window.mIND.Text = "1234567890123"
                Raise(window, "BarCodeBtn_Click")
                Assert.True(window.BarCodeBox.Enabled)
                Assert.Equal(Color.SpringGreen, window.BarCodeBox.BackColor)
                Assert.False(window.BarCodeSave.Enabled)
                Assert.Equal("", window.mIND.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingALookedUpStudentCountsStoresPrintsAndRearms()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                Raise(window, "BarCodeBtn_Click")
                ' The fields as the lookup fills them.
                window.mIND.Text = "1100100100100"
                window.xID.Text = "1100100100100"
                window.TPrefix.Text = "เด็กชาย"
                window.TFirstName.Text = "เรียนดี"
                window.TLastName.Text = "มีสุข"
                window.TBirthday.Text = "01/02/2555"
                window.lblClassRoom.Text = "4/2"
                ' These options decide what the save does; with copy off, exactly one print job is
                ' expected below.
                window.CheckSaveData.Checked = True
                window.PrintQueue.Checked = True
                window.PrintText.Checked = True
                window.PrintCopy.Checked = False
                Raise(window, "BarCodeSave_Click")
                ' The first save into this test's fresh data folder gets queue number 0001, and
                ' the slip shows it as Q0001.
                Assert.Equal("0001", window.lblCounter.Text)
                Assert.True(window.BarCodeBox.Enabled)
                Assert.False(window.BarCodeSave.Enabled)
                Assert.Equal("คนต่อไป:อ่านบัตรบาร์โคดหรือพิมพ์รหัสแล้วกด Enter", window.LabelStatus.Text)
            End Sub)
        ' This runs after AtTheDesk has returned and the UI thread has ended; Single fails unless
        ' personal holds exactly one row after one save.
        Dim row = Query("SELECT * FROM personal").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"0001", "1100100100100", "เรียนดี", "มีสุข", "01/02/2555"}, {row("Queue"), row("PIN"), row("FirstName"), row("LastName"), row("BIRTHDAY")})
        ' The test sets no photo, yet the stored Photograph must still be a byte array.
        Assert.IsType(Of Byte())(row("Photograph"))
        Dim slip = PrintedText(PrintedJobs().Single())
        Assert.Contains("Q0001", slip)
        ' The prefix and first name are joined with no space, and two spaces come before the last
        ' name.
        Assert.Contains("เด็กชายเรียนดี  มีสุข", slip)
    End Sub

    <Fact>
    Public Sub LeavingTheBoxKeepsItArmedOnlyWithCheckLock()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                Raise(window, "BarCodeBtn_Click")
                ' With CheckLock on, leaving the box clears it and keeps it armed with a warning;
                ' with CheckLock off, the box is disabled and turns HotPink.
                window.BarCodeBox.Text = "123"
                window.CheckLock.Checked = True
                Raise(window, "BarCodeBox_LostFocus")
                Assert.Equal("", window.BarCodeBox.Text)
                Assert.True(window.BarCodeBox.Enabled)
                Assert.Equal("คำเตือน:ยิงบัตรบาร์โคดหรือพิมพ์รหัสแล้วกด Enter", window.LabelStatus.Text)
                window.CheckLock.Checked = False
                Raise(window, "BarCodeBox_LostFocus")
                Assert.False(window.BarCodeBox.Enabled)
                Assert.Equal(Color.HotPink, window.BarCodeBox.BackColor)
                ' A found student: the save button, enabled, takes the focus.
                window.CheckLock.Checked = True
                window.BarCodeSave.Enabled = True
                Raise(window, "BarCodeBox_LostFocus")
                ' The save button keeps its enabled state here rather than being reset by the
                ' handler.
                Assert.True(window.BarCodeSave.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheLookupStopsAtTheLicence()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                Raise(window, "BarCodeBtn_Click")
                window.BarCodeBox.Text = "12345"
                ' Member calls the handler through reflection, so the handler's
                ' FileNotFoundException arrives wrapped in TargetInvocationException. Raise can't
                ' be used here because the handler needs an Enter KeyEventArgs.
                Dim enter = Assert.Throws(Of Reflection.TargetInvocationException)(
                    Sub() Member(window, "BarCodeBox_KeyDown", window, New KeyEventArgs(Keys.Enter)))
                Assert.IsType(Of FileNotFoundException)(enter.InnerException)
                Assert.Contains("SchoolLicense.txt", enter.InnerException.Message)
                ' The lookup stops at the missing licence before it enables saving.
                Assert.False(window.BarCodeSave.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewDataReordersTextLongerThanItsWidth()
        ' The window is built without CheckTime_Load, so NewData runs without the licence check.
        Dim window As New CheckTime()
        ' Only the results are pinned: abcdef with width 4 gives fbaced, while text that fits the
        ' width, including empty text, comes back unchanged.
        Assert.Equal({"fbaced", "abcd", ""}, {window.NewData("abcdef", 4), window.NewData("abcd", 4), window.NewData("", 5)})
    End Sub
End Class
