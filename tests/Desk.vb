Imports System.Reflection

''' <summary>
''' The desk each test works at: the program's folder (the runner runs beside its files), a new
''' data folder named by datapath.txt, an empty stand-in reader, an empty stand-in printer, and an
''' operator who answers every message box.
''' </summary>
Public MustInherit Class Desk
    Implements IDisposable

    Protected ReadOnly ProgramFolder As String = Application.StartupPath
    Protected ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "nid-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly PrinterJobs As String = Path.Combine(DataFolder, "jobs")
    ''' <summary>The texts of the message boxes shown so far.</summary>
    Protected ReadOnly Messages As New List(Of String)
    ''' <summary>What the operator answers to the message boxes.</summary>
    Protected Answer As DialogResult = DialogResult.OK
    Private ReadOnly madeFiles As New List(Of String)

    Protected Sub New()
        Directory.CreateDirectory(PrinterJobs)
        File.Copy(Path.Combine(ProgramFolder, "NIDData.accdb"), Path.Combine(DataFolder, "NIDData.accdb"))
        WriteProgramFile("datapath.txt", DataFolder)
        Environment.SetEnvironmentVariable("RECEIPT_PRINTER_JOBS", PrinterJobs)
        Environment.SetEnvironmentVariable("RDNID_CARD", Path.Combine(DataFolder, "no-card.txt"))
    End Sub

    ''' <summary>
    ''' Runs a test's steps on a new thread, the program's UI thread, while the operator answers
    ''' its message boxes. (Application.Exit, called when the licence check fails, ends every later
    ''' message loop of the thread it ran on.)
    ''' </summary>
    Protected Sub AtTheDesk(steps As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Using answerer As New Timer With {.Interval = 100}
                    AddHandler answerer.Tick, AddressOf AnswerMessageBoxes
                    answerer.Start()
                    Try
                        steps()
                    Catch ex As Exception
                        failure = ex
                    End Try
                End Using
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.DialogResult = Answer
            End If
        Next
    End Sub

    ''' <summary>Writes a file into the program's folder; it is removed after the test.</summary>
    Protected Sub WriteProgramFile(name As String, text As String)
        File.WriteAllText(Path.Combine(ProgramFolder, name), text)
        RemoveAfterTest(Path.Combine(ProgramFolder, name))
    End Sub

    Protected Sub RemoveAfterTest(file As String)
        madeFiles.Add(file)
    End Sub

    ''' <summary>Puts a card in the stand-in reader: tests/data/card.txt, or a file of these lines.</summary>
    Protected Sub InsertCard(ParamArray lines() As String)
        Dim card As String = Path.Combine(ProgramFolder, "testdata", "card.txt")
        If lines.Length > 0 Then
            card = Path.Combine(DataFolder, "card.txt")
            File.WriteAllLines(card, lines)
        End If
        Environment.SetEnvironmentVariable("RDNID_CARD", card)
    End Sub

    ''' <summary>Calls a handler of a window, as a click or a tick calls it.</summary>
    Protected Shared Sub Raise(window As Form, handler As String)
        Member(window, handler, window, EventArgs.Empty)
    End Sub

    ''' <summary>Moves a window's slider, as the operator does.</summary>
    Protected Shared Sub MoveSlider(window As Form, slider As HScrollBar, value As Integer)
        slider.Value = value
        Member(window, slider.Name & "_Scroll", window, New ScrollEventArgs(ScrollEventType.EndScroll, value))
    End Sub

    ''' <summary>Reads or calls a private member of a window.</summary>
    Protected Shared Function Member(window As Object, name As String, ParamArray arguments() As Object) As Object
        Dim type As Type = window.GetType()
        Dim field As FieldInfo = type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return field.GetValue(window)
        Return type.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(window, arguments)
    End Function

    ''' <summary>A new main window, loaded as the program loads it (the licence check fails).</summary>
    Protected Function LoadMainWindow() As CheckTime
        Dim window As New CheckTime()
        Raise(window, "CheckTime_Load")
        Return window
    End Function

    ''' <summary>Runs SQL on the data folder's NIDData.accdb.</summary>
    Protected Function Query(sql As String) As DataTable
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(DataFolder, "NIDData.accdb"))
            Dim table As New DataTable
            Call New Mono.Data.Sqlite.SqliteDataAdapter(sql, connection).Fill(table)
            Return table
        End Using
    End Function

    ''' <summary>Stores a visit in the data folder's NIDData.accdb, with the test photo.</summary>
    Protected Sub AddVisit(onDate As String, command As String, comment As String, firstName As String)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(DataFolder, "NIDData.accdb"))
            connection.Open()
            Using insert As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO personal (OnDate, OnTime, Command, Comment, Prefix, FirstName, LastName, Photograph) VALUES (?, '08:00:00', ?, ?, 'นาย', ?, 'ใจดี', ?)", connection)
                For Each value As Object In {onDate, command, comment, firstName, File.ReadAllBytes(Path.Combine(ProgramFolder, "testdata", "photo.jpg"))}
                    insert.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = value})
                Next
                insert.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The PostScript jobs the stand-in printer received, oldest first.</summary>
    Protected Function PrintedJobs() As String()
        Return Directory.GetFiles(PrinterJobs, "*.ps").OrderBy(Function(f) CInt(Path.GetFileNameWithoutExtension(f))).ToArray()
    End Function

    ''' <summary>
    ''' The text of a printed job, as Ghostscript reads it off the pages (where the font draws the
    ''' vowel ำ as its two parts, they are read back as one).
    ''' </summary>
    Protected Shared Function PrintedText(job As String) As String
        Using gs As Process = Process.Start(New ProcessStartInfo("gs", "-q -sDEVICE=txtwrite -o - """ & job & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text As String = gs.StandardOutput.ReadToEnd()
            gs.WaitForExit()
            Return text.Replace(ChrW(&HE4D) & ChrW(&HE32), ChrW(&HE33))
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each made As String In madeFiles
            File.Delete(made)
        Next
        Directory.Delete(DataFolder, True)
    End Sub
End Class
