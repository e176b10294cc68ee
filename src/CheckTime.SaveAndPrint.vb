' Records card reads for a check-in form and prints a slip for each one. savedata inserts one row
' into the Personal table of an Access database. Each row holds the on-screen person fields, a
' CheckCode derived from ID, name and birthday, a timestamp and the photo as JPEG bytes. Button
' handlers set the comment texts, colours and case code, and timers repeat card reads at an
' interval set by a slider. The Queue button cycles the queue letter and reloads the counter from
' the highest queue number saved today. Slips are either centred plain text built in the shared
' TextToPrint field and paged by PrintPage through CurrentChar, or a Crystal Reports template
' filled from the same fields.
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class CheckTime
    Inherits System.Windows.Forms.Form

#Region "Save Database"
    Private Sub savedata(ByVal nCase As Integer)
        'Check the picture 
        filedata = DataPath + "\" + "NIDData.accdb"
        ' The photo is looked up by the ID text in DataPath. When it is absent, Guess.Jpg from the
        ' program folder is stored in its place, so every row still gets a picture.
        FileName = DataPath + "/" + mIND.Text + ".jpg"
        If System.IO.File.Exists(FileName) = False Then
            FileName = Application.StartupPath + "/" + "Guess.Jpg"
        End If
        ' Open access connection:
        Dim mycon As New OleDbConnection
        Dim mycom As New OleDbCommand
        Dim Dscom As New OleDbDataAdapter

        mycon = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False")

        ' Any failure here, whether opening the database, loading the image or running the insert,
        ' is shown in a message box and closes the connection. No row is written in that case.
        Try
            mycon.Open()
            ' Prepare insert SQL command.
            mycom.Connection = mycon
            mycom.CommandText = "INSERT INTO Personal " & _
                                "(Queue,OnDate,OnTime,PIN, Prefix,FirstName,LastName,EPREFIX,EFIRSTNAME,ELASTNAME,TSex,BIRTHDAY,P_NO,P_GROUP,P_TROK,P_SOI," & _
                                "P_STREET,P_TUMBOL, P_AMPHUR,P_PROVINCE,DateOfIssue,DateOfExpiry,CardFrom,Comment,NID_Case, NID_UseDate,NID_CardNO,CheckCode,TimeStamps,Photograph,NID_Comment,NID,Command )" & _
                                " VALUES (@p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, " & _
                                             "@p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33)"

            mycom.Parameters.Clear()
            mycom.Parameters.AddWithValue("@p1", lblCounter.Text.Trim)
            mycom.Parameters.AddWithValue("@p2", LblDate.Text.Trim)
            mycom.Parameters.AddWithValue("@p3", LblTimer.Text.Trim)
            mycom.Parameters.AddWithValue("@p4", mIND.Text.Trim)
            mycom.Parameters.AddWithValue("@p5", TPrefix.Text.Trim)
            mycom.Parameters.AddWithValue("@p6", TFirstName.Text.Trim)
            mycom.Parameters.AddWithValue("@p7", TLastName.Text.Trim)
            mycom.Parameters.AddWithValue("@p8", EPrefix.Text.Trim)
            mycom.Parameters.AddWithValue("@p9", EFirstName.Text.Trim)
            mycom.Parameters.AddWithValue("@p10", ELastName.Text.Trim)
            mycom.Parameters.AddWithValue("@p11", TSex.Text.Trim)
            mycom.Parameters.AddWithValue("@p12", TBirthday.Text.Trim)
            mycom.Parameters.AddWithValue("@p13", THOME_NO.Text.Trim)
            mycom.Parameters.AddWithValue("@p14", TMoo.Text.Trim)
            mycom.Parameters.AddWithValue("@p15", TTrok.Text.Trim)
            mycom.Parameters.AddWithValue("@p16", TSoi.Text.Trim)
            mycom.Parameters.AddWithValue("@p17", TStreet.Text.Trim)
            mycom.Parameters.AddWithValue("@p18", TTumbol.Text.Trim)
            mycom.Parameters.AddWithValue("@p19", TAmphur.Text.Trim)
            mycom.Parameters.AddWithValue("@p20", TProvince.Text.Trim)
            mycom.Parameters.AddWithValue("@p21", iDate.Text.Trim)
            mycom.Parameters.AddWithValue("@p22", xDate.Text.Trim)
            mycom.Parameters.AddWithValue("@p23", iPlace.Text.Trim)
            mycom.Parameters.AddWithValue("@p24", TComment.Text.Trim)
            ' lblCase holds the case code, for example 5 to 8 when one of the CmdDirector buttons
            ' was used.
            mycom.Parameters.AddWithValue("@p25", lblCase.Text.Trim)  'Case 
            mycom.Parameters.AddWithValue("@p26", "") ' for next feature 

            ' NID_CardNO is the queue letter joined to the padded counter, for example "A" and
            ' "0012" give "A0012".
            mycom.Parameters.AddWithValue("@p27", Queue.Text.Trim & lblCounter.Text.Trim)
            'Prepare for CheckCode
            Dim SK, TMP As String
            Dim KC As Integer
            Dim m As Integer

            ' CheckCode adds up the character codes of ID, first name, last name and birthday. It
            ' then writes the decimal sum as text and turns each two-digit chunk into hex. For
            ' example, a sum of 1234 becomes "12" and "34", giving "C" and "22", so "C22". An
            ' odd-length sum such as 12345 leaves a last chunk "5", giving "C225".
            TMP = (Trim(mIND.Text) & Trim(TFirstName.Text) & Trim(TLastName.Text) & Trim(TBirthday.Text))
            KC = 0
            SK = ""
            For m = 1 To Len(TMP)
                KC = KC + (Asc(Mid(TMP, m, 1)))
            Next m
            ' Assigning the Integer to a String converts the sum to its decimal digits, which the
            ' next loop walks two at a time.
            TMP = KC
            For m = 1 To Len(TMP) Step 2
                SK = SK & Hex(CInt(Mid(TMP, m, 2)))
            Next m

            Dim stringTimes As String

            ' The timestamp is built as year/month/day hour:minute:second, with the year always
            ' taken as the clock year plus 543.
            Dim tTime(10) As String 'get time
            tTime(0) = z2s(Year(Now) + 543)
            tTime(1) = "/"
            tTime(2) = z2s(Month(Now()))
            tTime(3) = "/"
            tTime(4) = z2s(Now.Day)
            tTime(5) = " "
            tTime(6) = z2s(Hour(Now()))
            tTime(7) = ":"
            tTime(8) = z2s(Minute(Now()))
            tTime(9) = ":"
            tTime(10) = z2s(Second(Now()))
            stringTimes = String.Concat(tTime)


            mycom.Parameters.AddWithValue("@p28", SK) 'CheckCode
            mycom.Parameters.AddWithValue("@p29", stringTimes) 'TimeStamps

            'image load
            Using img As Image = Image.FromFile(FileName)
                Using ms As New MemoryStream()
                    img.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                    mycom.Parameters.AddWithValue("@p30", ms.GetBuffer)
                End Using
            End Using
            ''End Of Load Picture
            mycom.Parameters.AddWithValue("@p31", lblButton.Text.Trim)
            ' The queue letter is stored in the NID column. Queue_Click filters on this column
            ' together with OnDate to find the last counter for that letter.
            mycom.Parameters.AddWithValue("@p32", Queue.Text.Trim)
            mycom.Parameters.AddWithValue("@p33", EComment.Text.Trim)

            mycom.ExecuteNonQuery()
            mycon.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            mycon.Close()
        End Try
    End Sub

