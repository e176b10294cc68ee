' Handles barcode check-in on the CheckTime form, plus a few button handlers and a saver for
' option checkboxes. BarCodeBtn_Click resets the scan box. Pressing Enter in BarCodeBox calls
' readstudent, which looks the code up in a password-protected Access database, fills the form and
' loads a photo. On success it enables BarCodeSave, which saves, prints and resets the box for the
' next person. TimeOfBarCode can drive the save-then-reset cycle by itself. BarCodeBox_LostFocus
' keeps input in the box while CheckLock is set.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class CheckTime
    Inherits System.Windows.Forms.Form

    Private Sub Cmd9_Click(sender As System.Object, e As System.EventArgs) Handles Cmd9.Click
        ' Copies the chosen button's caption, its matching label text and its colour into the
        ' comment fields, so the comment area shows which option was picked.
        TComment.Text = Cmd9.Text
        EComment.Text = lbl9.Text
        lblButton.BackColor = Cmd9.BackColor
        EComment.BackColor = lblButton.BackColor
        lblComment.BackColor = lblButton.BackColor
    End Sub

    Private Sub lblBanner_Click(sender As System.Object, e As System.EventArgs) Handles lblBanner.Click
        ' Only acts while the banner shows the insert-card prompt; in any other state a click does
        ' nothing.
        If lblButton.Text = "เสียบบัตร" Then
            readCard_Click_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Stores the seven option checkboxes as a string of seven "1"/"0" digits. Each digit's meaning
    ''' comes only from its position, so the order of these lines is the file format.
    ''' </summary>
    Private Sub savestatus()
        Dim spath As String = ""
        Dim sData As String = ""
        spath = Application.StartupPath & "\status.txt"
        If PhotoDisplay.Checked Then sData = sData & "1" Else sData = sData & "0"
        If ShowXXXX.Checked Then sData = sData & "1" Else sData = sData & "0"
        If CheckSaveData.Checked Then sData = sData & "1" Else sData = sData & "0"
        If PrintQueue.Checked Then sData = sData & "1" Else sData = sData & "0"
        If PrintCopy.Checked Then sData = sData & "1" Else sData = sData & "0"
        If PrintGraphic.Checked Then sData = sData & "1" Else sData = sData & "0"
        If PrintText.Checked Then sData = sData & "1" Else sData = sData & "0"
        ' WriteAllText replaces the whole file each time, so the file only ever holds the latest
        ' state.
        System.IO.File.WriteAllText(spath, sData)
    End Sub
    Private Sub lblButton_Click(sender As System.Object, e As System.EventArgs) Handles lblButton.Click
        ' Same guard as the banner click: it only starts a card read while the insert-card prompt
        ' is showing.
        If lblButton.Text = "เสียบบัตร" Then
            readCard_Click_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Starts a new barcode entry. It plays a beep, clears the screen, empties and enables the scan
    ''' box, and locks the save button until a student is found.
    ''' </summary>
    Private Sub BarCodeBtn_Click(sender As System.Object, e As System.EventArgs) Handles BarCodeBtn.Click
        Dim imagePath As String
        Dim zPath As String
        imagePath = Application.StartupPath & "\PCBEEP.WAV"
        My.Computer.Audio.Play(imagePath, AudioPlayMode.Background)
        clearscreen()
        ' Card22.Jpg marks the waiting-for-scan state. After Enter the code swaps it for
        ' Card23.Jpg.
        zPath = Application.StartupPath & "/Card22.Jpg"
        SPhoto2.Load(zPath)
        BarCodeBox.Text = ""
        BarCodeBox.Enabled = True
        BarCodeBox.BackColor = Color.SpringGreen
        BarCodeSave.Enabled = False
        BarCodeSave.BackColor = Color.MediumVioletRed

        LabelStatus.Text = "โปรดทราบ:อ่านบัตรบาร์โคดหรือพิมพ์รหัสแล้วกด Enter"
        BarCodeBox.Focus()
        ' Hides GroupBox5 so it does not cover the scan controls. Button5_Click also hides it.
        GroupBox5.Visible = False
    End Sub


    Private Sub BarCodeBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BarCodeBox.KeyDown
        Dim zcheck As Boolean = True
        Dim zPath2 As String
        ' A scanner sends the code followed by Enter, so only Enter triggers the lookup and other
        ' keys just type into the box.
        If e.KeyCode = Keys.Enter Then

            zPath2 = Application.StartupPath & "\ENDLINE.WAV"
            My.Computer.Audio.Play(zPath2, AudioPlayMode.Background)

            Dim zPath As String
            zPath = Application.StartupPath & "/Card23.Jpg"
            SPhoto2.Load(zPath)

            ' readstudent fills the form and photo as a side effect. Its return value only chooses
            ' which path the UI takes next.
            zcheck = readstudent(BarCodeBox.Text)
            If zcheck = True Then
                BarCodeSave.Enabled = True
                BarCodeSave.BackColor = Color.DarkGreen
                BarCodeSave.Focus()
                ' With CheckQuick set, a found student is saved at once with no second key press.
                If CheckQuick.Checked = True Then
                    BarCodeSave_Click(sender, e)
                End If

            Else
                ' With CheckLock set, a miss clears the box and keeps focus there for another
                ' scan. Without it, focus goes back to BarCodeBtn and the box's LostFocus handler
                ' disables the box.
                If CheckLock.Checked = True Then
                    BarCodeBox.Text = ""
                    BarCodeBox.Enabled = True
                    BarCodeBox.BackColor = Color.SpringGreen
                    BarCodeSave.Enabled = False
                    BarCodeSave.BackColor = Color.MediumVioletRed

                    LabelStatus.Text = "ไม่พบ:ยิงบัตรบาร์โคดหรือพิมพ์รหัสแล้วกดEnterใหม่"
                    BarCodeBox.Focus()
                Else
                    BarCodeSave.Enabled = False
                    BarCodeSave.BackColor = Color.MediumVioletRed

                    'Cancel
                    BarCodeBox.Text = ""
                    BarCodeBtn.Focus()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Looks up one student and returns True if at least one STUDENT row matches. The query takes
    ''' its value from BarCodeBox.Text; the sid argument is not used. The first matching row fills
    ''' the form, and the status line and save-button colour are updated either way.
    ''' </summary>
    Private Function readstudent(ByVal sid As String) As Boolean
        Dim zcheck As Boolean

        Dim fs As FileStream
        Dim sr As StreamReader
        Dim LicensePath As String
        Dim ReadText As String
        Dim zcid As String
        Dim zbid As String

        Dim xBDID As String
        Dim xPByID As String
        Dim xPCSECUR As String
        Dim zYear As String

        Dim dbPassword As String
        Dim connectString As String

        Dim sqlstring As String
        Dim MyDatabs As String
        Dim objConnect As OleDbConnection
        Dim myDataSet As DataSet
        Dim objAdapter1 As OleDbDataAdapter
        Dim objCmdSelect As OleDbCommand
        Dim zFlag As Boolean = False

        LicensePath = Application.StartupPath & "\SchoolLicense.txt"
        zcheck = True
        ReadText = ""
        fs = New FileStream(LicensePath, FileMode.Open)
        sr = New StreamReader(fs)

        zcid = ""
        xPCSECUR = ""
        MyDatabs = ""
        xBDID = ""
        xPByID = ""
        zYear = ""
        zbid = ""
        dbPassword = ""
        connectString = ""

        ' The first three lines of SchoolLicense.txt are read and discarded. Lines four to six
        ' supply the values used to build the database password.
        ReadText = sr.ReadLine
        ReadText = sr.ReadLine
        ReadText = sr.ReadLine
        ReadText = sr.ReadLine
        If ReadText = Nothing Then zcheck = False Else zcid = ReadText.Trim
        ReadText = sr.ReadLine
        If ReadText = Nothing Then zcheck = False Else xBDID = ReadText.Trim
        ReadText = sr.ReadLine
        ' The sixth line is stored twice. Only xPCSECUR is used below.
        If ReadText = Nothing Then zcheck = False Else xPByID = ReadText.Trim : xPCSECUR = ReadText.Trim

        sr.Close()
        fs.Close()

        zYear = NowEDBE
        ' The database file name uses characters 2–3 of the year string, so each year gets its own
        ' .accdb file in the startup folder.
        MyDatabs = Application.StartupPath & "\transcriptsweb" & zYear.Substring(2, 2) & ".accdb"

        ' The password mixes single characters from the license values, parts of the year and a
        ' sum of four character codes. A change to any license line or to the year string changes
        ' it. Short license lines make Substring throw here.
        dbPassword = zcid.Substring(2, 1) & xPCSECUR.Substring(3, 1) & _
                     zYear.Substring(2, 2) & (Asc(zcid.Substring(0, 1)) + Asc(xPCSECUR.Substring(0, 1)) + Asc(xPCSECUR.Substring(xPCSECUR.Length - 1, 1)) + Asc(zcid.Substring(zcid.Length - 1, 1))).ToString & _
                     zYear.Substring(0, 2) & zcid.Substring(1, 1) & xPCSECUR.Substring(4, 1)


        connectString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & MyDatabs & ";Jet OLEDB:Database Password=" & dbPassword & ";Persist Security Info=False"
        ' The student code is sent as a positional OleDb parameter (the name "@id" is ignored by
        ' this provider), so quotes in a scanned code cannot alter the SQL.
        sqlstring = "SELECT * FROM STUDENT where id = ?"
        myDataSet = New DataSet()

        objConnect = New OleDbConnection(connectString)
        objConnect.Open()
        objCmdSelect = New OleDbCommand(sqlstring, objConnect)
        objCmdSelect.Parameters.AddWithValue("@id", BarCodeBox.Text.ToString)
        objAdapter1 = New OleDbDataAdapter(objCmdSelect)
        objAdapter1.Fill(myDataSet, "student")
        ' The connection is closed as soon as Fill returns. Everything after this works on the
        ' in-memory DataSet.
        objConnect.Close()

        Dim Forg1 As DataTable = myDataSet.Tables("student")
        ' With duplicate ids, only row 0 is shown.
        If Forg1.Rows.Count >= 1 Then
            Dim zpath As String
            zpath = Application.StartupPath & "/Card11.Jpg"
            SPhoto1.Load(zpath)

            zFlag = True
            mIND.Text = Forg1.Rows(0).Item("PIN").ToString
            LabelXXXXX.Text = Forg1.Rows(0).Item("xYearth").ToString + "/" + Forg1.Rows(0).Item("xROOM").ToString
            xID.Text = mIND.Text
            TPrefix.Text = myDataSet.Tables("student").Rows(0).Item("PREFIX").ToString
            ' The Thai first and last names pass through NewData with different widths, 4 and 5,
            ' which gives them different character orders.
            TFirstName.Text = NewData(myDataSet.Tables("student").Rows(0).Item("FIRSTNAME").ToString, 4)
            TLastName.Text = NewData(myDataSet.Tables("student").Rows(0).Item("LASTNAME").ToString, 5)
            lblClassRoom.Text = Forg1.Rows(0).Item("xYearth").ToString + "/" + Forg1.Rows(0).Item("xROOM").ToString
            EPrefix.Text = myDataSet.Tables("student").Rows(0).Item("EPREFIX").ToString
            EFirstName.Text = myDataSet.Tables("student").Rows(0).Item("EFIRSTNAME").ToString
            ELastName.Text = myDataSet.Tables("student").Rows(0).Item("ELASTNAME").ToString

            TBirthday.Text = myDataSet.Tables("student").Rows(0).Item("BIRTHDAY").ToString
            TSex.Text = myDataSet.Tables("student").Rows(0).Item("TSex").ToString
            THOME_NO.Text = myDataSet.Tables("student").Rows(0).Item("P_NO").ToString
            TMoo.Text = myDataSet.Tables("student").Rows(0).Item("P_GROUP").ToString
            TTrok.Text = ""
            TSoi.Text = myDataSet.Tables("student").Rows(0).Item("P_SOI").ToString
            TStreet.Text = myDataSet.Tables("student").Rows(0).Item("P_STREET").ToString
            TTumbol.Text = myDataSet.Tables("student").Rows(0).Item("P_TUMBOL").ToString
            TAmphur.Text = myDataSet.Tables("student").Rows(0).Item("P_AMPHUR").ToString
            TProvince.Text = myDataSet.Tables("student").Rows(0).Item("P_PROVINCE").ToString

            ' Photo order: studphoto/id<code>.jpg if present, copied into DataPath under the PIN
            ' when no copy is there yet. Otherwise an existing DataPath copy is used. Otherwise
            ' the StudImage column is written out with writeFile. Guess.Jpg is used when that
            ' column is null.
            Try
                Dim zPath3 As String
                zPath3 = Application.StartupPath & "/studphoto/id" & BarCodeBox.Text.ToString & ".jpg"
                FileName = DataPath & "/" & mIND.Text & ".jpg"
                If System.IO.File.Exists(zPath3) Then
                    SPhoto2.Load(zPath3)
                    If System.IO.File.Exists(FileName) Then

                    Else
                        System.IO.File.Copy(zPath3, FileName)
                    End If
                Else
                    If System.IO.File.Exists(FileName) = False Then
                        If IsDBNull(myDataSet.Tables("student").Rows(0).Item("StudImage")) Then
                            FileName = Application.StartupPath & "/Guess.Jpg"
                            SPhoto2.Load(FileName)
                        Else
                            RetValue = writeFile(myDataSet.Tables("student").Rows(0).Item("StudImage").ToString, FileName)
                            ' writeFile returning -1 means nothing usable was written, so the
                            ' photo is left as it was.
                            If (RetValue <> -1) Then
                                SPhoto2.Load(FileName)
                            End If
                        End If
                    Else
                        SPhoto2.Load(FileName)
                    End If
                End If

            Catch ex As Exception
                FileName = Application.StartupPath & "/Guess.Jpg"
                SPhoto2.Load(FileName)
                Dim zPath4 As String
                zPath4 = Application.StartupPath & "\HANGUP.WAV"
                My.Computer.Audio.Play(zPath4, AudioPlayMode.Background)
            End Try


        Else
            zFlag = False
            FileName = Application.StartupPath & "/Guess.Jpg"
            SPhoto2.Load(FileName)

        End If

        Select Case zFlag
            Case True
                LabelStatus.Text = "สถานะ:กดปุ่ม[บันทึกบัตรบาร์โคด]เพื่อการจัดเก็บ"
                BarCodeSave.BackColor = Color.DarkGreen
                BarCodeSave.Focus()
            Case Else
                LabelStatus.Text = "ผิดพลาด:ไม่พบระเบียนนักเรียนรหัส " + BarCodeBox.Text.ToString
                BarCodeSave.BackColor = Color.MediumVioletRed
                BarCodeBtn.Focus()
        End Select

        readstudent = zFlag

    End Function

    ''' <summary>
    ''' Reorders the characters of ztxt, using zmaxch as a width seed. Text of zmaxch characters or
    ''' fewer comes back unchanged. Example with "ABCDEF" and 4: it is first rebuilt as "FDBACE",
    ''' the code sum 405 gives a width of 5, the grid rows read "FBACE" and "D", and the result is
    ''' "FBACED".
    ''' </summary>
    Public Function NewData(ztxt As String, zmaxch As Integer) As String
        Dim ztxt2 As String
        NewData = ""
        If ztxt.Length <= zmaxch Then
            NewData = ztxt
            Exit Function
        End If

        Dim zLen As Integer
        Dim zN As Integer
        Dim zName As String
        Dim ztxtOut As String
        Dim ztxtList(,) As String
        Dim zp As Integer
        Dim zBlock As Integer
        Dim zSum As Integer
        Dim zIdx As Integer
        Dim zChr As String
        Dim zTail As String
        Dim zIdx2 As Integer
        Dim zStartBlock As Integer
        Dim zi As Integer

        zName = ztxt
        ztxt2 = ""
        zLen = zName.Length
        zChr = ""
        zTail = ""

        zIdx = 0
        zIdx2 = 0
        zi = 0
        zStartBlock = 0

        ' First pass: every second character from the end backwards (positions zLen, zLen-2, ...).
        zIdx = zLen
        While zIdx >= 1
            zChr = zName.Substring(zIdx - 1, 1)
            ztxt2 = ztxt2 + zChr
            zIdx = zIdx - 2
        End While
        zTail = ""

        ' Second pass: the remaining characters in forward order, appended after the first pass.
        zIdx = zLen - 1
        While zIdx >= 1
            zChr = zName.Substring(zIdx - 1, 1)
            zTail = zChr + zTail
            zIdx = zIdx - 2
        End While
        ztxt2 = ztxt2 + zTail

        zN = ztxt.Length

        zSum = 0
        zIdx = 1
        While zIdx <= zN
            zSum = zSum + Asc(ztxt.Substring(zIdx - 1, 1))
            zIdx = zIdx + 1
        End While

        ' The grid width always falls between zmaxch and 2*zmaxch-1 and depends on the character
        ' codes, so equal-length texts can use different widths.
        zp = (zSum Mod zmaxch) + zmaxch

        zBlock = 0
        ' zBlock is the number of rows needed, rounded up. For example, 6 characters at width 5
        ' give 2 rows.
        If (zN Mod zp) > 0 Then
            zBlock = Int(zN / zp) + 1
        Else
            zBlock = Int(zN / zp) + 0
        End If
        ReDim ztxtList(zBlock + 1, zp + 1)

        zIdx = 1
        While zIdx <= zBlock
            zIdx2 = 1
            While zIdx2 <= zp
                ' "#" marks empty cells. Reading stops at the first "#" in a row, which skips the
                ' unused tail of the last row.
                ztxtList(zIdx, zIdx2) = "#"
                zIdx2 = zIdx2 + 1
            End While
            zIdx = zIdx + 1
        End While

        zi = 0
        zIdx2 = 1
        While zIdx2 <= zp
            zIdx = 1
            While zIdx <= zBlock
                ' The grid is filled column by column. A cell is only filled when its row-major
                ' position is within the text length, so exactly zN cells are filled.
                zStartBlock = ((zIdx - 1) * zp) + 1 + (zIdx2 - 1)
                If zStartBlock <= zN Then
                    zi = zi + 1
                    ztxtList(zIdx, zIdx2) = ztxt2.Substring(zi - 1, 1)
                End If
                zIdx = zIdx + 1
            End While
            zIdx2 = zIdx2 + 1
        End While
        ztxtOut = ""
        zIdx = 1
        While zIdx <= zBlock
            zIdx2 = 1
            While zIdx2 <= zp
                If ztxtList(zIdx, zIdx2) = "#" Then
                    Exit While
                End If
                ztxtOut = ztxtOut & ztxtList(zIdx, zIdx2)
                zIdx2 = zIdx2 + 1
            End While
            zIdx = zIdx + 1
        End While
        ' Chr(251) in the result becomes a space, so it acts as an encoded space.
        ztxt2 = ztxtOut.Replace(Chr(251), " ")
        NewData = ztxt2
    End Function
    ''' <summary>
    ''' Commits the current scan, whether by click, by CheckQuick or by the timer. It then always
    ''' resets the box for the next person, even when nothing was saved.
    ''' </summary>
    Private Sub BarCodeSave_Click(sender As System.Object, e As System.EventArgs) Handles BarCodeSave.Click
        BarCodeSave.BackColor = Color.LimeGreen
        ' Turning the timer off here means the automatic cycle only continues if
        ' TimeOfBarCode_Tick turns it back on.
        TimeOfBarCode.Enabled = False
        LabelStatus.Text = "BarCode Data Save"

        Dim zPath As String
        zPath = Application.StartupPath & "/Card11.Jpg"
        SPhoto1.Load(zPath)

        If mIND.Text Is Nothing Then
            zPath = Application.StartupPath & "/Card23.Jpg"
            SPhoto2.Load(zPath)
        Else
            NIDnRound = NIDnRound + 1
            ' NIDnRound counts saves in this session. zero4 formats it for the counter label.
            lblCounter.Text = zero4(NIDnRound)
            FileName = DataPath & "\" & mIND.Text & ".jpg"

            If CheckSaveData.Checked Then
                LabelStatus.Text = "Data Saving..."
                savedata(0)
            End If
            ' StringTime is set after savedata and before any printing.
            StringTime = LblTimer.Text.Trim & "  " & LblDate.Text.Trim
            ' PrintText picks text slips over graphic slips. PrintCopy adds a second copy of
            ' whichever kind is printed.
            If PrintQueue.Checked Then
                If PrintText.Checked Then
                    printslip1()
                    If PrintCopy.Checked Then
                        printslip2()
                    End If
                Else
                    printgraphics(1)
                    If PrintCopy.Checked Then
                        printgraphics(2)
                    End If
                End If
            End If
        End If

        BarCodeBox.Text = ""
        BarCodeBox.Enabled = True
        BarCodeBox.BackColor = Color.SpringGreen
        BarCodeSave.Enabled = False
        BarCodeSave.BackColor = Color.MediumVioletRed

        LabelStatus.Text = "คนต่อไป:อ่านบัตรบาร์โคดหรือพิมพ์รหัสแล้วกด Enter"
        BarCodeBox.Focus()
    End Sub
    ''' <summary>
    ''' The timer is off while the save runs and back on before the reset. BarCodeSave_Click turns
    ''' it off too, so without the re-enable here the cycle would stop after one tick.
    ''' </summary>
    Private Sub TimeOfBarCode_Tick(sender As System.Object, e As System.EventArgs) Handles TimeOfBarCode.Tick
        TimeOfBarCode.Enabled = False
        BarCodeSave.PerformClick()
        TimeOfBarCode.Enabled = True
        BarCodeBtn.PerformClick()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Closes GroupBox5 and moves focus to the card-read button, leaving barcode mode.
        GroupBox5.Visible = False
        readCard_Click.Focus()
    End Sub

    Private Sub BarCodeBox_LostFocus(sender As Object, e As System.EventArgs) Handles BarCodeBox.LostFocus
        ' With CheckLock, leaving the box clears it and takes focus back, so scanner input cannot
        ' go to another control, except to the save button that a found student enables.
        If CheckLock.Checked = True And BarCodeSave.Enabled = False Then
            BarCodeBox.Text = ""
            BarCodeBox.Enabled = True
            BarCodeBox.BackColor = Color.SpringGreen
            BarCodeSave.Enabled = False
            BarCodeSave.BackColor = Color.MediumVioletRed

            LabelStatus.Text = "คำเตือน:ยิงบัตรบาร์โคดหรือพิมพ์รหัสแล้วกด Enter"
            BarCodeBox.Focus()
        Else
            ' Without CheckLock, or with the save button enabled, the box is disabled until BarCodeBtn
            ' is pressed again.
            BarCodeBox.Enabled = False
            BarCodeBox.BackColor = Color.HotPink
        End If
    End Sub

End Class
