' Stand-in for Excel automation (not available here): a workbook of one sheet whose SaveAs writes
' the cells as tab-separated text, one line a row.
Namespace Global.Microsoft.Office.Interop.Excel

    Friend Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Friend Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Friend Class Workbook
        Public ReadOnly Property ActiveSheet As New Worksheet

        ''' <summary>
        ''' Unlike Excel, this writes tab-separated text rather than a workbook, whatever the file
        ''' name says.
        ''' </summary>
        Public Sub SaveAs(fileName As String)
            Dim lines As New List(Of String)
            For r As Integer = 1 To ActiveSheet.LastRow
                Dim cells As New List(Of String)
                For c As Integer = 1 To ActiveSheet.LastColumn
                    cells.Add(Convert.ToString(ActiveSheet.Cells(r, c)))
                Next
                lines.Add(String.Join(vbTab, cells))
            Next
            IO.File.WriteAllLines(fileName, lines)
        End Sub

        Public Sub Close(saveChanges As Boolean)
        End Sub
    End Class

    Friend Class Range
        ''' <summary>
        ''' Does nothing, whereas Excel resizes the columns to fit their contents.
        ''' </summary>
        Public Sub AutoFit()
        End Sub
    End Class

    Friend Class Worksheet
        Private ReadOnly values As New Dictionary(Of Point, Object)
        Friend LastRow, LastColumn As Integer
        Public ReadOnly Property Columns As New Range

        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(New Point(column, row), value)
                Return value
            End Get
            Set(value As Object)
                values(New Point(column, row)) = value
                LastRow = Math.Max(LastRow, row)
                LastColumn = Math.Max(LastColumn, column)
            End Set
        End Property
    End Class
End Namespace