#End Region
#Region "Exit Program"
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' savestatus runs before the prompt, so it runs even when the user answers No.
        savestatus()
        Dim myResponse As String = MsgBox("Are you sure you want to EXIT ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Thanking You")
        If myResponse = vbYes Then
            Me.Close()
            Exit Sub
        End If
    End Sub
#End Region
#Region "Timer Chang"
    Private Sub TimeOfDay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeOfDay.Tick

        ' A clock year above 2557 is shown unchanged; a lower year gets 543 added. For example,
        ' 2024 is shown as 2567. LblDate is saved as OnDate and used to look up today's queue, so
        ' its format must stay the same in both places.
        If Year(Now) > 2557 Then
            LblDate.Text = z2s(Now.Day) & "/" & z2s(Month(Now())) & "/" & z2s(Year(Now()))

        Else

            LblDate.Text = z2s(Now.Day) & "/" & z2s(Month(Now())) & "/" & z2s(Year(Now) + 543)

        End If

    End Sub

    ''' <summary>
    ''' A slider value of 0 stops the automatic reads. Any other value is taken as seconds, for
    ''' example 5 gives a 5000 ms interval and the label "Loop5s".
    ''' </summary>
    Private Sub TimerScroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TimerScroll.Scroll
        If TimerScroll.Value = 0 Then
            TimeOfRead.Enabled = False
        Else
            TimeOfRead.Enabled = True
            TimeOfRead.Interval = TimerScroll.Value * 1000
            LabelStatus.Text = "สถานะ:หมุนรอบอ่านบัตรครั้งละ " + (TimeOfRead.Interval / 1000).ToString + " วินาที"
            Label5Loop.Text = "Loop" + (TimeOfRead.Interval / 1000).ToString + "s"
        End If
    End Sub

    ''' <summary>
    ''' The timer is paused during the read so that further ticks cannot start another read while
    ''' one is still running. Afterwards it is always switched back on.
    ''' </summary>
    Private Sub TimeOfRead_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeOfRead.Tick
        TimeOfRead.Enabled = False
        readCard_Click.PerformClick()
        TimeOfRead.Enabled = True
    End Sub

    Private Sub SPhoto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPhoto1.Click
        ' Same pause around a manual read started by clicking the photo; auto-read resumes only
        ' while the slider sets an interval.
        TimeOfRead.Enabled = False
        readCard_Click.PerformClick()
        TimeOfRead.Enabled = (TimerScroll.Value > 0)
    End Sub

