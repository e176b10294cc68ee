' Shows the `personal` table of an Access database in a grid, and deletes or exports its rows.
' Load and each TimerForShow tick read a folder from datapath.txt (or use the startup folder) and
' store the database path in `filedata`. The two delete buttons later reuse that path. The scroll
' bar sets how often the timer reloads the grid, or stops it. Both delete buttons close the form
' once their command has run.
Imports System
Imports System.IO
Imports System.IO.File

Public Class Form2
    ''' <summary>
    ''' Holds the full database path from the latest Load or tick, so the delete handlers act on
    ''' whichever database was most recently shown.
    ''' </summary>
    Dim filedata As String = ""

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Centres the form on the screen by halving the spare space on each axis; for example,
            ' a screen 768 high and a form 400 high give Top = 184.
            .Top = (My.Computer.Screen.Bounds.Size.Height - .Height) / 2
            .Left = (My.Computer.Screen.Bounds.Size.Width - .Width) / 2
        End With
        Dim sqlstr As String
        Dim constr As String
        Dim pathfile As String = Application.StartupPath
        Dim readfile As String = Application.StartupPath & "\datapath.txt"
        If System.IO.File.Exists(readfile) Then
            ' Trim strips a trailing newline or spaces from the file, which would otherwise
            ' corrupt the joined path.
            pathfile = My.Computer.FileSystem.ReadAllText(readfile).Trim
        End If
        filedata = pathfile & "\NIDData.accdb"
        ' Load names its columns, while the timer uses SELECT *, so the grid's columns can change
        ' after the first tick.
        sqlstr = "SELECT pCounter,NID_CardNO,OnDate,OnTime,PIN,Prefix,FirstName,LastName,TSex,BIRTHDAY,Command,Comment,EPREFIX,EFIRSTNAME,ELASTNAME,P_NO,P_GROUP,P_TROK,P_SOI,P_STREET,P_TUMBOL,P_AMPHUR,P_PROVINCE,DateOfIssue,DateOfExpiry,CardFrom FROM personal ORDER BY pcounter DESC"
        constr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=DB_PASSWORD;Persist Security Info=False"
        Dim dataSet As New DataSet
        Dim dadap As System.Data.OleDb.OleDbDataAdapter
        Dim connect As New System.Data.OleDb.OleDbConnection(constr)
        Using connect
            connect.Open()
            Dim oleDbCommand1 As New System.Data.OleDb.OleDbCommand(sqlstr, connect)
            dadap = New System.Data.OleDb.OleDbDataAdapter(oleDbCommand1)
            dadap.Fill(dataSet, "personal")
            connect.Close()
        End Using
        Dim dtab As DataTable
        dtab = dataSet.Tables("personal")
        ' The record count shown is the number of rows the adapter filled.
        Label1.Text = "Personal Data From " & filedata & "   " & dtab.Rows.Count.ToString & " Records"
        DataGridView1.RowTemplate.Height = 25
        DataGridView1.DataSource = dtab
        DataGridView1.RowHeadersDefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Bold)
        DataGridView1.DefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Regular)

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Stopping the timer first means no tick can reload the grid while the form is closing.
        TimerForShow.Enabled = False
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim constr As String
        constr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=DB_PASSWORD;Persist Security Info=False"
        Dim oleConn As New System.Data.OleDb.OleDbConnection(constr)
        Dim oleCmd As New System.Data.OleDb.OleDbCommand
        oleCmd.Connection = oleConn
        oleCmd.CommandType = CommandType.Text
        ' Both bounds are inclusive; for example, 5 and 8 remove counters 5, 6, 7 and 8.
        oleCmd.CommandText = "DELETE FROM personal where pcounter >= ? and pcounter <= ?"
        ' OleDb binds "?" placeholders by position, not by name, so these two AddWithValue calls
        ' must stay in this order. Empty or non-numeric text shows CDbl's message, and nothing is
        ' deleted.
        Try
            oleCmd.Parameters.AddWithValue("@fromCounter", CDbl(TextBox1.Text.Trim))
            oleCmd.Parameters.AddWithValue("@toCounter", CDbl(TextBox2.Text.Trim))
        Catch ex As InvalidCastException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Using oleConn
            oleConn.Open()
            oleCmd.ExecuteNonQuery()
        End Using
        Me.Close()
    End Sub

    Private Sub TimerForShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerForShow.Tick


        ' Re-reading datapath.txt on every tick lets an edited path take effect without reopening
        ' the form.
        Dim pathfile As String = Application.StartupPath

        Dim readfile As String = Application.StartupPath & "\datapath.txt"
        If System.IO.File.Exists(readfile) Then
            pathfile = My.Computer.FileSystem.ReadAllText(readfile).Trim
        End If
        filedata = pathfile & "\NIDData.accdb"
        Dim sqlstr As String
        Dim constr As String
        sqlstr = "SELECT * FROM personal ORDER BY pcounter DESC"
        constr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=DB_PASSWORD;Persist Security Info=False"
        Dim dataSet As New DataSet
        Dim connect As New System.Data.OleDb.OleDbConnection(constr)
        Using connect
            connect.Open()
            Dim oleDbCommand1 As New System.Data.OleDb.OleDbCommand(sqlstr, connect)
            Dim dadap As System.Data.OleDb.OleDbDataAdapter
            dadap = New System.Data.OleDb.OleDbDataAdapter(oleDbCommand1)
            dadap.Fill(dataSet, "personal")
            connect.Close()
        End Using
        Dim dtab As DataTable
        dtab = dataSet.Tables("personal")
        Label1.Text = "Personal Data From " & filedata & "   " & dtab.Rows.Count.ToString & " Records"
        ' Binding a new DataTable replaces the earlier one, so rows deleted elsewhere disappear
        ' from the grid.
        DataGridView1.DataSource = dtab
        DataGridView1.RowHeadersDefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Bold)
        DataGridView1.DefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Regular)
        DataGridView1.RowTemplate.Height = 25

    End Sub

    Private Sub TimerScroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TimerScroll.Scroll
        ' A value of 0 stops reloading, and LabelStatus keeps its last text.
        If TimerScroll.Value = 0 Then
            TimerForShow.Enabled = False
        Else
            TimerForShow.Enabled = True
            ' The scroll value is in seconds and Interval is in milliseconds; a value of 3 gives
            ' 3000 ms and shows "Time Delay 3s".
            TimerForShow.Interval = TimerScroll.Value * 1000
            LabelStatus.Text = "Time Delay " & (TimerForShow.Interval / 1000).ToString & "s"
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim ans As Integer
        ans = MessageBox.Show("ต้องการลบระเบียน CheckIN ทั้งหมดทิ้งแน่นอน ?", "Delete All Record", MessageBoxButtons.YesNo)

        ' This works because MessageBox returns DialogResult.Yes, which has the same value (6) as
        ' MsgBoxResult.Yes.
        If ans = MsgBoxResult.Yes Then
            Dim constr As String
            constr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filedata & ";Jet OLEDB:Database Password=DB_PASSWORD;Persist Security Info=False"
            Dim oleConn As New System.Data.OleDb.OleDbConnection(constr)
            Dim oleCmd As New System.Data.OleDb.OleDbCommand
            oleCmd.Connection = oleConn
            oleCmd.CommandType = CommandType.Text
            ' With no WHERE clause, every row of `personal` is removed.
            oleCmd.CommandText = "DELETE FROM personal"
            Using oleConn
                oleConn.Open()
                oleCmd.ExecuteNonQuery()
            End Using
            Me.Close()
        End If

    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        DATAGRIDVIEW_TO_XML(DataGridView1)
    End Sub
    ''' <summary>
    ''' Copies the grid's current contents as text into a new table and writes it as XML into the
    ''' startup folder.
    ''' </summary>
    Private Sub DATAGRIDVIEW_TO_XML(ByVal DGV As DataGridView)
        Try

            Dim DT As DataTable = New DataTable

            For w_index As Integer = 0 To DGV.ColumnCount - 1
                ' Each new column takes the grid column's Name, and that name becomes the element
                ' name in the XML.
                DT.Columns.Add(DGV.Columns(w_index).Name)
            Next
            Dim DR As DataRow
            For w_index As Integer = 0 To DGV.Rows.Count - 1
                DR = DT.NewRow
                For w_Cindex As Integer = 0 To DGV.ColumnCount - 1
                    Try
                        ' Any cell whose Value is Nothing throws on ToString. The empty Catch then
                        ' leaves that field unset and carries on with the next cell.
                        DR(DT.Columns(w_Cindex).ColumnName) = DGV.Rows(w_index).Cells(w_Cindex).Value.ToString
                    Catch ex As Exception
                    End Try
                Next
                DT.Rows.Add(DR)
            Next
            DT.AcceptChanges()

            Dim DSC As DataSet = New DataSet
            ' Adding the table to a DataSet gives the unnamed table a default name, which
            ' DataTable.WriteXml needs before it can write.
            DSC.Tables.Add(DT)
            Dim pathF As String = ""
            ' The file name follows the pattern ddMMyyyy-HHmmss.XML from the current time. Files
            ' written within the same second therefore overwrite each other.
            pathF = Application.StartupPath & "\" & Me.z2s(Now.Day) & z2s(Month(Now)) & z2s(Year(Now)) & "-" & z2s(Hour(Now)) & z2s(Minute(Now)) & z2s(Second(Now)) & ".XML"
            DT.WriteXml(pathF)
            MsgBox("Export File To " & pathF)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Pads values below 10 with a leading zero, so 5 becomes "05" and 12 stays "12". This keeps
    ''' every date and time part of the export name at a fixed width.
    ''' </summary>
    Function z2s(ByVal i As Integer) As String
        If i < 10 Then
            z2s = "0" & CStr(i)
        Else
            z2s = CStr(i)
        End If
    End Function
End Class
