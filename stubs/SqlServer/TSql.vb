' Stand-in for SQL Server for this project's programs (runs here because SQL Server can't be had).
' The few T-SQL rules that turn the programs' SQL into SQLite's. SQLite already takes [bracketed] names
' and @parameters; only what the programs and db/CRM.sql need is translated. Add a rule here when new SQL
' needs one.

Friend Class ProcParam
    Public Name As String          ' without @
    Public Type As String          ' as declared, e.g. nvarchar(50)
    Public DefaultExpr As String   ' masked expression, or Nothing
End Class

Friend Class ProcDef
    Public Name As String
    Public Params As New List(Of ProcParam)
    Public Body As String          ' masked
    Public Literals As List(Of String)
End Class

Friend Module TSql
    Private Const IC As RegexOptions = RegexOptions.IgnoreCase
    Private Const ICS As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ''' <summary>Rewrites applied to each statement (literals masked, so they only see code).</summary>
    Private ReadOnly Rules As KeyValuePair(Of Regex, String)() = {
        Rule("\bGETDATE\s*\(\s*\)", "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"),
        Rule("\bISNULL\s*\(", "IFNULL("),
        Rule("\b(?:INT|INTEGER|BIGINT|SMALLINT)\s+IDENTITY\s*(?:\(\s*\d+\s*,\s*\d+\s*\))?(?:\s+(?:NOT\s+NULL|NULL|PRIMARY\s+KEY))*",
             "INTEGER PRIMARY KEY AUTOINCREMENT")}

    Private Function Rule(pattern As String, replacement As String) As KeyValuePair(Of Regex, String)
        Return New KeyValuePair(Of Regex, String)(New Regex(pattern, IC), replacement)
    End Function

    ''' <summary>Applies the rules; SELECT TOP n … becomes SELECT … LIMIT n.</summary>
    Public Function Translate(statement As String) As String
        For Each r In Rules
            statement = r.Key.Replace(statement, r.Value)
        Next
        Dim top = Regex.Match(statement, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?", IC)
        If top.Success Then statement = top.Groups(1).Value & statement.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
        Return statement
    End Function

    ''' <summary>
    ''' Replaces each literal ('…', [..], "..") by Chr(1) n Chr(2) and drops comments, so rules, splitting and
    ''' parameter search see only code. N'…' loses its N (SQLite text is Unicode).
    ''' </summary>
    Public Function Mask(sql As String, literals As List(Of String)) As String
        Dim sb As New StringBuilder
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            Dim nxt = If(i + 1 < sql.Length, sql(i + 1), ChrW(0))
            If c = "-"c AndAlso nxt = "-"c Then
                Dim e = sql.IndexOf(ChrW(10), i)
                i = If(e < 0, sql.Length, e)
            ElseIf c = "/"c AndAlso nxt = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, sql.Length, e + 2)
                sb.Append(" "c)
            ElseIf c = "'"c OrElse c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, c)
                Dim j = i + 1
                While j < sql.Length
                    If sql(j) = close Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = close Then j += 1 Else Exit While
                    End If
                    j += 1
                End While
                If c = "'"c AndAlso sb.Length > 0 AndAlso Char.ToUpperInvariant(sb(sb.Length - 1)) = "N"c AndAlso
                   (sb.Length = 1 OrElse Not (Char.IsLetterOrDigit(sb(sb.Length - 2)) OrElse sb(sb.Length - 2) = "_"c OrElse sb(sb.Length - 2) = "@"c)) Then
                    sb.Length -= 1
                End If
                literals.Add(sql.Substring(i, Math.Min(j + 1, sql.Length) - i))
                sb.Append(ChrW(1)).Append(literals.Count - 1).Append(ChrW(2))
                i = j + 1
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Public Function Unmask(masked As String, literals As List(Of String)) As String
        Return Regex.Replace(masked, "\x01(\d+)\x02", Function(m) literals(CInt(m.Groups(1).Value)))
    End Function

    Private ReadOnly StatementWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "SET", "CREATE", "DROP", "ALTER", "RETURN"}
    Private ReadOnly ContinuingWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "UNION", "ALL", "EXCEPT", "INTERSECT", "OR", "OF", "INSTEAD", "AFTER", "BEFORE", "FOR", "DO"}

    ''' <summary>
    ''' Splits masked text into statements: at ';' and before a line that starts (outside parentheses) with a
    ''' statement word — except SELECT that continues INSERT … SELECT, CREATE … AS SELECT or UNION, and SET
    ''' that continues UPDATE.
    ''' </summary>
    Public Function SplitStatements(masked As String) As List(Of String)
        Dim result As New List(Of String)
        Dim cur As New StringBuilder
        Dim depth = 0, lineStart = True
        For i = 0 To masked.Length - 1
            Dim c = masked(i)
            If c = ";"c AndAlso depth = 0 Then
                Flush(cur, result)
                Continue For
            End If
            If depth = 0 AndAlso Char.IsLetter(c) AndAlso (i = 0 OrElse Not IsWordChar(masked(i - 1))) AndAlso
               ((lineStart AndAlso StartsStatement(cur.ToString(), WordAt.Match(masked, i).Value)) OrElse SetOption.IsMatch(masked, i)) Then
                Flush(cur, result)
            End If
            If c = "("c Then depth += 1
            If c = ")"c Then depth = Math.Max(0, depth - 1)
            If c = ChrW(10) Then
                lineStart = True
            ElseIf Not Char.IsWhiteSpace(c) Then
                lineStart = False
            End If
            cur.Append(c)
        Next
        Flush(cur, result)
        Return result
    End Function

    ''' <summary>SET option ON|OFF starts a statement anywhere (SqlClient appends "SET FMTONLY OFF;" on the same line).</summary>
    Private ReadOnly SetOption As New Regex("\GSET\s+\w+(?:\s*,\s*\w+)*\s+(?:ON|OFF)\b", IC)

    Private ReadOnly WordAt As New Regex("\G\w+")

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c
    End Function

    Private Sub Flush(cur As StringBuilder, result As List(Of String))
        If cur.ToString().Trim() <> "" Then result.Add(cur.ToString())
        cur.Clear()
    End Sub

    Private Function StartsStatement(current As String, word As String) As Boolean
        If Not StatementWords.Contains(word) OrElse current.Trim() = "" Then Return False
        Dim first = FirstWord(current).ToUpperInvariant()
        Dim words = Regex.Matches(current, "\w+")
        If words.Count > 0 AndAlso ContinuingWords.Contains(words(words.Count - 1).Value) Then Return False
        Select Case word.ToUpperInvariant()
            Case "SELECT" ' INSERT … SELECT, CREATE … AS SELECT, WITH … SELECT: the first SELECT outside parentheses continues
                Dim outer = current
                While Regex.IsMatch(outer, "\([^()]*\)")
                    outer = Regex.Replace(outer, "\([^()]*\)", " ")
                End While
                If (first = "INSERT" OrElse first = "CREATE" OrElse first = "WITH") AndAlso Not Regex.IsMatch(outer, "\b(?:VALUES|SELECT)\b", IC) Then Return False
            Case "SET"
                If first = "UPDATE" Then Return False
        End Select
        Return True
    End Function

    Public Function FirstWord(s As String) As String
        Return Regex.Match(s, "^\s*(\w+)").Groups(1).Value
    End Function

    ''' <summary>Splits at a separator outside parentheses (masked text, so literals are safe).</summary>
    Public Function SplitTopLevel(s As String, separator As Char) As List(Of String)
        Dim parts As New List(Of String)
        Dim depth = 0, start = 0
        For i = 0 To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If s(i) = separator AndAlso depth = 0 Then parts.Add(s.Substring(start, i - start)) : start = i + 1
        Next
        parts.Add(s.Substring(start))
        Return parts
    End Function

    ''' <summary>dbo.[name] → name</summary>
    Public Function PlainName(name As String) As String
        Return name.Split("."c).Last().Trim().Trim("["c, "]"c)
    End Function

    Public Function IsCreateProcedure(masked As String) As Boolean
        Return Regex.IsMatch(masked, "^\s*CREATE\s+PROC(?:EDURE)?\b", IC)
    End Function

    ''' <summary>CREATE PROC[EDURE] name [(] @p type [= default] [OUTPUT], … [)] AS [BEGIN] body [END]</summary>
    Public Function ParseProcedure(masked As String, literals As List(Of String)) As ProcDef
        Dim m = Regex.Match(masked, "^\s*CREATE\s+PROC(?:EDURE)?\s+(?<name>[^\s(]+)(?<params>.*?)(?<![@\w])AS\b(?<body>.*)$", ICS)
        If Not m.Success Then Throw New TdsError(102, 15, "Incorrect syntax near 'PROCEDURE'.")
        Dim def As New ProcDef With {.Name = PlainName(Unmask(m.Groups("name").Value, literals)), .Literals = literals}
        Dim ps = m.Groups("params").Value.Trim()
        If ps.StartsWith("(") AndAlso ps.EndsWith(")") Then ps = ps.Substring(1, ps.Length - 2)
        For Each p In SplitTopLevel(ps, ","c)
            If p.Trim() = "" Then Continue For
            Dim pm = Regex.Match(p, "^\s*@(\w+)\s+(\w+(?:\s*\([^)]*\))?)(?:\s*=\s*(.*?))?(?:\s+(?:OUTPUT|OUT|READONLY))?\s*$", ICS)
            If Not pm.Success Then Throw New TdsError(102, 15, $"Incorrect syntax near '{Unmask(p.Trim(), literals)}'.")
            def.Params.Add(New ProcParam With {.Name = pm.Groups(1).Value, .Type = pm.Groups(2).Value,
                                               .DefaultExpr = If(pm.Groups(3).Success, pm.Groups(3).Value, Nothing)})
        Next
        Dim body = m.Groups("body").Value
        Dim block = Regex.Match(body, "^\s*BEGIN\b(?!\s+TRAN)(.*)\bEND\s*;?\s*$", ICS)
        def.Body = If(block.Success, block.Groups(1).Value, body)
        Return def
    End Function
End Module
