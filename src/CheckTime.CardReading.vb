' Runs the main card-check form. On load it reads layout, path, licence and option files from the
' startup folder, opens the card-reader library and looks up today's highest queue number in the
' Access database. The read button selects the chosen reader and pulls the card's '#'-separated
' data. It then fills the Thai and English name, address and date fields, optionally caches the
' photo, saves the record and prints a queue slip. Finally it masks the ID and birth year on
' screen. ReadingFg is set to 1 during a read so the closing handler can refuse to close, and
' NIDnRound carries the queue count shared by load, read and clearscreen.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class CheckTime
    Inherits System.Windows.Forms.Form

#Region "เริ่มโปรแกรม ตรวจสอบการเหลื่อมของบัตร"
    ''' <summary>
    ''' Startup runs in a fixed order. The date label must be filled before the queue query uses it
    ''' as a parameter, and the reader must be prepared before the option checkboxes and focus are
    ''' set.
    ''' </summary>
    Private Sub CheckTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Free As Integer = FreeFile()
        Dim filename7 As String
        Dim datapath2 As String
        Dim kname As String
        Dim ScreenMessage As String
        Dim filephoto1 As String
        Dim filephoto2 As String
        Dim swfmovie As String = ""
        Dim connstr As String
        Dim sqlstr As String
        Dim myConn As OleDbConnection
        Dim myCmd As OleDbCommand
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myTable As DataTable
        Dim pwd2 As String
        Dim mCon As FileStream
        Dim mRead As StreamReader
        Dim filestatus As String
        Dim status As String
        Dim CheckStatus As Boolean
        Dim myRow0 As DataRow
        Dim mCon2 As FileStream
        Dim mRead2 As StreamReader
        Dim mTemp2 As String

        With Me
            ' Centres the form, e.g. a 1920-pixel-wide screen and an 800-pixel form give Left =
            ' (1920 - 800) / 2 = 560.
            .Top = CInt((My.Computer.Screen.Bounds.Size.Height - .Height) / 2)
            .Left = CInt((My.Computer.Screen.Bounds.Size.Width - .Width) / 2)
        End With

        LabelPath.Text = "Path of Program : " & Application.StartupPath
        DataPath = Application.StartupPath ' ถ้ามีเก็บไว้ที่ถอดสายแล้ว 25570706

        ' When datapath.txt exists, its trimmed text replaces the startup folder as DataPath and
        ' also becomes photopath, so the database and cached photos move together.
        datapath2 = Application.StartupPath & "\datapath.txt"
        If System.IO.File.Exists(datapath2) = True Then
            DataPath = My.Computer.FileSystem.ReadAllText(datapath2).Trim()
            photopath = DataPath
        End If
        LabelData.Text = "Path of Data : " & DataPath


        ' ScreenMessage.txt is read as up to 19 lines in a fixed order: the title, then a button
        ' caption and a label text for each of buttons 1 to 9. The second and third lines are also
        ' copied into TComment and EComment. A missing line comes back as Nothing and Trim turns
        ' it into an empty caption.
        filename7 = Application.StartupPath & "\ScreenMessage.txt"
        If System.IO.File.Exists(filename7) = True Then
            mCon = New FileStream(filename7, FileMode.Open)
            mRead = New StreamReader(mCon)
            ScreenMessage = mRead.ReadLine()
            LabelTitle.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd1.Text = Trim(ScreenMessage)
            TComment.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl1.Text = Trim(ScreenMessage)
            EComment.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd2.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl2.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd3.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl3.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd4.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl4.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd5.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl5.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd6.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl6.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd7.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl7.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd8.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl8.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            Cmd9.Text = Trim(ScreenMessage)
            ScreenMessage = mRead.ReadLine()
            lbl9.Text = Trim(ScreenMessage)
            ' Disposing the reader also closes the FileStream it wraps, so the file is not left
            ' open.
            mRead.Dispose()
        End If

        filephoto1 = Application.StartupPath & "/Card11.Jpg"
        SPhoto1.Load(filephoto1)
        filephoto2 = Application.StartupPath & "/Card21.Jpg"
        SPhoto2.Load(filephoto2)

        AxShockwaveFlash1.Height = 300
        AxShockwaveFlash1.Width = 300
        swfmovie = Application.StartupPath & "\watcht.swf"
        If System.IO.File.Exists(swfmovie) = True Then
            AxShockwaveFlash1.Movie = swfmovie   'ถ้าไม่ใส่จะโหลดซ้ำตลอดเวลา 25570703
        End If

        ' The database file name is always NIDData.accdb inside DataPath, so moving DataPath
        ' through datapath.txt moves the database too.
        filedata = DataPath & "\NIDData.accdb"
        LabelData.Text = filedata
        ' A year value above 2557 is used as it stands; otherwise 543 is added to turn a
        ' Christian-era year into a Buddhist-era one, e.g. 2024 becomes 2567. z2s pads the day and
        ' month, e.g. 5 March gives "05/03/2567".
        If (Year(Now) > 2557) Then
            LblDate.Text = z2s(Now.Day) & "/" & z2s(Month(Now)) & "/" & z2s(Year(Now))
        Else
            LblDate.Text = z2s(Now.Day) & "/" & z2s(Month(Now)) & "/" & z2s(Year(Now) + 543)
        End If


        ' Each library file is opened for input and closed at once, only to prove it exists and
        ' can be read. On failure the error and path are shown and the application is told to
        ' exit.
        kname = Application.StartupPath & "\RDNIDLib.DLL"
        Try
            Free = FreeFile()
            FileOpen(Free, kname, OpenMode.Input)
            FileClose(Free)
        Catch er4 As Exception
            MsgBox(er4.Message & vbCrLf & kname)
            Application.Exit()
        End Try

        kname = Application.StartupPath & "\RDNIDLib.DLX"
        Try
            Free = FreeFile()
            FileOpen(Free, kname, OpenMode.Input)
            FileClose(Free)
        Catch er5 As Exception
            MsgBox(er5.Message & vbCrLf & kname)
            Application.Exit()
        End Try


        Me.Text = Application.ProductName & " Version " & Application.ProductVersion

        ' This prepares the reader once through the button click. It is prepared again by the
        ' direct call further down, after the licence file has been read.
        getReadCard.PerformClick()

        FileName = Application.StartupPath & "\ENDLINE.WAV"
        My.Computer.Audio.Play(FileName, AudioPlayMode.Background)

        LabelStatus.Text = "NID Check"

        NIDnRound = 0
        NIDnRead = 0

        ' Returns the highest Queue recorded for the date text in LblDate and the value in
        ' Queue.Text. With no matching rows, MAX yields a single DBNull row, which leaves
        ' NIDnRound at 0.
        sqlstr = "SELECT max(Queue) as xQueue FROM personal where OnDate = ? and NID = ?"
        connstr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + filedata + ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Persist Security Info=False"
        myDataSet = New DataSet

        myConn = New OleDbConnection(connstr)
        myConn.Open()
        myCmd = New OleDbCommand(sqlstr, myConn)
        myCmd.Parameters.AddWithValue("@OnDate", LblDate.Text)
        myCmd.Parameters.AddWithValue("@NID", Queue.Text)
        myAdapter = New OleDbDataAdapter(myCmd)
        myAdapter.Fill(myDataSet, "personal")
        myConn.Close()
        myTable = myDataSet.Tables("personal")
        If (myTable.Rows.Count > 0) Then
            myRow0 = myTable.Rows(0)
            'ตรวจสอบค่าตัวแปร
            If (IsDBNull(myRow0("xQueue")) = False) Then
                NIDnRound = CLng(myRow0("xQueue"))
            End If
        End If
        ' lblCounter shows how many cards have been counted so far, and lblreader shows the next
        ' number to be issued.
        lblCounter.Text = zero4(NIDnRound)
        lblreader.Text = zero4(NIDnRound + 1)

        SchoolName.Text = "ตรวจสอบลิขสิทธิ์การใช้งาน"
        filestatus = "None"
        status = "None"
        pwd2 = "None"

        ' The licence file must be readable, or a message is shown and exit is requested. Its
        ' first four lines are skipped, the fifth becomes the school name and the sixth goes to
        ' lblButton.
        filestatus = Application.StartupPath & "\SchoolLicense.txt"
        CheckStatus = True
        Try
            CheckStatus = True
            Free = FreeFile()
            FileOpen(Free, filestatus, OpenMode.Input)
            FileClose(Free)
        Catch er2 As Exception
            CheckStatus = False
            MsgBox("ตรวจสอบลิขสิทธิ์การใช้งานล้มเหลว" & vbCrLf & filestatus)
            Application.Exit()
        End Try
        If (CheckStatus = True) Then
            mCon2 = New FileStream(filestatus, FileMode.Open)
            mRead2 = New StreamReader(mCon2)
            mTemp2 = mRead2.ReadLine()
            mTemp2 = mRead2.ReadLine()
            mTemp2 = mRead2.ReadLine()
            mTemp2 = mRead2.ReadLine()
            mTemp2 = mRead2.ReadLine()
            If (mTemp2 = Nothing) Then
            Else
                SchoolName.Text = mTemp2.Trim()
                schname.Text = mTemp2.Trim() ' 25570514
            End If
            mTemp2 = mRead2.ReadLine()
            If (mTemp2 = Nothing) Then
            Else
                SchoolName.Text = SchoolName.Text()
                lblButton.Text = mTemp2.Trim()
            End If
            mRead2.Close()
            mCon2.Close()
        Else
            Application.Exit()
        End If

        PrintDocument1.PrinterSettings.PrinterName = "EPSON TM-T82 Receipt"

        ' This second preparation runs after the licence lines were placed, so it resets lblButton
        ' to "NID Ready".
        getReadCard_Click(sender, e)

        ' status.txt holds one flag per character. Positions 0 to 6 drive photo display, the
        ' masked view, saving, queue printing, copy printing, graphic printing and text printing.
        ' '1' checks a box and any other character clears it, and Substring needs the trimmed text
        ' to be at least seven characters long.
        filestatus = Application.StartupPath & "\status.txt"
        If System.IO.File.Exists(filestatus) = True Then
            status = My.Computer.FileSystem.ReadAllText(filestatus).Trim()
            If (status.Substring(0, 1) = "1") Then
                PhotoDisplay.Checked = True
            Else
                PhotoDisplay.Checked = False
            End If

            If (status.Substring(1, 1) = "1") Then
                ShowXXXX.Checked = True
            Else
                ShowXXXX.Checked = False
            End If

            If (status.Substring(2, 1) = "1") Then
                CheckSaveData.Checked = True
            Else
                CheckSaveData.Checked = False
            End If

            If (status.Substring(3, 1) = "1") Then
                PrintQueue.Checked = True
            Else
                PrintQueue.Checked = False
            End If

            If (status.Substring(4, 1) = "1") Then
                PrintCopy.Checked = True
            Else
                PrintCopy.Checked = False
            End If

            If (status.Substring(5, 1) = "1") Then
                PrintGraphic.Checked = True
            Else
                PrintGraphic.Checked = False
            End If

            If (status.Substring(6, 1) = "1") Then
                PrintText.Checked = True
            Else
                PrintText.Checked = False
            End If

        End If

        ' With the scroll value at 0, a finished read does not re-enable the TimeOfRead timer.
        TimerScroll.Value = 0

        readCard_Click.Focus()

    End Sub
#End Region

#Region "ปิดโปรแกรม"
    ''' <summary>
    ''' ReadingFg is 1 while a card is being read, so closing is cancelled until the read finishes.
    ''' Otherwise the reader library is closed before the form goes away.
    ''' </summary>
    Private Sub CheckTime_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 25560828 แก้ไขเวลาปิดเครื่อง อ่านบัตรไอดี ซ้ำ
        If (ReadingFg = 1) Then
            e.Cancel = True
            Exit Sub
        End If

        Me.RetValue = CloseNIDLib()
    End Sub
#End Region

#Region "เตรียมเครื่องอ่าน"
    ''' <summary>
    ''' Opens the reader library from the DLX file, shows its info strings and loads every connected
    ''' reader into the combo box. A nonzero return is mapped to a message, swaps in the error
    ''' picture, and only a negative value writes the error into LabelStatus.
    ''' </summary>
    Public Sub getReadCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles getReadCard.Click
        Dim Msg As String
        Dim psst As String
        Dim filephoto1 As String

        filephoto1 = Application.StartupPath & "/Card11.Jpg"
        SPhoto1.Load(filephoto1)
        mCbxReaderList.Items.Clear()
        mCbxReaderList.Text = vbNullString
        LabelStatus.Text = "NID Check"
        Me.RetValue = OpenNIDLib(Application.StartupPath & "\RDNIDLib.DLX")

        Msg = ""
        If (Me.RetValue <> 0) Then
            'ล้มเหลว
            Select Case Me.RetValue
                Case -1
                    Msg = ":Internal error"
                Case -2
                    Msg = ":Invalid License"
                Case -3
                    Msg = ":Smart card reader not found"
                Case -4
                    Msg = ":Smart card reader connection error"
                Case -10
                    Msg = ":Initialize error"
                Case -11
                    Msg = ":Not support this smart card reader"
                Case -12 'RD-1207-PU
                    Msg = ":DLX file error"
                Case Else
                    Msg = ":Error"
            End Select
            filephoto1 = Application.StartupPath & "/Card13.Jpg"
            SPhoto1.Load(filephoto1)
        End If

        If (Me.RetValue < 0) Then
            LabelStatus.Text = "NID Error" & Msg
        End If

        ' The native calls write into a 1024-space buffer. The result keeps the first
        ' Len(Trim(psst)) - 1 characters, so the final character of the written text is dropped.
        psst = Space(1024)

        Me.RetValue = getSoftwareInfoRD(psst)
        If (Len(psst) > 0) Then
            psst = Strings.Left(psst, Len(Trim(psst)) - 1)
        End If
        DLLInfo.Text = "DLL info : " & psst

        psst = Space(1024)
        Me.RetValue = getDLXInfoRD(psst)
        If (Len(psst) > 0) Then
            psst = Strings.Left(psst, Len(Trim(psst)) - 1)
        End If
        DLXInfo.Text = "DLX info : " & psst & " (" & Me.RetValue & ")"

        ' Get all connected reader
        Dim intCnt As Integer
        ' The library returns reader names joined by ';'. Appending one more ';' before Split
        ' means, e.g., "A;B" becomes "A;B;" and splits into "A", "B" and "". Only the first
        ' ReaderNum entries are added, so the trailing empty piece is never listed, and the first
        ' reader is selected.
        Me.ReaderNum = getReaderList(ReaderNameString)
        If (Me.ReaderNum > 0) Then
            Me.ReaderNameString = Me.ReaderNameString & ";"
            Me.ReaderList = Split(Me.ReaderNameString, ";")
            mCbxReaderList.Items.Clear()

            For intCnt = 0 To Me.ReaderNum - 1
                mCbxReaderList.Items.Add(Me.ReaderList(intCnt))
            Next
            mCbxReaderList.SelectedIndex = 0
        End If
        lblButton.ForeColor = CmdExit.ForeColor
        lblButton.BackColor = CmdExit.BackColor
        lblButton.Text = "NID Ready"
    End Sub
