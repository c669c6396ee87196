' Stand-in for System.Data.OleDb with the Jet 4.0 text driver, which exists only on Windows: under
' Mono, System.Data.OleDb throws NotImplementedException. src/RFP991.vbproj compiles this file
' into the program where the build is not on Windows, and a type declared in the program's own
' source is taken before System.Data's. It has only the members Form1 calls: it reads the CSV
' file named in the SQL from the folder named in the connection string, the header row as column
' names, quoted comma-separated fields in Shift_JIS (the ANSI code page the program writes).
Imports Microsoft.VisualBasic.FileIO

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Folder As String

        Public Sub New(connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                If part.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                    Folder = part.Substring(part.IndexOf("="c) + 1)
                End If
            Next
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly csvPath As String

        ' The SQL is "SELECT * FROM [<file>]".
        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Dim from As Integer = selectCommandText.IndexOf("["c) + 1
            csvPath = IO.Path.Combine(selectConnection.Folder, selectCommandText.Substring(from, selectCommandText.IndexOf("]"c) - from))
        End Sub

        ''' <summary>Adds the columns that the table lacks, then the file's rows; returns the number of rows.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Using parser As New TextFieldParser(csvPath, Text.Encoding.GetEncoding("Shift_JIS"))
                parser.SetDelimiters(",")
                parser.HasFieldsEnclosedInQuotes = True
                Dim header As String() = parser.ReadFields()
                For Each name As String In header
                    If Not dataTable.Columns.Contains(name) Then dataTable.Columns.Add(name)
                Next
                Dim count As Integer = 0
                Do Until parser.EndOfData
                    Dim fields As String() = parser.ReadFields()
                    Dim row As DataRow = dataTable.NewRow()
                    For i As Integer = 0 To Math.Min(header.Length, fields.Length) - 1
                        row(header(i)) = fields(i)
                    Next
                    dataTable.Rows.Add(row)
                    count += 1
                Loop
                Return count
            End Using
        End Function
    End Class
End Namespace
