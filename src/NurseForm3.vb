' Shows and filters nurse-room visit records held in the Access file NIDData.accdb, which sits
' beside the executable unless datapath.txt there names another folder. Load fills the grid with
' the newest records and fills the date, case and details combo boxes from the distinct values in
' the table. ButtonRead runs the same select again with the chosen combo values as OLE DB
' parameters, and the timer can repeat it on a fixed period. Load and ButtonRead store the query
' and connection string in the shared fields. Export and Print reuse the stored connection string
' to write the filtered rows to an Excel file or to a Crystal report printed ten rows per page.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Public Class NurseForm3

    ''' <summary>
    ''' Path of the database file, rebuilt by Load, ButtonRead and ShowData before each use.
    ''' ShowData later sets it to the beep sound's path, so after that call it no longer holds the
    ''' database path.
    ''' </summary>
    Dim filedata As String = ""
    ''' <summary>
    ''' Text of the last select built by Load, ButtonRead, BtnExport or ButtonPrint. BtnExport and
    ''' ButtonPrint run their query from this field right after setting it.
    ''' </summary>
    Dim SqlCmd As String = ""
    ''' <summary>
    ''' Connection string set by Load and ButtonRead. BtnExport and ButtonPrint open their
    ''' connections with it instead of building one, so they read whichever database file the last
    ''' Load or ButtonRead pointed to. ShowData declares a local of the same name, which hides this
    ''' field.
    ''' </summary>
    Dim ConStr As String = ""

    ''' <summary>
    ''' Binds the grid to the rows read. Mono's grid makes no column for the Byte() photo field:
    ''' an image column bound to it, named after it, stands at index 8, where the callers expect it
    ''' (the columns are cleared first, as a new binding would leave it in front of the new ones).
    ''' </summary>
    Private Sub BindGrid(ByVal DataT As DataTable)
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = DataT
        ' With nine fields in the select, a grid that made a column for each already has nine, so
        ' nothing is added. Only the eight-column case gets the extra image column.
        If DataGridView1.Columns.Count = 8 Then DataGridView1.Columns.Add(New DataGridViewImageColumn With {.DataPropertyName = "ภาพ", .Name = "ภาพ", .HeaderText = "ภาพ"})
    End Sub

    Private Sub NurseForm3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim QrySQL As String = ""
        Dim QryConStr As String = ""

        With Me
            ' Centres the form on the screen. The division gives a Double that is rounded into the
            ' Integer property; for example, a 1080-pixel screen and a 700-pixel form give Top =
            ' 190.
            .Top = (My.Computer.Screen.Bounds.Size.Height - .Height) / 2
            .Left = (My.Computer.Screen.Bounds.Size.Width - .Width) / 2
        End With

        ' The folder defaults to the executable's own. A datapath.txt there replaces it with its
        ' trimmed text, which must be a bare folder with no trailing backslash, because
        ' "\NIDData.accdb" is appended: "D:\data" becomes "D:\data\NIDData.accdb".
        Dim filepath As String = Application.StartupPath()
        Dim path As String = Application.StartupPath + "\datapath.txt"

        If File.Exists(path) Then
            filepath = My.Computer.FileSystem.ReadAllText(path).Trim
        End If

        filedata = filepath + "\NIDData.accdb"
        ' The column order in this select fixes the grid indexes used below: 0 counter through 7
        ' details, with the photo last at index 8. Rows come newest first by pCounter, and TOP
        ' takes its count from NumbRecord. Unlike ButtonRead, this query keeps TOP even when the
        ' count is 0.
        QrySQL = "SELECT top " + NumbRecord.Value.ToString + " pCounter as [ลำดับที่] ,Prefix as [คำนำหน้า],FirstName as [ชื่อตัว],LastName as [นามสกุล],OnDate as [วันที่],OnTime as [เวลา],Command as [กรณี],Comment as [รายละเอียด],Photograph as [ภาพ] FROM personal ORDER BY pcounter DESC"
        QryConStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + filedata + ";Jet OLEDB:Database Password=" + "YOUR_DB_PASSWORD" + ";Persist Security Info=False"
        Dim DataRs As New DataSet()
        Dim DConn As New OleDbConnection(QryConStr)
        DConn.Open()
        Dim SelectCmd As New OleDbCommand(QrySQL, DConn)
        Dim DataAdapter As New OleDbDataAdapter(SelectCmd)
        DataAdapter.Fill(DataRs, "personal")
        DConn.Close()

        ' Kept so BtnExport and ButtonPrint can reach the same database without rebuilding the
        ' connection string.
        SqlCmd = QrySQL
        ConStr = QryConStr

        Dim DataT As DataTable = DataRs.Tables("personal")
        Label1.Text = "ระเบียนการใช้ห้องพยาบาลล่าสุด จำนวน " + DataT.Rows.Count.ToString + " ระเบียน"
        Dim tot As Integer = DataT.Rows.Count

        ' With no rows the grid is left unbound, and Columns(8) and Rows(0) would not exist, so
        ' all the sizing and styling stays inside this branch.
        If tot > 0 Then
            BindGrid(DataT)
            DataGridView1.MultiSelect = True
            DataGridView1.DefaultCellStyle.Font = New Font("Tahoma", 16)
            DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Orange
            DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
            Me.DataGridView1.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightPink
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.HotPink
            DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.Yellow
            DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.Blue
            Me.DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.Blue
            DataGridView1.Rows(0).Selected = True
            Dim image As DataGridViewImageColumn

            ' Widths are set by position, so they follow the field order of the select above.
            ' Reordering the select moves these widths onto other columns.
            DataGridView1.Columns(0).Width = 80
            DataGridView1.Columns(1).Width = 100
            DataGridView1.Columns(2).Width = 170
            DataGridView1.Columns(3).Width = 170
            DataGridView1.Columns(4).Width = 160
            DataGridView1.Columns(5).Width = 130
            DataGridView1.Columns(6).Width = 160
            DataGridView1.Columns(7).Width = 200
            Dim col As DataGridViewColumn = DataGridView1.Columns(8)
            col.Width = 80
            Dim row As DataGridViewRow = DataGridView1.Rows(0)
            row.Height = 100
            image = DataGridView1.Columns(8)
            image.ImageLayout = DataGridViewImageCellLayout.Zoom
            image.Description = "Zoomed image layout"

            ' Sets the 100-pixel height on every loaded row, not only the first, so each zoomed
            ' photo gets the same room.
            For Each r As DataGridViewRow In DataGridView1.Rows
                r.Height = 100
            Next
        End If

        Dim SqlCmdx As String
        ' The case combo gets "All" first and then each distinct Command value in alphabetical
        ' order. NULL values give an empty string through ToString and are skipped with the empty
        ' ones, so "All" is the only entry that means no filter.
        SqlCmdx = "SELECT distinct  Personal.Command FROM Personal ORDER BY Personal.command;"
        Dim DataRsx As New DataSet()
        Dim DConnx As New OleDbConnection(QryConStr)
        DConnx.Open()
        Dim SelectCmdx As New OleDbCommand(SqlCmdx, DConnx)
        Dim DataAdapterx As New OleDbDataAdapter(SelectCmdx)
        DataAdapterx.Fill(DataRsx, "personalx")
        DConnx.Close()

        Dim DataTx As DataTable = DataRsx.Tables("personalx")
        CBCommand.Items.Add("All")
        For Each dr As DataRow In DataTx.Rows
            ' The select returns one column, so dr(0) and dr("Command") are the same field.
            If Not String.IsNullOrEmpty(dr(0).ToString()) Then
                CBCommand.Items.Add(dr.Item("Command").ToString())
            End If

        Next
        Dim strr As Integer
        ' "All" is added before any database value, so FindString, which returns the first entry
        ' starting with the text, finds index 0.
        strr = CBCommand.FindString("All")
        CBCommand.SelectedIndex = strr

        ' The dates are text in dd/mm/yyyy form, which does not sort by date, so they are read
        ' unsorted and reordered in code. Each is rewritten as yyyymmdd, sorted, and written back.
        SqlCmdx = "SELECT distinct Personal.Ondate FROM Personal;"
        Dim DataRSY As New DataSet()
        Dim DConnY As New OleDbConnection(QryConStr)
        DConnY.Open()
        Dim SelectCmdY As New OleDbCommand(SqlCmdx, DConnY)
        Dim DataAdapterY As New OleDbDataAdapter(SelectCmdY)
        DataAdapterY.Fill(DataRSY, "personaly")
        DConnY.Close()
        Dim DataTY As DataTable = DataRSY.Tables("personaly")
        CbOndate.Items.Add("All")
        ' The array is sized to the row count. With no rows it is declared with upper bound -1 and
        ' stays empty, so both loops below do nothing.
        Dim DS(DataTY.Rows.Count - 1) As String
        Dim DSR As String
        For i As Integer = 0 To DataTY.Rows.Count - 1
            DSR = DataTY.Rows(i).Item("Ondate").ToString
            ' Expects every OnDate text to have two-digit day and month and a four-digit year at
            ' positions 6–9: "05/03/2566" becomes "25660305". A shorter text makes Substring throw
            ' an ArgumentOutOfRangeException and stops the load.
            DS(i) = DSR.Substring(6, 4) + DSR.Substring(3, 2) + DSR.Substring(0, 2)

        Next

        ' All keys are eight digits, so string order equals date order.
        Array.Sort(DS)
        ' Walking the sorted keys from the end adds the newest date first after "All". "25660305"
        ' goes back to "05/03/2566".
        For i As Integer = DataTY.Rows.Count - 1 To 0 Step -1
            DSR = DS(i).Substring(6, 2) & "/" & DS(i).Substring(4, 2) & "/" & DS(i).Substring(0, 4)

            CbOndate.Items.Add(DSR)

        Next

        Dim OKST As String
        ' A current year above 2557 is used as it stands. A lower year gets 543 added, so 2024
        ' gives 2567. The date built here is then looked up among the combo's entries.
        If DateTime.Now.Year > 2557 Then
            OKST = z2s(DateTime.Now.Day) + "/" + z2s(DateTime.Now.Month) + "/" + z2s(DateTime.Now.Year)
        Else
            OKST = z2s(DateTime.Now.Day) + "/" + z2s(DateTime.Now.Month) + "/" + z2s(DateTime.Now.Year + 543)
        End If

        ' Index 0 is "All", so only a result above 0 is a real date match. FindString returns -1
        ' when today's date has no records, and the code then falls back to "All".
        strr = CbOndate.FindString(OKST)
        If strr > 0 Then
            CbOndate.SelectedIndex = strr
        Else
            strr = CbOndate.FindString("All")
            CbOndate.SelectedIndex = strr
        End If

        ' Fills the details combo the same way as the case combo: "All" first, then each non-empty
        ' distinct Comment in sorted order.
        SqlCmdx = "SELECT distinct  Personal.Comment FROM Personal ORDER BY Personal.Comment;"
        Dim DataRsz As New DataSet()
        Dim DConnZ As New OleDbConnection(QryConStr)
        DConnZ.Open()
        Dim SelectCmdZ As New OleDbCommand(SqlCmdx, DConnZ)
        Dim DataAdapterZ As New OleDbDataAdapter(SelectCmdZ)
        DataAdapterZ.Fill(DataRsz, "personalz")
        DConnZ.Close()

        Dim DataTz As DataTable = DataRsz.Tables("personalz")
        CBComment.Items.Add("All")
        For Each dr As DataRow In DataTz.Rows
            If Not String.IsNullOrEmpty(dr("Comment").ToString()) Then
                CBComment.Items.Add(dr.Item("Comment").ToString())
            End If

        Next
        strr = CBComment.FindString("All")
        CBComment.SelectedIndex = strr

    End Sub
    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        ' Stops the timer before closing so no tick can start another database read while the form
        ' goes away.
        TimerForShow.Enabled = False
        Me.Close()

    End Sub

    Private Sub TimerForShow_Tick(sender As System.Object, e As System.EventArgs) Handles TimerForShow.Tick
        ' Each tick runs the full ButtonRead handler, so the automatic refresh uses whatever date,
        ' case, details and record count are chosen at that moment.
        ButtonRead.PerformClick()

    End Sub


    ''' <summary>
    ''' The scroll bar value is the refresh period in seconds. A value of 5 gives an interval of
    ''' 5000 ms and the label "5 วิ". At 0 the timer stops and the label keeps its last text.
    ''' </summary>
    Private Sub TimerScroll_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles TimerScroll.Scroll
        If TimerScroll.Value = 0 Then
            TimerForShow.Enabled = False
            Exit Sub
        End If
        TimerForShow.Enabled = True
        TimerForShow.Interval = TimerScroll.Value * 1000
        LabelStatus.Text = "เวลาวนรอบ " + (TimerForShow.Interval / 1000).ToString + " วิ"
    End Sub
    ''' <summary>
    ''' Writes the grid's current contents as XML, using the grid column names as element names.
    ''' </summary>
    Private Sub DATAGRIDVIEW_TO_XML(ByVal DGV As DataGridView)
        Try

            Dim j As Integer
            Dim i As Integer
            Dim R As DataRow
            Dim DS As DataSet
            Dim DT_EXCEL As DataTable
            Dim FileToSave As String

            DT_EXCEL = New DataTable()
            ' Every column becomes a string column named after the grid column, so the XML element
            ' names are the grid's column names rather than the database field names.
            For j = 0 To DGV.ColumnCount - 1
                DT_EXCEL.Columns.Add(DGV.Columns(j).Name)
            Next
            For i = 0 To DGV.Rows.Count - 1
                R = DT_EXCEL.NewRow()
                For j = 0 To DGV.ColumnCount - 1
                    ' A cell whose Value is Nothing throws on ToString; the empty Catch leaves
                    ' that field unset and goes on. A photo cell holding a Byte() is written as
                    ' its type name, not as its bytes.
                    Try
                        R(DT_EXCEL.Columns(j).ColumnName) = DGV.Rows(i).Cells(j).Value.ToString
                    Catch ex As Exception
                    End Try
                Next
                DT_EXCEL.Rows.Add(R)
            Next

            DT_EXCEL.AcceptChanges()

            ' Adding the unnamed table to a DataSet gives it the default name "Table1".
            ' DataTable.WriteXml needs a table name and refuses a table without one.
            DS = New DataSet
            DS.Tables.Add(DT_EXCEL)

            FileToSave = ""
            ' The name is ddMMyyyy-HHmmss in 24-hour time, in the startup folder, with the year as
            ' DateTime reports it. For example, 5 March 2024 at 09:07:03 gives
            ' "05032024-090703.XML".
            FileToSave = Application.StartupPath() + "\" + Me.z2s(DateTime.Now.Day) + z2s(DateTime.Now.Month) + z2s(DateTime.Now.Year) + "-" + z2s(DateTime.Now.Hour) + z2s(DateTime.Now.Minute) + z2s(DateTime.Now.Second) + ".XML"
            DT_EXCEL.WriteXml(FileToSave)

            MsgBox("Export File To " + FileToSave)

        Catch ex As Exception
            ' Any failure, including a failed write, shows the full exception text and returns
            ' without stopping the export that follows in BtnExport.
            MsgBox(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Pads one-digit values to two characters and returns larger values unchanged, relying on
    ''' implicit Integer-to-String conversion: 7 gives "07", 12 gives "12", 2024 gives "2024".
    ''' </summary>
    Function z2s(ByVal i As Integer) As String
        If i < 10 Then
            Return "0" & i
        Else
            Return i
        End If
    End Function

    Private Sub BtnExport_Click(sender As System.Object, e As System.EventArgs) Handles BtnExport.Click
        ' The XML copy holds what the grid shows, photo column included. The Excel copy below
        ' comes from a fresh query without the photo. Each file name reads the clock on its own,
        ' so the two can differ by a second.
        DATAGRIDVIEW_TO_XML(Me.DataGridView1)
        Dim FileToSave As String
        FileToSave = Application.StartupPath() + "\" + Me.z2s(DateTime.Now.Day) + z2s(DateTime.Now.Month) + z2s(DateTime.Now.Year) + "-" + z2s(DateTime.Now.Hour) + z2s(DateTime.Now.Minute) + z2s(DateTime.Now.Second) + ".XLS"
        Dim StrOND As String = CbOndate.Text
        Dim StrCMD As String = CBCommand.Text
        Dim StrCMT As String = CBComment.Text

        Dim ETXt As String = ""
        Dim EQLCmd As String = ""
        Dim QryParams As New List(Of String)

        ' A record count of 0 drops TOP, so every matching row is exported.
        If NumbRecord.Value = 0 Then
            EQLCmd = "SELECT pCounter ,Prefix,FirstName,LastName,OnDate,OnTime,Command,Comment  FROM personal "
        Else
            EQLCmd = "SELECT top " + NumbRecord.Value.ToString + " pCounter  ,Prefix ,FirstName ,LastName,OnDate ,OnTime ,Command ,Comment  FROM personal "

        End If

        ' "All" still adds a clause so the WHERE always exists and the following "and" clauses
        ' stay valid. For the date and the case it also leaves out rows whose field is empty, and
        ' rows where it is NULL, since NULL <> '' is not true; for the details it leaves out none.
        If StrOND = "All" Then
            EQLCmd = EQLCmd + " where (OnDate <> '') "
        Else
            EQLCmd = EQLCmd + " where (OnDate = ?) "
            QryParams.Add(StrOND)
        End If

        If StrCMD = "All" Then
            EQLCmd = EQLCmd + " and (Command <> '') "
        Else
            EQLCmd = EQLCmd + " and (Command = ?) "
            QryParams.Add(StrCMD)
        End If
        If StrCMT = "All" Then
            EQLCmd = EQLCmd + " and (1 = 1) "
        Else
            EQLCmd = EQLCmd + " and (Comment = ?) "
            QryParams.Add(StrCMT)
        End If


        EQLCmd = EQLCmd + " ORDER BY pcounter DESC"
        ' Stored in the shared field, then executed from it right away.
        SqlCmd = EQLCmd

        Dim DataRs As New DataSet()
        Dim DConn As New OleDbConnection(ConStr)
        DConn.Open()
        Dim SelectCmd As New OleDbCommand(SqlCmd, DConn)
        ' OLE DB matches "?" placeholders by position, not by name. The values were added in
        ' clause order (date, case, details), and only for filters that are not "All", so the list
        ' lines up with the placeholders actually in the text.
        For Each QryParam As String In QryParams
            SelectCmd.Parameters.AddWithValue("?", QryParam)
        Next
        Dim DataAdapter As New OleDbDataAdapter(SelectCmd)
        DataAdapter.Fill(DataRs, "personal")
        DConn.Close()

        Dim DataT As DataTable = DataRs.Tables("personal")

        ' ExportToExcel may stop early if the user refuses to replace an existing file of the same
        ' name.
        ExportToExcel(DataT, FileToSave)

    End Sub

    ''' <summary>
    ''' Rebuilds the path and connection string as Load does, so an edited datapath.txt takes effect
    ''' on the next read or timer tick. It then runs the filtered select with the photo and
    ''' refreshes the grid and label.
    ''' </summary>
    Private Sub ButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRead.Click
        Dim StrOND As String = CbOndate.Text
        Dim StrCMD As String = CBCommand.Text
        Dim StrCMT As String = CBComment.Text
        Dim EQLCmd As String = ""
        Dim QryParams As New List(Of String)

        Dim QrySQL As String = ""
        Dim QryConStr As String = ""

        Dim filepath As String = Application.StartupPath()
        Dim path As String = Application.StartupPath + "\datapath.txt"

        If File.Exists(path) Then
            filepath = My.Computer.FileSystem.ReadAllText(path).Trim
        End If


        filedata = filepath + "\NIDData.accdb"
        QryConStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + filedata + ";Jet OLEDB:Database Password=" + "YOUR_DB_PASSWORD" + ";Persist Security Info=False"

        ' A record count of 0 means no TOP limit, so every matching row is read.
        If NumbRecord.Value = 0 Then
            EQLCmd = "SELECT pCounter as [ลำดับที่] ,Prefix as [คำนำหน้า],FirstName as [ชื่อตัว],LastName as [นามสกุล],OnDate as [วันที่],OnTime as [เวลา],Command as [กรณี],Comment as [รายละเอียด],Photograph as [ภาพ] FROM personal "
        Else
            EQLCmd = "SELECT top " + NumbRecord.Value.ToString + " pCounter as [ลำดับที่] ,Prefix as [คำนำหน้า],FirstName as [ชื่อตัว],LastName as [นามสกุล],OnDate as [วันที่],OnTime as [เวลา],Command as [กรณี],Comment as [รายละเอียด],Photograph as [ภาพ] FROM personal "

        End If

        If StrOND = "All" Then
            EQLCmd = EQLCmd + " where (OnDate <> '') "
        Else
            EQLCmd = EQLCmd + " where (OnDate = ?) "
            QryParams.Add(StrOND)
        End If

        If StrCMD = "All" Then
            EQLCmd = EQLCmd + " and (Command <> '') "
        Else
            EQLCmd = EQLCmd + " and (Command = ?) "
            QryParams.Add(StrCMD)
        End If
        If StrCMT = "All" Then
            EQLCmd = EQLCmd + " and (1 = 1) "
        Else
            EQLCmd = EQLCmd + " and (Comment = ?) "
            QryParams.Add(StrCMT)
        End If


        EQLCmd = EQLCmd + " ORDER BY pcounter DESC"
        QrySQL = EQLCmd

        Dim DataRs As New DataSet()
        Dim DConn As New OleDbConnection(QryConStr)
        DConn.Open()
        Dim SelectCmd As New OleDbCommand(QrySQL, DConn)
        ' Same positional rule as in BtnExport: values are added in the order date, case, details,
        ' and only for filters not set to "All".
        For Each QryParam As String In QryParams
            SelectCmd.Parameters.AddWithValue("?", QryParam)
        Next
        Dim DataAdapter As New OleDbDataAdapter(SelectCmd)
        DataAdapter.Fill(DataRs, "personal")
        DConn.Close()
        ' Stored only after a successful fill, so Export and Print use the connection of the last
        ' read that worked.
        SqlCmd = QrySQL
        ConStr = QryConStr

        Dim DataT As DataTable = DataRs.Tables("personal")
        Label1.Text = "ระเบียนการใช้ห้องพยาบาลตรวจสอบวันที่ [" + StrOND + "] จากกรณี [" + StrCMD + "] รายละเอียด [" + StrCMT + "] จำนวน " + DataT.Rows.Count.ToString + " ระเบียน"
        Dim cou As Integer = 0
        Dim tot As Integer = DataT.Rows.Count
        ' Overwrites the displayed counter with the row's 1-based position. The newest row shows 1
        ' and the tenth shows 10, whatever its pCounter value is in the database.
        For cou = 0 To tot - 1
            DataT.Rows(cou).Item("ลำดับที่") = cou + 1

        Next
        If tot > 0 Then
            BindGrid(DataT)
            DataGridView1.MultiSelect = True
            DataGridView1.DefaultCellStyle.Font = New Font("Tahoma", 16)
            DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Orange
            DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
            Me.DataGridView1.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightPink
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.HotPink
            DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.Yellow
            DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.Blue
            Me.DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.Blue
            DataGridView1.Rows(0).Selected = True
            Dim image As DataGridViewImageColumn

            DataGridView1.Columns(0).Width = 80
            DataGridView1.Columns(1).Width = 100
            DataGridView1.Columns(2).Width = 170
            DataGridView1.Columns(3).Width = 170
            DataGridView1.Columns(4).Width = 160
            DataGridView1.Columns(5).Width = 130
            DataGridView1.Columns(6).Width = 160
            DataGridView1.Columns(7).Width = 200
            Dim col As DataGridViewColumn = DataGridView1.Columns(8)
            col.Width = 80
            Dim row As DataGridViewRow = DataGridView1.Rows(0)
            row.Height = 100
            ' The photo's column is an image column, which is what allows this cast; Zoom fits
            ' each photo into the 100-pixel rows.
            image = DataGridView1.Columns(8)
            image.ImageLayout = DataGridViewImageCellLayout.Zoom
            image.Description = "Zoomed image layout"

            For Each r As DataGridViewRow In DataGridView1.Rows
                r.Height = 100
            Next
        Else
            ' An empty result is still bound so the grid drops the previous rows. Sizing is
            ' skipped because Rows(0) would not exist, and BindGrid is bypassed, so no image
            ' column is added.
            DataGridView1.DataSource = DataT
        End If

        ' Print and statistics become available after any read, even one that returned no rows.
        ButtonPrint.Enabled = True
        ButtonStat.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the given SQL against the database and appends the row count to the current label text,
    ''' so each call lengthens it. When the first row's first field differs from LabelFrom, it moves
    ''' that label's value to LabelTo, rebinds and styles the grid, selects newer rows, and plays a
    ''' beep.
    ''' </summary>
    Private Sub ShowData(ByVal SqlCmdx As String)
        Dim ConStr As String = ""

        Dim filepath As String = Application.StartupPath()
        Dim path As String = Application.StartupPath + "\datapath.txt"

        If File.Exists(path) Then
            filepath = My.Computer.FileSystem.ReadAllText(path).Trim
        End If


        filedata = filepath + "\NIDData.accdb"
        ConStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + filedata + ";Jet OLEDB:Database Password=" + "YOUR_DB_PASSWORD" + ";Persist Security Info=False"

        Dim DataRs As New DataSet()
        Dim DConn As New OleDbConnection(ConStr)
        DConn.Open()
        Dim SelectCmd As New OleDbCommand(SqlCmdx, DConn)
        Dim DataAdapter As New OleDbDataAdapter(SelectCmd)
        DataAdapter.Fill(DataRs, "personal")
        DConn.Close()

        Dim DataT As DataTable = DataRs.Tables("personal")
        Label1.Text = Label1.Text + " จำนวน " + DataT.Rows.Count.ToString + " ระเบียน"
        Dim cou As Integer = 0
        Dim tot As Integer = DataT.Rows.Count
        ' Numbers the first field from 0. D0(0) below is read after this loop, so it holds the
        ' value written here for row 0.
        For cou = 0 To tot - 1
            DataRs.Tables("personal").Rows(cou).Item(0) = cou

        Next
        If tot > 0 Then
            Dim D0 As DataRow = DataT.Rows(0)
            If D0(0).ToString.Trim <> LabelFrom.Text.Trim Then

                LabelTo.Text = LabelFrom.Text
                LabelFrom.Text = D0(0).ToString.Trim
                ' Binds directly instead of through BindGrid, so existing columns are not cleared
                ' first and the image cast at index 8 depends on the column the grid ends up with
                ' there.
                DataGridView1.DataSource = DataT
                DataGridView1.MultiSelect = True
                DataGridView1.DefaultCellStyle.Font = New Font("Tahoma", 16)
                DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Orange
                DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
                Me.DataGridView1.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
                DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightPink
                DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.HotPink
                DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.Yellow
                DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.Blue
                Me.DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.Blue
                DataGridView1.Rows(0).Selected = True
                Dim image As DataGridViewImageColumn

                DataGridView1.Columns(0).Width = 80
                DataGridView1.Columns(1).Width = 100
                DataGridView1.Columns(2).Width = 170
                DataGridView1.Columns(3).Width = 170
                DataGridView1.Columns(4).Width = 160
                DataGridView1.Columns(5).Width = 130
                DataGridView1.Columns(6).Width = 160
                DataGridView1.Columns(7).Width = 200
                Dim col As DataGridViewColumn = DataGridView1.Columns(8)
                col.Width = 80
                Dim row As DataGridViewRow = DataGridView1.Rows(0)
                row.Height = 100
                image = DataGridView1.Columns(8)
                image.ImageLayout = DataGridViewImageCellLayout.Zoom
                image.Description = "Zoomed image layout"

                For Each r As DataGridViewRow In DataGridView1.Rows
                    r.Height = 100
                Next

                For cou = 0 To tot - 1
                    ' Compares as strings, not numbers, so "9" counts as greater than "10". Each
                    ' row whose trimmed first field sorts after LabelTo is added to the selection.
                    If DataT.Rows(cou).Item(0).ToString.Trim > LabelTo.Text.Trim Then
                        DataGridView1.Rows(cou).Selected = True
                    End If

                Next
                filedata = Application.StartupPath + "\PCBEEP.WAV"
                ' Plays without waiting, so the form stays responsive while the sound runs. The
                ' path is taken from the startup folder, not from datapath.txt.
                My.Computer.Audio.Play(filedata, AudioPlayMode.Background)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Builds the same filtered select as BtnExport, without the photo, and runs it with the stored
    ''' connection string. It then prints one report per group of ten rows, filling each row's
    ''' formula fields by its position within the group.
    ''' </summary>
    Private Sub ButtonPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrint.Click
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim kk As Integer
        Dim StartPoint As Integer
        Dim EndPoint As Integer
        Dim ISTF As Integer
        Dim RowIdx As Integer
        Dim LHP As Integer
        Dim Rn As Integer
        Dim MOD1 As Integer
        Dim Line1 As String

        Dim StrOND As String = CbOndate.Text
        Dim StrCMD As String = CBCommand.Text
        Dim StrCMT As String = CBComment.Text

        Dim ETXt As String = ""
        Dim EQLCmd As String = ""
        Dim QryParams As New List(Of String)
        Line1 = ""

        If NumbRecord.Value = 0 Then
            EQLCmd = "SELECT pCounter ,Prefix,FirstName,LastName,OnDate,OnTime,Command,Comment  FROM personal "
        Else
            EQLCmd = "SELECT top " + NumbRecord.Value.ToString + " pCounter  ,Prefix ,FirstName ,LastName,OnDate ,OnTime ,Command ,Comment  FROM personal "

        End If

        If StrOND = "All" Then
            EQLCmd = EQLCmd + " where (OnDate <> '') "
        Else
            EQLCmd = EQLCmd + " where (OnDate = ?) "
            QryParams.Add(StrOND)
        End If

        If StrCMD = "All" Then
            EQLCmd = EQLCmd + " and (Command <> '') "
        Else
            EQLCmd = EQLCmd + " and (Command = ?) "
            QryParams.Add(StrCMD)
        End If
        If StrCMT = "All" Then
            EQLCmd = EQLCmd + " and (1 = 1) "
        Else
            EQLCmd = EQLCmd + " and (Comment = ?) "
            QryParams.Add(StrCMT)
        End If


        EQLCmd = EQLCmd + " ORDER BY pcounter DESC"
        SqlCmd = EQLCmd
        Line1 = "ระเบียนข้อมูลประจำวันที่ " + StrOND
        ' The report file is looked up in the current working directory, not the startup folder.
        ' The two differ if the working directory has changed.
        Dim FileNameR As String = System.Environment.CurrentDirectory + "\lists-check.rpt"


        Dim DataRs As New DataSet()
        Dim DConn As New OleDbConnection(ConStr)
        DConn.Open()
        Dim SelectCmd As New OleDbCommand(SqlCmd, DConn)
        For Each QryParam As String In QryParams
            SelectCmd.Parameters.AddWithValue("?", QryParam)
        Next
        Dim DataAdapter As New OleDbDataAdapter(SelectCmd)
        DataAdapter.Fill(DataRs, "personal")
        DConn.Close()

        Dim DataT As DataTable = DataRs.Tables("personal")
        Rn = DataT.Rows.Count
        ISTF = 0
        RowIdx = 0
        StartPoint = 0
        EndPoint = 0
        kk = 0
        LHP = 0
        MOD1 = 0


        ' Rounds the page count up: 23 rows gives 2 full pages plus 1, covering rows 1–10, 11–20
        ' and 21–23.
        kk = Rn \ 10
        If Rn Mod 10 > 0 Then
            kk = kk + 1
        End If
        For LHP = 1 To kk
            StartPoint = (LHP - 1) * 10 + 1
            EndPoint = StartPoint + 10 - 1
            ' Clamps the last page to the rows that exist, so with 23 rows page 3 stops at row 23.
            If EndPoint > Rn Then EndPoint = Rn
            ' Reloading the report file for each page starts it from the file's own formula texts.
            ' Slots left unfilled on a short last page therefore do not show the previous page's
            ' rows.
            rptDoc.Load(FileNameR)
            rptDoc.Refresh()

            For ISTF = StartPoint To EndPoint
                RowIdx = ISTF - 1
                ' StartPoint is reused to hold this row's 1-based number for the "p" fields.
                ' Changing it here does not affect the loop, because VB evaluates the For bounds
                ' once before the first pass.
                StartPoint = RowIdx + 1
                ' Picks the slot on the page: row 1 goes to slot 1, row 13 to slot 3, and row 10
                ' or 20 to 0, which the Case 0 branch prints as slot 10.
                MOD1 = (RowIdx + 1) Mod 10

                Dim DataR As DataRow = DataT.Rows(RowIdx)

                ' Each value is wrapped in single quotes so the report treats it as a text
                ' literal.
                rptDoc.DataDefinition.FormulaFields("line1").Text = "'" + Line1 + "'"

                ' Field mapping by select position: 1 and 2 (prefix and first name) are joined
                ' with no space into n?1, 3 goes to n?2, 4 (date) to d?2, 5 (time) to d?1, 6 to
                ' c?1 and 7 to c?2.
                Select Case (MOD1)
                    Case 1
                        rptDoc.DataDefinition.FormulaFields("p1").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n11").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n12").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d12").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d11").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c11").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c12").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 2
                        rptDoc.DataDefinition.FormulaFields("p2").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n21").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n22").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d22").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d21").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c21").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c22").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 3
                        rptDoc.DataDefinition.FormulaFields("p3").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n31").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n32").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d32").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d31").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c31").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c32").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 4
                        rptDoc.DataDefinition.FormulaFields("p4").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n41").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n42").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d42").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d41").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c41").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c42").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 5
                        rptDoc.DataDefinition.FormulaFields("p5").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n51").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n52").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d52").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d51").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c51").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c52").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 6
                        rptDoc.DataDefinition.FormulaFields("p6").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n61").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n62").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d62").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d61").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c61").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c62").Text = "'" + DataR.Item(7).ToString.Trim + "'"

                    Case 7
                        rptDoc.DataDefinition.FormulaFields("p7").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n71").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n72").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d72").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d71").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c71").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c72").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 8
                        rptDoc.DataDefinition.FormulaFields("p8").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n81").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n82").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d82").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d81").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c81").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c82").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 9
                        rptDoc.DataDefinition.FormulaFields("p9").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n91").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n92").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d92").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d91").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c91").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c92").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                    Case 0
                        rptDoc.DataDefinition.FormulaFields("p10").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n01").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n02").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d02").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d01").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c01").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c02").Text = "'" + DataR.Item(7).ToString.Trim + "'"

                    Case 10
                        rptDoc.DataDefinition.FormulaFields("p10").Text = "'" + StartPoint.ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n01").Text = "'" + DataR.Item(1).ToString.Trim + DataR.Item(2).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("n02").Text = "'" + DataR.Item(3).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d02").Text = "'" + DataR.Item(4).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("d01").Text = "'" + DataR.Item(5).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c01").Text = "'" + DataR.Item(6).ToString.Trim + "'"
                        rptDoc.DataDefinition.FormulaFields("c02").Text = "'" + DataR.Item(7).ToString.Trim + "'"
                End Select
            Next
            ' Prints one collated copy, and the start and end pages of 0 print every page of this
            ' report.
            rptDoc.PrintToPrinter(1, True, 0, 0)
            ' Closed before the next page's Load reuses the same document object.
            rptDoc.Close()
        Next
    End Sub

    Private Sub ExportToExcel(ByVal dtTemp As DataTable, ByVal filepath As String)
        Dim FilePathToExport As String = filepath
        Dim row As DataRow
        Dim col As DataColumn
        Dim dt As DataTable
        Dim r As Integer
        Dim c As Integer

        If File.Exists(FilePathToExport) Then
            ' The default button is No, so pressing Enter keeps the existing file and cancels the
            ' export.
            If MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                File.Delete(FilePathToExport)
            Else
                Exit Sub
            End If
        End If

        Dim xcelApp As New Microsoft.Office.Interop.Excel.Application
        Dim xclWkb As Microsoft.Office.Interop.Excel.Workbook
        Dim xclWks As Microsoft.Office.Interop.Excel.Worksheet

        ' A new Excel instance with a new workbook is created on each export, and all of them are
        ' released in the Finally below.
        xclWkb = xcelApp.Workbooks.Add
        xclWks = xclWkb.ActiveSheet
        Try
            dt = dtTemp
            c = 0 : r = 0

            ' add columns name
            If (CheckBox1.Checked) Then
                ' Header names go into row 1 only when CheckBox1 is checked. Data always starts on
                ' row 2, so row 1 stays blank when it is unchecked.
                For Each col In dt.Columns
                    c = c + 1
                    xclWks.Cells(1, c) = col.ColumnName
                Next
            End If

            ' add row detail data
            For Each row In dt.Rows
                r = r + 1
                c = 0
                For Each col In dt.Columns
                    c = c + 1
                    ' Excel cells are 1-based, and r + 1 leaves row 1 for the header: the first
                    ' data row has r = 1 and lands in row 2.
                    xclWks.Cells(r + 1, c) = row(col.ColumnName)
                Next
            Next

            xclWks.Columns.AutoFit()
            xclWkb.SaveAs(FilePathToExport)
        Finally
            ' Cleanup runs even when filling or saving fails. It releases the sheet, closes the
            ' workbook without saving again, quits Excel, and forces a collection so the released
            ' COM wrappers are finalised.
            ReleaseObject(xclWks)

            xclWkb.Close(False)
            ReleaseObject(xclWkb)

            xcelApp.Quit()
            ReleaseObject(xcelApp)

            GC.Collect()
        End Try

        ' Reached only when no exception occurred. An error in the Try rises to BtnExport after
        ' the Finally cleanup has run.
        MessageBox.Show("File Export Successfully!" + vbNewLine + filepath)
    End Sub

    Private Sub ReleaseObject(ByVal o As Object)
        Try
            ' ReleaseComObject returns the remaining count of references on the wrapper, so the
            ' loop releases until it reaches 0. Any exception, such as the one for an object that
            ' is not a COM object, is swallowed.
            While Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0

            End While
        Catch

        Finally
            ' The parameter is ByVal, so this clears only the method's own copy; the caller's
            ' variable still holds its reference.
            o = Nothing
        End Try
    End Sub

End Class
