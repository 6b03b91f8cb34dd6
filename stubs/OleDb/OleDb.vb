' Stand-in for System.Data.OleDb with the ACE OLE DB provider (a replacement, not the real one: Mono
' has no OleDb and the provider is a Windows component): only the members that TA01's ReadExcelFile
' calls. Open reads the .xls workbook named by the connection string's Data Source through NPOI;
' Fill runs "SELECT field AS name, ... FROM [sheet$]" on it. With HDR=No in the Extended Properties
' the n-th column is Fn and the first line is a row, else the first line names the columns. Each
' value is the cell's text as the sheet shows it (IMEX=1); an empty cell is DBNull.
' It is declared at the global level, so that OleDb.OleDbConnection inside namespace MelnoFen binds
' to it before the project-level Import of System.Data.

Namespace OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String = ""
        Friend Property Workbook As IWorkbook

        Friend Function Setting(ByVal name As String) As String
            Dim builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Return If(builder.ContainsKey(name), CStr(builder(name)), "").Trim
        End Function

        Public Sub Open()
            Using stream As New FileStream(Setting("Data Source"), FileMode.Open, FileAccess.Read)
                Workbook = New HSSFWorkbook(stream)
            End Using
        End Sub

        Public Sub Close()
            Workbook = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        ''' <summary>Adds a text column per selected field and a row per sheet line; returns the row count.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim query As Match = Regex.Match(SelectCommand.CommandText, "^\s*SELECT\s+(.+)\s+FROM\s+\[(.+)\$\]\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not query.Success Then Throw New InvalidOperationException("Syntax error in query: " & SelectCommand.CommandText)
            Dim sheet As ISheet = connection.Workbook.GetSheet(query.Groups(2).Value)
            If sheet Is Nothing Then Throw New InvalidOperationException("'" & query.Groups(2).Value & "$' is not a valid name.")

            Dim formatter As New DataFormatter
            Dim evaluator As IFormulaEvaluator = connection.Workbook.GetCreationHelper.CreateFormulaEvaluator
            Dim lines As New List(Of String())
            For i As Integer = sheet.FirstRowNum To sheet.LastRowNum
                Dim line As IRow = sheet.GetRow(i)
                If line IsNot Nothing Then
                    lines.Add(Enumerable.Range(0, Math.Max(0, line.LastCellNum)).Select(Function(c) formatter.FormatCellValue(line.GetCell(c), evaluator)).ToArray)
                End If
            Next
            Dim names As New List(Of String)
            If connection.Setting("Extended Properties").Split(";"c).Any(Function(p) p.Replace(" ", "").Equals("HDR=No", StringComparison.OrdinalIgnoreCase)) Then
                names.AddRange(Enumerable.Range(1, lines.Select(Function(l) l.Length).DefaultIfEmpty(0).Max).Select(Function(n) "F" & n))
            ElseIf lines.Count > 0 Then
                names.AddRange(lines(0))
                lines.RemoveAt(0)
            End If

            Dim fields As New List(Of Integer)
            For Each item As String In query.Groups(1).Value.Split(","c)
                Dim field As Match = Regex.Match(item, "^\s*(\S+)\s+AS\s+(\S+)\s*$", RegexOptions.IgnoreCase)
                Dim index As Integer = If(field.Success, names.FindIndex(Function(n) n.Equals(field.Groups(1).Value, StringComparison.OrdinalIgnoreCase)), -1)
                If index < 0 Then Throw New InvalidOperationException("No value given for one or more required parameters: " & item.Trim)
                fields.Add(index)
                dataTable.Columns.Add(field.Groups(2).Value)
            Next
            For Each line As String() In lines
                dataTable.Rows.Add(fields.Select(Function(f) If(f < line.Length AndAlso line(f) <> "", CObj(line(f)), DBNull.Value)).ToArray).AcceptChanges()
            Next
            Return lines.Count
        End Function
    End Class

End Namespace
