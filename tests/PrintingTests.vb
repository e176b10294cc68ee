''' <summary>The queue slips, text and graphic, on the stand-in receipt printer.</summary>
Public Class PrintingTests
    Inherits Desk

    ''' <summary>Reads the test card with these print options and returns the printed texts.</summary>
    Private Function ReadAndPrint(graphic As Boolean) As String()
        ' Saving is off, while queue and copy printing are on. Exactly one slip type is chosen, so
        ' each read yields two print jobs.
        InsertCard()
        AtTheDesk(
            Sub()
                Dim window = LoadMainWindow()
                window.schname.Text = "โรงเรียนทดสอบ"
                window.TComment.Text = "มาเรียน"
                window.CheckSaveData.Checked = False
                window.PrintQueue.Checked = True
                window.PrintCopy.Checked = True
                window.ShowXXXX.Checked = True
                window.PrintGraphic.Checked = graphic
                window.PrintText.Checked = Not graphic
                Raise(window, "readCard_Click_Click")
            End Sub)
        ' Only the first message may appear. Any later message fails the test.
        Assert.Empty(Messages.Skip(1))
        Return PrintedJobs().Select(Function(job) PrintedText(job)).ToArray()
    End Function

    <Fact>
    Public Sub TheTextSlipAndItsCopyPrint()
        Dim slips = ReadAndPrint(False)
        Assert.Equal(2, slips.Length)
        ' The text slip prints the full ID even with ShowXXXX on, and both copies carry the same
        ' fields.
        For Each expected As String In {"Q0001", "โรงเรียนทดสอบ", "นายสมชาย  ใจดี", "1234567890123", "มาเรียน", Now.ToString("dd/MM/") & (Now.Year + 543)}
            Assert.Contains(expected, slips(0))
            Assert.Contains(expected, slips(1))
        Next
        Assert.Contains("Good Luck", slips(0))
        ' Only the original carries "Good Luck", and only the second job is marked as the copy.
        Assert.DoesNotContain("[Copy]", slips(0))
        Assert.Contains("[Copy]", slips(1))
    End Sub

    <Fact>
    Public Sub TheGraphicSlipAndItsCopyPrintTheReport()
        WriteProgramFile("schoollogo.jpg", "logo")
        Dim slips = ReadAndPrint(True)
        Assert.Equal(2, slips.Length)
        ' The graphic slip shows the masked ID and also the full ID wrapped in asterisks.
        For Each expected As String In {"Q0001", "โรงเรียนทดสอบ", "นายสมชาย  ใจดี", "123456789XXXX", "*1234567890123*", "มาเรียน"}
            Assert.Contains(expected, slips(0))
        Next
        Assert.DoesNotContain("[สำเนา]", slips(0))
        Assert.Contains("[สำเนา]", slips(1))
        Assert.Equal("logo", File.ReadAllText(Path.Combine(ProgramFolder, "logo.bmp")))
        File.Delete(Path.Combine(ProgramFolder, "logo.bmp"))
    End Sub

    <Fact>
    Public Sub TheSlipHeaderIsCentredOnAThirtyThreeCharacterLine()
        Dim window As New CheckTime()
        window.lblCounter.Text = "0001"
        window.TPrefix.Text = "นาย"
        window.TFirstName.Text = "สมชาย"
        window.TLastName.Text = "ใจดี"
        Member(window, "PrintHeader")
        Dim lines = CStr(Member(window, "TextToPrint")).Split({Environment.NewLine}, StringSplitOptions.None)
        ' Lines are centred within 33 characters: "Q0001" and "*****", five characters each, get
        ' (33 − 5) / 2 = 14 spaces. The 14-character name line gets 10 spaces.
        Assert.Equal(New String(" "c, 14) & "Q0001", lines(0))
        Assert.Equal(New String(" "c, 10) & "นายสมชาย  ใจดี", lines(2))
        Assert.Equal(New String(" "c, 14) & "*****", lines(4))
    End Sub
End Class