#End Region

#Region "เริ่มอ่านบัตรปชช"
    ''' <summary>
    ''' Performs one full card read. It marks the button busy, clears the screen and selects the
    ''' reader chosen in the combo box. Then it reads the text fields and optional photo, deselects
    ''' the reader, counts the card, saves, masks and prints. Each early Exit Sub sets ReadingFg
    ''' back to 0 so the form can close again.
    ''' </summary>
    Private Sub readCard_Click_Click(sender As Object, e As EventArgs) Handles readCard_Click.Click
        Dim filephoto1 As String

        filephoto1 = Application.StartupPath & "/Card21.Jpg"
        SPhoto2.Load(filephoto1)

        readCard_Click.BackColor = Color.LimeGreen
        TimeOfRead.Enabled = False
        ReadingFg = 1

        lblButton.ForeColor = readCard_Click.ForeColor
        lblButton.BackColor = readCard_Click.BackColor
        lblButton.Text = readCard_Click.Text

        lblCase.Text = "0"
        ReadAuto.ForeColor = readCard_Click.ForeColor
        ReadAuto.BackColor = readCard_Click.BackColor
        ReadAuto.Text = readCard_Click.Text

        LabelStatus.Text = "NID Read"
        clearscreen()

        Dim cmbS As Integer
        Dim xpic As String
        Dim Buf() As String


        cmbS = mCbxReaderList.SelectedIndex
        ' SelectedIndex is -1 when no reader was found during preparation, so the read stops with
        ' the error picture.
        If (cmbS < 0) Then
            LabelStatus.Text = "NID Error"
            filephoto1 = Application.StartupPath & "/Card13.Jpg"
            SPhoto1.Load(filephoto1)
            ReadingFg = 0
            Exit Sub
        End If

        xpic = Application.StartupPath & "/Card12.Jpg"
        SPhoto1.Load(xpic)


        CardObj = selectReaderRD(ReaderList(cmbS))
        If (CardObj = 0) Then
            ReadingFg = 0
            Exit Sub
        End If


        Me.RetValue = isCardInsertRD(CardObj)

        AllCardData = getNIDData(CardObj)

        ' AllCardData is split on '#'. The named index constants then pick each field out of Buf.
        Buf = Split(AllCardData, "#") ' 25570517

        CardNIDNum = getNIDNumber(CardObj)
        SNID.Text = CardNIDNum

        ' An empty ID number is treated as a failed read. The reader is released and a beep plays,
        ' but the count and the save, print and mask steps are skipped.
        If (CardNIDNum = "") Then
            LabelStatus.Text = "NID Error"
            Me.RetValue = deselectReaderRD(CardObj)
            xpic = Application.StartupPath & "/Card13.Jpg"
            SPhoto1.Load(xpic)
            FileName = Application.StartupPath & "\PCBEEP.WAV"
            My.Computer.Audio.Play(FileName, AudioPlayMode.Background)
        Else
            mIND.Text = CardNIDNum
            xID.Text = CardNIDNum
            LabelXXXXX.Text = CardNIDNum
            TPrefix.Text = Buf(Title_T)
            TFirstName.Text = Buf(Name_T)
            TLastName.Text = Buf(Surname_T)

            lblClassRoom.Text = "" 'ตัดเลขห้องเรียน

            EPrefix.Text = Buf(Title_E)
            EFirstName.Text = Buf(Name_E)
            ELastName.Text = Buf(Surname_E)
            ' 25560829 แก้ไข วันที่ให้เป็นปีพศ 
            TBirthday.Text = Mid(Buf(Birth_Date), 7, 2) & "/" & Mid(Buf(Birth_Date), 5, 2) & "/" & Mid(Buf(Birth_Date), 1, 4)
            ' A gender field of "1" shows the male word; any other value, including an empty one,
            ' shows the female word.
            If (Buf(Gender) = "1") Then
                TSex.Text = "ชาย"
            Else
                TSex.Text = "หญิง"
            End If

            THOME_NO.Text = Buf(Home_No)
            ' Address parts pass through cutpre so the leading word naming each administrative
            ' level is dropped before display.
            TMoo.Text = cutpre(Buf(Moo))
            TTrok.Text = cutpre(Buf(Trok))
            TSoi.Text = cutpre(Buf(Soi))
            TStreet.Text = cutpre(Buf(Road))
            TTumbol.Text = cutpre(Buf(Tumbon))
            TAmphur.Text = cutpre(Buf(Amphoe))
            TProvince.Text = cutpre(Buf(Province))

            ' 25560829 แก้ไข วันที่ให้เป็นปีพศ 
            iDate.Text = Mid(Buf(Issue_Date), 7, 2) & "/" & Mid(Buf(Issue_Date), 5, 2) & "/" & Mid(Buf(Issue_Date), 1, 4)
            xDate.Text = Mid(Buf(Expire_Date), 7, 2) & "/" & Mid(Buf(Expire_Date), 5, 2) & "/" & Mid(Buf(Expire_Date), 1, 4)
            iPlace.Text = Buf(Issue_Place)

            If (PhotoDisplay.Checked = True) Then  'จะโชว์รูปไหม ถ้าเลือกแสดงรูป
                ' An empty photo string aborts the whole read after releasing the reader.
                ' NIDnRound and NIDnRead are then left unchanged for this card.
                PhotoData = getNIDPhoto(CardObj)
                If (PhotoData = "") Then
                    LabelStatus.Text = "NID Error"
                    Me.RetValue = deselectReaderRD(CardObj)
                    FileName = Application.StartupPath & "\PCBEEP.WAV"
                    My.Computer.Audio.Play(FileName, AudioPlayMode.Background)
                    ReadingFg = 0
                    Exit Sub
                End If
                ' Photos are cached as DataPath/<ID>.jpg. The card photo is written only when no
                ' file with that name exists, and an existing file is shown without rewriting it.
                ' A writeFile result of -1 leaves the placeholder picture in place.
                FileName = DataPath & "/" & mIND.Text & ".jpg"

                If (System.IO.File.Exists(FileName) = False) Then
                    Me.RetValue = writeFile(PhotoData, FileName)

                    If (Me.RetValue <> -1) Then
                        SPhoto1.Load(FileName)
                    End If
                Else
                    SPhoto1.Load(FileName)
                End If

            End If
            Me.RetValue = deselectReaderRD(CardObj)
            LabelStatus.Text = "NID Ready"

            ' The in-memory queue count goes up only on a successful read. It starts from the
            ' database maximum found at load.
            NIDnRound = NIDnRound + 1
            lblCounter.Text = zero4(NIDnRound)

            StringTime = LblTimer.Text.Trim & "  " & LblDate.Text.Trim

            If (CheckSaveData.Checked = True) Then 'ถ้าเลือกโชว์ต้อง save ลงฐานข้อมูล
                LabelStatus.Text = "NID Save"
                savedata(0)
            End If

            ' Masking happens after the optional save and before printing. The first nine ID
            ' characters are kept and "XXXX" is added, so a 13-digit number shows nine digits plus
            ' four X's. "15/01/2530" becomes "15/01/25XX".
            mIND.Text = CardNIDNum.Substring(0, 9) & "XXXX"
            TBirthday.Text = TBirthday.Text.Substring(0, 8) & "XX"

            FileName = Application.StartupPath & "\ENDLINE.WAV"
            My.Computer.Audio.Play(FileName, AudioPlayMode.Background)

            ' Queue printing is gated first by PrintQueue. PrintText then chooses text slips over
            ' graphic slips, and PrintCopy adds a second slip of the same kind.
            If (PrintQueue.Checked = True) Then ' พิมพ์คิวไหม
                If (PrintText.Checked = True) Then ' พิมพ์ เป็นตัวหนังสือไหม เทส ปิดบรรทัดไหม
                    printslip1()
                    If (PrintCopy.Checked = True) Then
                        printslip2()
                    End If
                Else
                    printgraphics(1)
                    If (PrintCopy.Checked = True) Then
                        printgraphics(2)
                    End If
                End If
            End If

            LabelStatus.Text = "โปรดทราบ:เสียบบัตรคนต่อไปแล้วกดปุ่มอ่านบัตรประชาชน"
        End If
        ' NIDnRead counts every attempt that got past reader selection, including one that
        ' returned an empty ID.
        ReadingFg = 0
        NIDnRead = NIDnRead + 1

        lblButton.ForeColor = CmdExit.ForeColor
        lblButton.BackColor = CmdExit.BackColor
        lblButton.Text = "NID Ready"
        If (TimerScroll.Value > 0) Then
            TimeOfRead.Enabled = True
        End If
        readCard_Click.BackColor = Color.DarkGreen
        filephoto1 = Application.StartupPath & "/Card21.Jpg"
        SPhoto2.Load(filephoto1)
        ' The barcode box and its save button are reset and disabled after each read, and
        ' GroupBox5 is hidden again.
        BarCodeBox.Text = "XXXXX"
        BarCodeBox.Enabled = False
        BarCodeBox.BackColor = Color.HotPink
        BarCodeSave.Enabled = False
        BarCodeSave.BackColor = Color.MediumVioletRed
        GroupBox5.Visible = False
    End Sub
