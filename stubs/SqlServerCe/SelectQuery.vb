' Part of the SQL Server Compact stand-ins, shared by SqlServerCe and SqlCeServer: runs
' "select COLUMNS from TABLE", the columns plain, in [brackets] or *, against a DataSet.
Friend Module SelectQuery
    Function Run(ByVal data As DataSet, ByVal sql As String) As DataTable
        Dim parts As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql,
            "^\s*select\s+(.+?)\s+from\s+\[?(\w+)\]?\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
        If Not parts.Success Then Throw New ArgumentException("Not a select that this agent runs: " & sql)
        Dim table As DataTable = data.Tables(parts.Groups(2).Value)
        If table Is Nothing Then Throw New ArgumentException("Unknown table: " & parts.Groups(2).Value)
        If parts.Groups(1).Value.Trim = "*" Then Return table.Copy()
        Dim columns As String() = parts.Groups(1).Value.Split(","c).Select(Function(name) name.Trim.Trim("["c, "]"c)).ToArray
        For Each column As String In columns
            If Not table.Columns.Contains(column) Then Throw New ArgumentException("Unknown column: " & column)
        Next
        Return table.DefaultView.ToTable(table.TableName, False, columns)
    End Function
End Module
