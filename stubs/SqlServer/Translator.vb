' Part of the SQL Server stand-in (stubs/SqlServer): rewrites the T-SQL constructs that
' PostgreSQL rejects or reads otherwise, by construct, never inside a string literal.
Imports System.Text.RegularExpressions

Public Module Translator
    Public Function Translate(sql As String) As String
        Dim s = Scan(sql)
        s = Convert(s)
        s = DateUnits(s)
        s = Top(s)
        s = UpdateFromSelf(s)
        s = UnionOrderBy(s)
        s = EmptyCaseBranch(s)
        Return Ddl(s)
    End Function

    Private Function IsIdent(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c
    End Function

    ''' <summary>
    ''' One pass over the text: N'..' loses its N; a number glued to a word gets a blank
    ''' (11group); a literal compared with = or &lt;&gt; loses its trailing blanks, as SQL Server pads.
    ''' </summary>
    Private Function Scan(sql As String) As String
        Dim o As New StringBuilder
        Dim i = 0
        Do While i < sql.Length
            Dim c = sql(i)
            If c = "'"c Then
                Dim j = i + 1
                Do While j < sql.Length
                    If sql(j) = "'"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue Do
                        Exit Do
                    End If
                    j += 1
                Loop
                Dim lit = sql.Substring(i, Math.Min(j + 1, sql.Length) - i)
                Dim before = o.ToString().TrimEnd()
                If (before.EndsWith("=") OrElse before.EndsWith("<>")) AndAlso lit.Length > 2 Then
                    lit = "'" & lit.Substring(1, lit.Length - 2).TrimEnd(" "c) & "'"
                End If
                o.Append(lit)
                i = j + 1
            ElseIf (c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not IsIdent(sql(i - 1))) Then
                i += 1
            ElseIf Char.IsDigit(c) AndAlso (i = 0 OrElse Not IsIdent(sql(i - 1)) AndAlso sql(i - 1) <> "."c) Then
                Dim j = i
                Do While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                    j += 1
                Loop
                o.Append(sql, i, j - i)
                If j < sql.Length AndAlso Char.IsLetter(sql(j)) Then o.Append(" "c)
                i = j
            ElseIf IsIdent(c) Then
                Dim j = i
                Do While j < sql.Length AndAlso IsIdent(sql(j))
                    j += 1
                Loop
                o.Append(sql, i, j - i)
                i = j
            Else
                o.Append(c)
                i += 1
            End If
        Loop
        Return o.ToString()
    End Function

    ''' <summary>The index just past the parenthesis that closes the one at open, skipping literals.</summary>
    Private Function CloseParen(s As String, open As Integer) As Integer
        Dim depth = 0, inLit = False
        For k = open To s.Length - 1
            If s(k) = "'"c Then inLit = Not inLit
            If inLit Then Continue For
            If s(k) = "("c Then depth += 1
            If s(k) = ")"c Then
                depth -= 1
                If depth = 0 Then Return k
            End If
        Next
        Return -1
    End Function

    ''' <summary>convert(T, x) becomes cast(x as T).</summary>
    Private Function Convert(s As String) As String
        Dim m = Regex.Match(s, "\bconvert\s*\(", RegexOptions.IgnoreCase)
        Do While m.Success AndAlso Not InLiteral(s, m.Index)
            Dim open = m.Index + m.Length - 1
            Dim close = CloseParen(s, open)
            Dim inner = s.Substring(open + 1, close - open - 1)
            Dim comma = TopLevelComma(inner)
            Dim t = inner.Substring(0, comma).Trim(), x = inner.Substring(comma + 1).Trim()
            s = s.Substring(0, m.Index) & "cast(" & x & " as " & t & ")" & s.Substring(close + 1)
            m = Regex.Match(s, "\bconvert\s*\(", RegexOptions.IgnoreCase)
        Loop
        Return s
    End Function
    Private Function TopLevelComma(s As String) As Integer
        Dim depth = 0
        For k = 0 To s.Length - 1
            If s(k) = "("c Then depth += 1
            If s(k) = ")"c Then depth -= 1
            If s(k) = ","c AndAlso depth = 0 Then Return k
        Next
        Return -1
    End Function
    Private Function InLiteral(s As String, at As Integer) As Boolean
        Return s.Substring(0, at).Count(Function(ch) ch = "'"c) Mod 2 = 1
    End Function

    ''' <summary>DATEDIFF(MONTH, ..) and DATEADD(YEAR, ..) take their unit as a string.</summary>
    Private Function DateUnits(s As String) As String
        Return Regex.Replace(s, "\b(datediff|dateadd)\s*\(\s*([a-z]+)\s*,", Function(m) If(InLiteral(s, m.Index), m.Value, m.Groups(1).Value & "('" & m.Groups(2).Value.ToUpperInvariant() & "',"), RegexOptions.IgnoreCase)
    End Function

    ''' <summary>SELECT TOP n .. becomes SELECT .. LIMIT n.</summary>
    Private Function Top(s As String) As String
        Dim m = Regex.Match(s, "^\s*select\s+top\s+(\d+)\s+", RegexOptions.IgnoreCase)
        If Not m.Success Then Return s
        Return "select " & s.Substring(m.Length).TrimEnd().TrimEnd(";"c) & " limit " & m.Groups(1).Value
    End Function

    ''' <summary>UPDATE t SET .. FROM t JOIN x ON c WHERE w becomes UPDATE t SET .. FROM x WHERE (c) AND w.</summary>
    Private Function UpdateFromSelf(s As String) As String
        Dim m = Regex.Match(s, "^\s*update\s+(\w+)\s+set\s+(.*?)\s+from\s+\1\s+(?:inner\s+)?join\s+(\w+(?:\s+(?!on\b)\w+)?)\s+on\s+(.*?)\s+where\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not m.Success Then Return s
        Return "update " & m.Groups(1).Value & " set " & m.Groups(2).Value & " from " & m.Groups(3).Value & " where (" & m.Groups(4).Value & ") and " & m.Groups(5).Value
    End Function

    ''' <summary>After a top-level UNION the final ORDER BY names output columns, so qualifiers go.</summary>
    Private Function UnionOrderBy(s As String) As String
        Dim depth = 0, inLit = False, union = False, orderAt = -1
        For k = 0 To s.Length - 1
            Dim c = s(k)
            If c = "'"c Then inLit = Not inLit
            If inLit Then Continue For
            If c = "("c Then depth += 1
            If c = ")"c Then depth -= 1
            If depth = 0 AndAlso (k = 0 OrElse Not IsIdent(s(k - 1))) Then
                If String.Compare(s, k, "union", 0, 5, True) = 0 Then union = True
                If union AndAlso Regex.IsMatch(s.Substring(k), "^order\s+by\b", RegexOptions.IgnoreCase) Then orderAt = k
            End If
        Next
        If orderAt < 0 Then Return s
        Return s.Substring(0, orderAt) & Regex.Replace(s.Substring(orderAt), "\b\w+\.(\w+)", "$1")
    End Function

    ''' <summary>
    ''' CASE .. THEN '' ELSE column END: SQL Server converts '' to the column's type (0 for a
    ''' number); dbo.tsql_blank does the same for the column's PostgreSQL type.
    ''' </summary>
    Private Function EmptyCaseBranch(s As String) As String
        Return Regex.Replace(s, "\bthen\s*''\s*else\s+([\w.]+)\s+end\b", "then dbo.tsql_blank($1) else $1 end", RegexOptions.IgnoreCase)
    End Function

    ''' <summary>Column types of CREATE TABLE: text columns compare without case, as SQL Server's collation.</summary>
    Private Function Ddl(s As String) As String
        If Not Regex.IsMatch(s, "^\s*create\s+table\b", RegexOptions.IgnoreCase) Then Return s
        s = Regex.Replace(s, "\bn?(var)?char\s*\(\s*(\d+|max)\s*\)", "citext", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bdatetime\b", "timestamp", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bfloat\b", "double precision", RegexOptions.IgnoreCase)
        Return Regex.Replace(s, "\bbit\b", "boolean", RegexOptions.IgnoreCase)
    End Function
End Module