#End Region

#Region "Show Table"
    Private Sub CmdTable1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTable1.Click
        Form2.Show()
    End Sub
#End Region
#Region "Find Computer Name"

    ''' <summary>
    ''' Reads an optional data folder from datapath.txt in the program folder, then shows the newest
    ''' saved row. This also overwrites the shared filedata path.
    ''' </summary>
    Private Sub ReadPict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadPict.Click
        Dim xDataPath As String = Application.StartupPath
        Dim xPathFile As String = Application.StartupPath & "\datapath.txt"
        If File.Exists(xPathFile) Then
            xDataPath = My.Computer.FileSystem.ReadAllText(xPathFile).Trim
        End If
        filedata = xDataPath + "\" + "NIDData.accdb"
        ' Takes the newest row by pcounter. An empty table shows nothing.
        Dim Sqlstring As String = "SELECT top 1 * FROM personal ORDER BY pcounter DESC"
        Dim ConnectionString As String
        ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"
        Dim ds As New DataSet
        Dim conn As New OleDbConnection(ConnectionString)
        conn.Open()
        Dim cmd As New OleDbCommand(Sqlstring, conn)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds, "personal")
        conn.Close()

        ' set variable for Table and Field
        Dim dt As DataTable = ds.Tables("personal")
        ' Load Picture 
        Dim ms As MemoryStream = New MemoryStream()
        Dim HoldPict() As Byte
        ' The PIN and photo are shown only when a row exists and its Photograph is not null.
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item("Photograph")) Then
            mIND.Text = dt.Rows(0).Item("PIN")
            HoldPict = DirectCast(dt.Rows(0).Item("Photograph"), Byte())
            For Each singleByte As Byte In HoldPict
                ms.WriteByte(singleByte)
            Next singleByte
            SPhoto1.Image = Image.FromStream(ms) ' Create an Image object using Byte array containing image information...
        End If


    End Sub
