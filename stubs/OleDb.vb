' Stand-in for the Jet OLE DB text driver (System.Data.OleDb), compiled in only when the build is
' not on Windows: Mono's OleDb throws NotImplementedException. It holds just the members Module1
' calls. The connection string's Data Source names a folder, "SELECT * FROM [file]" names a
' comma-separated file in it, and Fill reads that file with its header row as column names.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly connectionText As String

        Public Sub New(ByVal connectionString As String)
            connectionText = connectionString
        End Sub

        Friend ReadOnly Property Folder As String
            Get
                Dim m As Match = Regex.Match(connectionText, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return m.Groups(1).Value.Trim()
            End Get
        End Property

        Public Sub Open()
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly CommandText As String
        Friend ReadOnly Connection As OleDbConnection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim fileName As String = Regex.Match(SelectCommand.CommandText, "FROM\s*\[([^\]]*)\]", RegexOptions.IgnoreCase).Groups(1).Value
            Dim rows As New List(Of String())
            Dim header() As String
            Using parser As New TextFieldParser(Path.Combine(SelectCommand.Connection.Folder, fileName))
                parser.SetDelimiters(",")
                header = parser.ReadFields()
                Do While Not parser.EndOfData
                    rows.Add(parser.ReadFields())
                Loop
            End Using

            Dim table As DataTable = dataSet.Tables(srcTable)
            If table Is Nothing Then table = dataSet.Tables.Add(srcTable)
            For col As Integer = 0 To header.Length - 1
                If Not table.Columns.Contains(header(col)) Then
                    table.Columns.Add(header(col), If(IsNumberColumn(rows, col), GetType(Double), GetType(String)))
                End If
            Next

            For Each fields As String() In rows
                Dim row As DataRow = table.NewRow()
                For col As Integer = 0 To Math.Min(header.Length, fields.Length) - 1
                    If fields(col) = "" Then
                        row(header(col)) = DBNull.Value
                    ElseIf table.Columns(header(col)).DataType Is GetType(Double) Then
                        row(header(col)) = Double.Parse(fields(col), CultureInfo.InvariantCulture)
                    Else
                        row(header(col)) = fields(col)
                    End If
                Next
                table.Rows.Add(row)
            Next
            Return rows.Count
        End Function

        ' A column is numeric when it has a value and every value it has reads as a number.
        Private Shared Function IsNumberColumn(ByVal rows As List(Of String()), ByVal col As Integer) As Boolean
            Dim seen As Boolean = False
            Dim number As Double
            For Each fields As String() In rows
                If col < fields.Length AndAlso fields(col) <> "" Then
                    If Not Double.TryParse(fields(col), NumberStyles.Float, CultureInfo.InvariantCulture, number) Then Return False
                    seen = True
                End If
            Next
            Return seen
        End Function
    End Class

End Namespace
