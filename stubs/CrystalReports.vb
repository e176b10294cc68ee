' Stand-in for the Crystal Reports engine (not available here). A report template is plain text in
' which {name} marks a formula field; PrintToPrinter prints the text, each field replaced by the
' string literal it was given, on the default printer.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Friend Class FormulaFieldDefinition
        Public Property Text As String = ""

        Friend ReadOnly Property Value As String
            Get
                ' Only a quoted string literal is evaluated, with '' undoubled; any other formula
                ' text prints as written, where Crystal Reports would evaluate it.
                If Text.Length >= 2 AndAlso Text.StartsWith("'") AndAlso Text.EndsWith("'") Then
                    Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
                End If
                Return Text
            End Get
        End Property
    End Class

    Friend Class FormulaFieldDefinitions
        Friend ReadOnly Fields As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                If Not Fields.ContainsKey(name) Then
                    Throw New ArgumentException("Invalid field name: " & name)
                End If
                Return Fields(name)
            End Get
        End Property
    End Class

    Friend Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    Friend Class ReportDocument
        Private template As String
        Public Property DataDefinition As New DataDefinition

        ''' <summary>Loads a template, with every formula field empty.</summary>
        Public Sub Load(fileName As String)
            template = IO.File.ReadAllText(fileName)
            DataDefinition = New DataDefinition
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(template, "\{(\w+)\}")
                DataDefinition.FormulaFields.Fields(m.Groups(1).Value) = New FormulaFieldDefinition
            Next
        End Sub

        Public Sub Refresh()
        End Sub

        Public Sub Close()
            template = Nothing
            DataDefinition = New DataDefinition
        End Sub

        ''' <summary>
        ''' Unlike Crystal Reports, this stub ignores collated and the page range: each copy prints
        ''' the whole filled-in text on a single page.
        ''' </summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim page As String = Text.RegularExpressions.Regex.Replace(template, "\{(\w+)\}", Function(m) DataDefinition.FormulaFields(m.Groups(1).Value).Value)
            Using doc As New Printing.PrintDocument
                doc.PrintController = New Printing.StandardPrintController
                AddHandler doc.PrintPage, Sub(sender, e)
                                              Using f As New Font("Tahoma", 10)
                                                  e.Graphics.DrawString(page, f, Brushes.Black, e.MarginBounds.Location)
                                              End Using
                                          End Sub
                For copy As Integer = 1 To nCopies
                    doc.Print()
                Next
            End Using
        End Sub
    End Class
End Namespace