#End Region
#Region "Scan Card Step 1"
    ''' <summary>
    ''' Sets the comment pair, runs a read, and only then copies the button colour to the labels.
    ''' </summary>
    Private Sub CmdIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdIN.Click
        TComment.Text = CmdIN.Text
        EComment.Text = "ENTER"
        readCard_Click_Click(sender, e)
        lblButton.BackColor = CmdIN.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Unlike In and Out, a late read leaves the label colours as they were.
    ''' </summary>
    Private Sub CmdLate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLate.Click
        TComment.Text = CmdLate.Text
        EComment.Text = "LATE"
        readCard_Click_Click(sender, e)
    End Sub

    Private Sub CmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOut.Click
        TComment.Text = CmdOut.Text
        EComment.Text = "EXIT"
        readCard_Click_Click(sender, e)
        lblButton.BackColor = CmdOut.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Stops the automatic reads and marks a read as pending with ReadingFg. It copies this
    ''' button's look onto lblButton, whose text is saved as NID_Comment, and sets case code 5. The
    ''' other three director buttons differ only in their button and in case codes 6 to 8.
    ''' </summary>
    Private Sub CmdDirector1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDirector1.Click
        TimeOfRead.Enabled = False
        ReadingFg = 1
        lblButton.ForeColor = CmdDirector1.ForeColor
        lblButton.BackColor = CmdDirector1.BackColor
        lblButton.Text = CmdDirector1.Text
        lblCase.Text = "5"
        LabelStatus.Text = "สถานะ : กำลังอ่านบัตร ..."
        clearscreen()
    End Sub

    Private Sub CmdDirector2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDirector2.Click
        ' Same as the first director button, with case code 6.
        TimeOfRead.Enabled = False
        ReadingFg = 1
        lblButton.ForeColor = CmdDirector2.ForeColor
        lblButton.BackColor = CmdDirector2.BackColor
        lblButton.Text = CmdDirector2.Text
        lblCase.Text = "6"
        LabelStatus.Text = "สถานะ : กำลังอ่านบัตร ..."
        clearscreen()
    End Sub
    Private Sub CmdDirector3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDirector3.Click

        ' Same as the first director button, with case code 7.
        TimeOfRead.Enabled = False
        ReadingFg = 1
        lblButton.ForeColor = CmdDirector3.ForeColor
        lblButton.BackColor = CmdDirector3.BackColor
        lblButton.Text = CmdDirector3.Text
        lblCase.Text = "7"
        LabelStatus.Text = "สถานะ : กำลังอ่านบัตร ..."
        clearscreen()

    End Sub

    Private Sub CmdDirector4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDirector4.Click
        ' Same as the first director button, with case code 8.
        TimeOfRead.Enabled = False
        ReadingFg = 1
        lblButton.ForeColor = CmdDirector4.ForeColor
        lblButton.BackColor = CmdDirector4.BackColor
        lblButton.Text = CmdDirector4.Text
        lblCase.Text = "8"
        LabelStatus.Text = "สถานะ : กำลังอ่านบัตร ..."
        clearscreen()
    End Sub


#End Region
#Region "Nurse Background"
    Private Sub CmdTable2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTable2.Click
        NurseForm3.Show()
    End Sub
#End Region
#Region "Stop Auto read card"
    Private Sub StopAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopAuto.Click
        TimeOfRead.Enabled = False
        ' Setting Value in code does not raise the Scroll event, so the loop label is reset here
        ' directly.
        TimerScroll.Value = 0
        Label5Loop.Text = "Loop(s)"
    End Sub
#End Region
#Region "Get counter"
    ''' <summary>
    ''' Cycles the queue letter through Q, A to F and back to Q. Any other text is left unchanged.
    ''' It then loads the highest counter saved today for that letter.
    ''' </summary>
    Private Sub Queue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Queue.Click

        Select Case Queue.Text

            Case "Q"
                Queue.Text = "A"
            Case "A"
                Queue.Text = "B"
            Case "B"
                Queue.Text = "C"
            Case "C"
                Queue.Text = "D"
            Case "D"
                Queue.Text = "E"
            Case "E"
                Queue.Text = "F"
            Case "F"
                Queue.Text = "Q"
        End Select

        NIDnRound = 0
        NIDnRead = 0

        ' The ? placeholders are filled in order: OnDate first, then NID.
        Dim xQueue As String = "SELECT max(Queue) as xQueue " & _
                       "FROM personal where OnDate = ? and NID = ?"

        Dim ConnectionString As String
        ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Persist Security Info=False"

        Dim ds As New DataSet
        Dim conn As New OleDbConnection(ConnectionString)
        conn.Open()
        Dim cmd As New OleDbCommand(xQueue, conn)
        cmd.Parameters.AddWithValue("@OnDate", LblDate.Text)
        cmd.Parameters.AddWithValue("@NID", Queue.Text)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds, "personal")
        conn.Close()

        ' set variable for Table and Field
        Dim dt As DataTable = ds.Tables("personal")
        Dim dr2 As DataRow

        ' MAX over no matching rows still returns one row, holding null. NIDnRound then stays 0,
        ' so the labels show "0000" and "0001".
        If dt.Rows.Count > 0 Then
            dr2 = dt.Rows(0)
            If Not IsDBNull(dr2.Item("xQueue")) Then
                NIDnRound = CLng(dr2.Item("xQueue"))
            End If
        End If
        ' lblCounter shows the last number issued and lblreader the next one, for example a
        ' maximum of 12 gives "0012" and "0013".
        lblCounter.Text = zero4(NIDnRound)
        lblreader.Text = zero4(NIDnRound + 1)

    End Sub

    ''' <summary>
    ''' Pads to four digits by prefixing zeros and keeping the rightmost four, for example 7 becomes
    ''' "00007", then "0007". Values of 10000 or more are returned unpadded, for example "12345".
    ''' </summary>
    Private Function zero4(ByVal n As Integer) As String
        Dim ss As String = "0000"
        If n < 10000 Then
            ss = "0000" + n.ToString.Trim
            ss = Microsoft.VisualBasic.Right(ss, 4)
        Else
            ss = n.ToString.Trim
        End If
        Return (ss)

    End Function
#End Region
#Region "Print Auto"
    ''' <summary>
    ''' Starts a new slip by clearing TextToPrint, so it must be called before ItemsToBePrinted and
    ''' a footer. Each line is centred in 33 columns with (33 - length) / 2 leading spaces. That
    ''' result is a Double, rounded to even when converted to a count: "A0012" gets 14 spaces, and a
    ''' length of 4 gives 14.5, which becomes 14.
    ''' </summary>
    Sub PrintHeader()
        TextToPrint = ""

        Dim x As Integer
        Dim y As String

        y = Queue.Text.Trim + lblCounter.Text.Trim
        x = y.Length
        Dim queuePad As String
        ' Text longer than 34 characters makes the count negative, and New String then throws. A
        ' length of 34 gives -0.5, which rounds to 0.
        queuePad = New String(" "c, ((33 - x) / 2))
        TextToPrint = TextToPrint + queuePad + y + Environment.NewLine

        y = schname.Text.Trim
        x = y.Length
        Dim schoolPad As String
        schoolPad = New String(" "c, ((33 - x) / 2))
        TextToPrint = TextToPrint + schoolPad + y + Environment.NewLine

        y = TPrefix.Text.Trim + TFirstName.Text.Trim + "  " + TLastName.Text.Trim
        x = y.Length
        Dim namePad As String
        namePad = New String(" "c, ((33 - x) / 2))
        TextToPrint = TextToPrint + namePad + y + Environment.NewLine

        y = xID.Text
        x = y.Length
        Dim idPad As String
        idPad = New String(" "c, ((33 - x) / 2))
        TextToPrint = TextToPrint + idPad + y + Environment.NewLine

        y = "*****"
        x = y.Length
        Dim starsPad As String
        starsPad = New String(" "c, ((33 - x) / 2))
        TextToPrint = TextToPrint + starsPad + y + Environment.NewLine
    End Sub

    ''' <summary>
    ''' Appends the comment line and a star separator, centred the same way.
    ''' </summary>
    Sub ItemsToBePrinted()
        'String to be printed:
        Dim x As Integer
        Dim y As String
        Dim z As String


        y = TComment.Text.Trim
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine

        y = "*****"
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine

    End Sub

    ''' <summary>
    ''' Appends the time and a closing line, and stores the ID wrapped in asterisks in
    ''' BarCodeToPrint. PrintPage draws only TextToPrint.
    ''' </summary>
    Sub printFooter()
        Dim x, nBarcode As Integer
        Dim y, pBarcode As String
        Dim z As String

        y = StringTime
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine


        y = "Good Luck"
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine

        pBarcode = "*" + xID.Text + "*"
        nBarcode = pBarcode.Length
        BarCodeToPrint = New String(" "c, ((33 - nBarcode) / 2)) + pBarcode + Environment.NewLine


    End Sub
    ''' <summary>
    ''' Same as printFooter, except the second line marks the slip as a copy.
    ''' </summary>
    Sub printFooter2()
        Dim x, nBarcode As Integer
        Dim y, pBarcode As String
        Dim z As String

        y = StringTime
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine


        y = "[Copy]"
        x = y.Length
        z = New String(" "c, ((33 - x) / 2))

        TextToPrint = TextToPrint + z + y + Environment.NewLine

        pBarcode = "*" + xID.Text + "*"
        nBarcode = pBarcode.Length
        BarCodeToPrint = New String(" "c, ((33 - nBarcode) / 2)) + pBarcode + Environment.NewLine


    End Sub

    ''' <summary>
    ''' Draws TextToPrint starting at CurrentChar. CurrentChar carries over between PrintPage calls
    ''' for the same print job.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim printFont As New Font("TH SarabunPSK", 20, FontStyle.Bold)

        Dim PageHeightm As Integer

        Dim MarginLeftm As Integer
        Dim MarginTopm As Integer
        Dim PrintAreaWidth As Integer
        Dim LinesPerPage As Integer
        Dim PrintAreaf As Rectangle
        Dim xPageSettings As System.Drawing.Printing.PageSettings = PrintDocument1.DefaultPageSettings

        ' All sizes are zero, so the layout rectangle is 0 x 0 at the page origin.
        PageHeightm = 0
        PrintAreaWidth = 0
        MarginLeftm = 0
        MarginTopm = 0
        xPageSettings = Nothing

        LinesPerPage = PageHeightm / 1

        PrintAreaf = New Rectangle(MarginLeftm, MarginTopm, PrintAreaWidth, PageHeightm)
        Dim printFormat As New StringFormat(StringFormatFlags.LineLimit)
        Dim CharsFittedOnPage As Integer
        Dim byLines As Integer
        ' Measures how many characters from CurrentChar fit in the area. Only that many are drawn
        ' on this page. The 0 x 0 area means no limit, as GDI+ on Windows takes it; Mono fits
        ' nothing in it, so the limit is given as the largest size.
        e.Graphics.MeasureString(Mid(TextToPrint, CurrentChar + 1), _
            printFont, New SizeF(Single.MaxValue, Single.MaxValue), printFormat, _
            CharsFittedOnPage, byLines)

        ' Mid above counts from 1 while Substring counts from 0, so both start at the same
        ' character CurrentChar.
        e.Graphics.DrawString(TextToPrint.Substring(CurrentChar, CharsFittedOnPage), _
            printFont, _
            System.Drawing.Brushes.Black, PrintAreaf, printFormat)
        printFont.Dispose()

        ' On the last page CurrentChar goes back to 0, so the next Print starts from the beginning
        ' of the text.
        CurrentChar += CharsFittedOnPage


        'Check the End of page
        If CurrentChar < TextToPrint.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            CurrentChar = 0
        End If


    End Sub

    ''' <summary>
    ''' Builds the original slip and prints it. The StandardPrintController prints without the
    ''' progress dialog that WinForms shows by default. Print errors are shown in a message box.
    ''' </summary>
    Private Sub printslip1()
        PrintHeader()
        ItemsToBePrinted()
        printFooter()
        Dim X As New System.Drawing.Printing.StandardPrintController
        PrintDocument1.PrintController = X
        Try
            PrintDocument1.Print()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Same as printslip1 but with the copy footer.
    ''' </summary>
    Private Sub printslip2()
        PrintHeader()
        ItemsToBePrinted()
        printFooter2()
        Dim X As New System.Drawing.Printing.StandardPrintController
        PrintDocument1.PrintController = X
        Try
            PrintDocument1.Print()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


    End Sub

    ''' <summary>
    ''' Keeps the two options mutually exclusive. Each handler sets the other box to a value it then
    ''' already holds, so no further CheckedChanged fires and the calls stop.
    ''' </summary>
    Private Sub PrintGraphic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintGraphic.CheckedChanged
        PrintText.Checked = Not PrintGraphic.Checked
    End Sub

    Private Sub PrintText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintText.CheckedChanged
        PrintGraphic.Checked = Not PrintText.Checked

    End Sub
#End Region
#Region "Print Report Case 1 - 4"

    ''' <summary>
    ''' Prints the graphic slip from slips-check.rpt, found in the current directory rather than the
    ''' program folder. Every line is passed as a formula wrapped in single quotes, and n = 2 adds
    ''' the copy marker line.
    ''' </summary>
    Private Sub printgraphics(ByVal n As Integer)
        Dim xLogo, xTarget As String
        Dim xFile As String
        Dim reportDocument1 As New ReportDocument
        Dim xTime As String = ""

        xTarget = Application.StartupPath + "\logo.bmp"
        ' File.Copy without overwrite throws if the target exists, so any old logo.bmp is deleted
        ' first. If schoollogo.jpg is absent, logo.bmp stays absent.
        If File.Exists(xTarget) Then
            File.Delete(xTarget)
        End If
        xLogo = Application.StartupPath + "\schoollogo.jpg"
        If File.Exists(xLogo) Then
            File.Copy(xLogo, xTarget)
        End If
        ' Reorders StringTime by fixed 0-based positions: characters 16 to 19, then 13 to 14, 10
        ' to 11, 0 to 1, 3 to 4 and 6 to 7. A StringTime shorter than 20 characters throws here.
        xTime = StringTime.Substring(16, 4) & StringTime.Substring(13, 2) & StringTime.Substring(10, 2) & _
                StringTime.Substring(0, 2) & StringTime.Substring(3, 2) & StringTime.Substring(6, 2)


        xFile = Environment.CurrentDirectory + "\slips-check.rpt"
        reportDocument1.Load(xFile)

        reportDocument1.DataDefinition.FormulaFields("line0").Text = "'" & LabelTitle.Text.Trim & "'"
        reportDocument1.DataDefinition.FormulaFields("line12").Text = "'" & lblClassRoom.Text & "'"

        reportDocument1.DataDefinition.FormulaFields("line1").Text = "'" & Queue.Text.Trim & lblCounter.Text.Trim & "'"
        reportDocument1.DataDefinition.FormulaFields("line2").Text = "'" & StringTime & "'"
        reportDocument1.DataDefinition.FormulaFields("line3").Text = "'" & TPrefix.Text.Trim & TFirstName.Text.Trim & "  " & TLastName.Text.Trim & "'"
        reportDocument1.DataDefinition.FormulaFields("line4").Text = "'" & schname.Text.Trim & "'"
        reportDocument1.DataDefinition.FormulaFields("line5").Text = "'" & "*" & xID.Text & "*'"
        ' Masking keeps the first nine characters and adds four X characters, for example a
        ' 13-digit ID still prints 13 characters. An ID shorter than nine characters throws.
        If ShowXXXX.Checked Then
            reportDocument1.DataDefinition.FormulaFields("line6").Text = "'" & xID.Text.Substring(0, 9) & "XXXX'"
        Else
            reportDocument1.DataDefinition.FormulaFields("line6").Text = "'" & xID.Text & "'"
        End If

        reportDocument1.DataDefinition.FormulaFields("line7").Text = "'" & "*" & EComment.Text.ToUpper & "*'"
        reportDocument1.DataDefinition.FormulaFields("line8").Text = "'" & EComment.Text & "'"
        reportDocument1.DataDefinition.FormulaFields("line9").Text = "'" & "*" & xTime & "*'"
        reportDocument1.DataDefinition.FormulaFields("line10").Text = "'" & TComment.Text & "'"
        If n = 2 Then
            reportDocument1.DataDefinition.FormulaFields("line11").Text = "'" & "[สำเนา]" & "'"
        Else
            reportDocument1.DataDefinition.FormulaFields("line11").Text = "''"

        End If

        ' Prints one collated copy. A page range of 0 to 0 means all pages.
        reportDocument1.PrintToPrinter(1, True, 0, 0)
        reportDocument1.Close()


    End Sub

    ''' <summary>
    ''' Sets the comment pair and colours from this button and its label but does not start a read,
    ''' unlike CmdIN and CmdOut.
    ''' </summary>
    Private Sub Cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd1.Click
        TComment.Text = Cmd1.Text

        EComment.Text = lbl1.Text
        lblButton.BackColor = Cmd1.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd2 and lbl2.
    ''' </summary>
    Private Sub Cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd2.Click
        TComment.Text = Cmd2.Text
        EComment.Text = lbl2.Text
        lblButton.BackColor = Cmd2.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd3 and lbl3.
    ''' </summary>
    Private Sub Cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd3.Click
        TComment.Text = Cmd3.Text
        EComment.Text = lbl3.Text
        lblButton.BackColor = Cmd3.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd4 and lbl4.
    ''' </summary>
    Private Sub Cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd4.Click
        TComment.Text = Cmd4.Text
        EComment.Text = lbl4.Text
        lblButton.BackColor = Cmd4.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd5 and lbl5.
    ''' </summary>
    Private Sub Cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd5.Click
        TComment.Text = Cmd5.Text
        EComment.Text = lbl5.Text
        lblButton.BackColor = Cmd5.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd6 and lbl6.
    ''' </summary>
    Private Sub Cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd6.Click
        TComment.Text = Cmd6.Text
        EComment.Text = lbl6.Text
        lblButton.BackColor = Cmd6.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd7 and lbl7.
    ''' </summary>
    Private Sub Cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd7.Click
        TComment.Text = Cmd7.Text
        EComment.Text = lbl7.Text
        lblButton.BackColor = Cmd7.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    ''' <summary>
    ''' Same as Cmd1_Click, using Cmd8 and lbl8.
    ''' </summary>
    Private Sub Cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd8.Click
        TComment.Text = Cmd8.Text
        EComment.Text = lbl8.Text
        lblButton.BackColor = Cmd8.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub


#End Region

End Class