#End Region

#Region "ตัดเอาเฉพาะข้อความที่ต้องการ"
    ''' <summary>
    ''' Used for two-digit date and time parts, e.g. 7 gives "07" and 12 gives "12".
    ''' </summary>
    Public Function z2s(ByVal i As Integer) As String
        ' Adds a single "0" only when i is below 10.
        If i < 10 Then
            z2s = "0" & i
        Else
            z2s = i
        End If
    End Function

    ''' <summary>
    ''' Blanks every card field and restores the placeholder pictures. It also redraws the counters
    ''' from NIDnRound so they match the current queue count before a new read.
    ''' </summary>
    Private Sub clearscreen()
        Dim filephoto1 As String
        Dim filephoto2 As String

        lblButton.Text = ""
        mIND.Text = ""
        LabelXXXXX.Text = ""
        BarCodeBox.Text = ""
        TPrefix.Text = ""
        TFirstName.Text = ""
        TLastName.Text = ""

        lblClassRoom.Text = ""
        EPrefix.Text = ""
        EFirstName.Text = ""
        ELastName.Text = ""

        THOME_NO.Text = ""
        TMoo.Text = ""
        TTrok.Text = ""
        TSoi.Text = ""
        TStreet.Text = ""
        TTumbol.Text = ""
        TAmphur.Text = ""
        TProvince.Text = ""

        TSex.Text = ""
        TBirthday.Text = ""
        iDate.Text = ""
        xDate.Text = ""
        iPlace.Text = ""
        filephoto1 = Application.StartupPath & "/Card11.Jpg"
        SPhoto1.Load(filephoto1)
        filephoto2 = Application.StartupPath & "/Card21.Jpg"
        SPhoto2.Load(filephoto2)
        lblreader.Text = zero4(NIDnRound + 1)
        lblCounter.Text = zero4(NIDnRound)
    End Sub

    ''' <summary>
    ''' Strips a known Thai prefix word from an address part and trims what follows. The prefix
    ''' length is tested in steps of 3, 4, 5, 6 and 7 characters; Mid is 1-based, so Mid(c, 4)
    ''' starts right after a 3-character prefix. An empty input returns "", and text shorter than
    ''' three characters or with no matching prefix comes back unchanged.
    ''' </summary>
    Public Function cutpre(ByVal c As String) As String
        Dim sName As String

        sName = c
        If (String.IsNullOrEmpty(c) Or c.Length = 0) Then
            sName = ""
            Return sName
        End If
        'ลบคำว่าเขต,ตำบล,อำเภอ,จังหวัด,ถนน,หมู่ที่,ตรอก,ซอย

        If (c.Length >= 3) Then
            If (c.Substring(0, 3) = "เขต" Or c.Substring(0, 3) = "ซอย" Or c.Substring(0, 3) = "ถนน") Then

                sName = Mid(c, 4).Trim
            ElseIf (Mid(c, 1, 4) = "ตำบล" Or Mid(c, 1, 4) = "แขวง" Or Mid(c, 1, 4) = "ตรอก") Then
                sName = Mid(c, 5).Trim
            ElseIf (Mid(c, 1, 5) = "อำเภอ") Then
                sName = Mid(c, 6).Trim
            ElseIf (Mid(c, 1, 6) = "หมู่ที่") Then
                sName = Mid(c, 7).Trim
            ElseIf (Mid(c, 1, 7) = "จังหวัด" Or Mid(c, 1, 7) = "หมู่ที่") Then
                sName = Mid(c, 8).Trim
            Else
                sName = c
            End If
        Else
            sName = c
        End If
        Return sName
    End Function
#End Region

#Region "จับเวลา"
    ''' <summary>
    ''' Refreshes the clock label as hh:mm:ss, e.g. 9:05:03 shows "09:05:03". The read step copies
    ''' this label into StringTime.
    ''' </summary>
    Private Sub TimerOfTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOfTime.Tick
        LblTimer.Text = z2s(Hour(Now)) & ":" & z2s(Minute(Now)) & ":" & z2s(Second(Now))
    End Sub
#End Region

End Class
