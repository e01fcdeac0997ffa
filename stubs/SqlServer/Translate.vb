' Stand-in for SQL Server, which can't be had here: a small, regex-based translation of the T-SQL
' that the project writes into statements that MariaDB runs. A batch is split into statements on
' ';' and where a statement keyword starts a new statement (T-SQL needs no separator).
Imports System.Text
Imports System.Text.RegularExpressions

Namespace SqlServerStandIn

    ''' <summary>One translated statement.</summary>
    Public Class Statement
        Public Text As String          ' MariaDB SQL; Nothing when the statement has nothing to run
        Public Head As String          ' first keyword (SELECT, INSERT, USE, ...)
        Public NoCount As Boolean?     ' SET NOCOUNT ON/OFF
        Public UseDatabase As String   ' USE db
        Public Silent As Boolean       ' SELECT @v = ...: assigns, returns no rows (T-SQL)
    End Class

    Public NotInheritable Class TSql
        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        Private Shared ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "SET", "DECLARE", "INSERT", "UPDATE", "DELETE", "USE", "CREATE", "DROP", "ALTER",
            "TRUNCATE", "BEGIN", "COMMIT", "ROLLBACK", "SAVE"}
        ' After these a statement keyword continues the statement (UNION SELECT, ON DELETE, CHARACTER SET, ...).
        Private Shared ReadOnly JoinAfter As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "UNION", "ALL", "EXCEPT", "INTERSECT", "AS", "ON", "KEY", "FOR", "CHARACTER", "DISTINCT", "(", ",", "="}

        Private Shared ReadOnly Hints As String = "(?:NOLOCK|ROWLOCK|UPDLOCK|HOLDLOCK|READPAST|READUNCOMMITTED|TABLOCKX?|XLOCK|PAGLOCK|NOWAIT)"
        Private Shared ReadOnly SetOptions As New Regex("^SET\s+(NOCOUNT|ANSI_\w+|QUOTED_IDENTIFIER|ARITHABORT|XACT_ABORT|CONCAT_NULL_YIELDS_NULL|NUMERIC_ROUNDABORT|DATEFORMAT|DATEFIRST|LANGUAGE|TEXTSIZE|LOCK_TIMEOUT|DEADLOCK_PRIORITY|IMPLICIT_TRANSACTIONS|FMTONLY|NO_BROWSETABLE|ROWCOUNT)\b\s*(\w*)", Opts)
        Private Shared ReadOnly SysDatabases As String =
            "(SELECT CASE WHEN SCHEMA_NAME IN ('master','tempdb','model','msdb') THEN SCHEMA_NAME ELSE UPPER(SCHEMA_NAME) END AS name " &
            "FROM information_schema.SCHEMATA WHERE SCHEMA_NAME NOT IN ('information_schema','mysql','performance_schema','sys')) AS "

        ''' <summary>Translates a T-SQL batch into MariaDB statements.</summary>
        Public Shared Function Translate(batch As String) As List(Of Statement)
            Dim literals As New List(Of String)
            Dim masked = Mask(batch, literals)
            masked = Regex.Replace(masked, "\[([^\]\r\n]*)\]", "`$1`")           ' [name] -> `name`
            Dim declared As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim result As New List(Of Statement)
            For Each part In SplitStatements(masked)
                Dim st = TranslateOne(part, declared)
                If st.Text IsNot Nothing Then                                 ' literals back; \ is no escape in T-SQL
                    st.Text = Regex.Replace(st.Text, ChrW(1) & "(\d+)" & ChrW(2), Function(m) literals(Integer.Parse(m.Groups(1).Value)).Replace("\", "\\"))
                End If
                result.Add(st)
            Next
            Return result
        End Function

        ''' <summary>Replaces string literals by placeholders (so no rule touches them) and comments by a space.</summary>
        Private Shared Function Mask(sql As String, literals As List(Of String)) As String
            Dim sb As New StringBuilder()
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c Then
                    Dim j = i + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue While
                            Exit While
                        End If
                        j += 1
                    End While
                    literals.Add(sql.Substring(i, Math.Min(j + 1, sql.Length) - i))
                    sb.Append(ChrW(1)).Append(literals.Count - 1).Append(ChrW(2))
                    i = j + 1
                ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                    While i < sql.Length AndAlso sql(i) <> ControlChars.Lf : i += 1 : End While
                    sb.Append(" "c)
                ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                    Dim j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(j < 0, sql.Length, j + 2)
                    sb.Append(" "c)
                Else
                    sb.Append(c) : i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Splits a masked batch into statements.</summary>
        Private Shared Function SplitStatements(sql As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim start = 0, depth = 0
            Dim head As String = Nothing, prev As String = Nothing
            Dim clauseSeen = False          ' UPDATE has had its SET / INSERT has had VALUES, SELECT or SET
            Dim lineStart = True
            For Each m As Match In Regex.Matches(sql, "\s+|[@#]*\w+|`[^`]*`|""[^""]*""|.", RegexOptions.Singleline)
                Dim tok = m.Value
                If Char.IsWhiteSpace(tok(0)) Then
                    If tok.Contains(vbLf) Then lineStart = True
                    Continue For
                End If
                Dim word = tok.ToUpperInvariant()
                If tok = ";" AndAlso depth = 0 Then
                    parts.Add(sql.Substring(start, m.Index - start))
                    start = m.Index + 1 : head = Nothing : prev = Nothing : clauseSeen = False : lineStart = False
                    Continue For
                End If
                If tok = "(" Then depth += 1
                If tok = ")" Then depth = Math.Max(0, depth - 1)
                If depth = 0 AndAlso head IsNot Nothing AndAlso StartWords.Contains(word) AndAlso Not JoinAfter.Contains(prev) Then
                    Dim split = True
                    If head = "UPDATE" AndAlso word = "SET" AndAlso Not clauseSeen Then split = False
                    If head = "INSERT" AndAlso (word = "SELECT" OrElse word = "SET") AndAlso Not clauseSeen Then split = False
                    If (head = "CREATE" OrElse head = "ALTER") AndAlso (Not lineStart OrElse word = "SELECT" OrElse word = "SET" OrElse word = "DROP" OrElse word = "ALTER") Then split = False
                    If split Then
                        parts.Add(sql.Substring(start, m.Index - start))
                        start = m.Index : head = Nothing : clauseSeen = False
                    ElseIf word = "SET" OrElse word = "SELECT" Then
                        clauseSeen = True
                    End If
                End If
                If head Is Nothing Then
                    head = word
                ElseIf depth = 0 AndAlso (word = "VALUES" OrElse word = "SET" OrElse word = "SELECT") Then
                    clauseSeen = True
                End If
                prev = word
                lineStart = False
            Next
            parts.Add(sql.Substring(start))
            Return parts.Where(Function(p) p.Trim().Length > 0).Select(Function(p) p.Trim()).ToList()
        End Function

        Private Shared Function TranslateOne(sql As String, declared As Dictionary(Of String, String)) As Statement
            Dim st As New Statement With {.Head = Regex.Match(sql, "^\w+").Value.ToUpperInvariant()}
            Dim opt = SetOptions.Match(sql)
            ' Apart from NOCOUNT, the matched options (XACT_ABORT, ROWCOUNT, DATEFORMAT,
            ' LOCK_TIMEOUT and the rest) are dropped with no effect, whereas SQL Server applies
            ' them to the session.
            If opt.Success Then                                               ' session options MariaDB lacks
                If opt.Groups(1).Value.ToUpperInvariant() = "NOCOUNT" Then st.NoCount = opt.Groups(2).Value.ToUpperInvariant() = "ON"
                Return st
            End If
            ' Table hints are removed, so NOLOCK, UPDLOCK, READPAST and the like change no locking
            ' here, unlike in SQL Server.
            sql = Regex.Replace(sql, "\bWITH\s*\(\s*" & Hints & "(\s*,\s*" & Hints & ")*\s*\)", " ", Opts)
            sql = Regex.Replace(sql, "\(\s*NOLOCK\s*\)", " ", Opts)
            sql = Regex.Replace(sql, "([\w`])\s*\.\s*\.\s*(?=[\w`])", "$1.")                  ' db..table
            sql = Regex.Replace(sql, "(?<=[\w`])\.`?dbo`?\.(?=[\w`])", ".", Opts)             ' db.dbo.table
            sql = Regex.Replace(sql, "(?<![\w.`@])`?dbo`?\.(?=[\w`])", "", Opts)              ' dbo.table
            sql = Regex.Replace(sql, "\bISNULL\s*\(", "IFNULL(", Opts)
            sql = Regex.Replace(sql, "\bGETDATE\s*\(\s*\)", "NOW()", Opts)
            ' LEN in SQL Server ignores trailing spaces while CHAR_LENGTH counts them, so results
            ' differ for padded text.
            sql = Regex.Replace(sql, "\bLEN\s*\(", "CHAR_LENGTH(", Opts)
            ' Both become LAST_INSERT_ID(), so identities generated by triggers are not told apart
            ' as SQL Server does, and after a statement that inserts nothing the result can differ
            ' from SQL Server's NULL.
            sql = Regex.Replace(sql, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "LAST_INSERT_ID()", Opts)
            sql = Regex.Replace(sql, "\bsys\s*\.\s*databases\b(?:\s+(?:AS\s+)?(?!(?:WHERE|ORDER|GROUP|JOIN|INNER|LEFT|RIGHT|CROSS|ON|UNION|HAVING|LIMIT)\b)(\w+))?",
                                Function(m) SysDatabases & If(m.Groups(1).Success, m.Groups(1).Value, "sysdatabases") & " ", Opts)
            sql = Regex.Replace(sql, "^BEGIN\s+TRAN(SACTION)?\b.*$", "START TRANSACTION", Opts)
            sql = Regex.Replace(sql, "^(COMMIT|ROLLBACK)\s+(TRAN(SACTION)?|WORK)\b.*$", "$1", Opts)
            sql = Regex.Replace(sql, "^SAVE\s+TRAN(SACTION)?\s+(\w+).*$", "SAVEPOINT $2", Opts)
            Select Case st.Head
                Case "DECLARE" : sql = DeclareVars(sql, declared)
                Case "SET" : sql = TypedSet(sql, declared)
                Case "SELECT"                                                  ' SELECT @v = expr assigns in T-SQL
                    If Regex.IsMatch(sql, "^SELECT\s+@\w+\s*=(?![=>])", Opts) Then
                        sql = Regex.Replace(sql, "(^SELECT\s+|,\s*)(@\w+)\s*=(?![=>])", "$1$2 :=", Opts)
                        st.Silent = True
                    End If
                Case "USE"
                    st.UseDatabase = Regex.Match(sql, "^USE\s+`?([^`\s;]+)", Opts).Groups(1).Value
            End Select
            If sql IsNot Nothing Then sql = TopToLimit(sql)
            st.Text = sql
            Return st
        End Function

        ''' <summary>DECLARE @a INT, @b DECIMAL(18,2) = 5: remembers the types and sets each variable
        ''' (to NULL when no value is given, as T-SQL does; MariaDB user variables outlive the batch).</summary>
        Private Shared Function DeclareVars(sql As String, declared As Dictionary(Of String, String)) As String
            Dim sets As New List(Of String)
            For Each item In SplitTopLevel(sql.Substring(7), ","c)
                Dim m = Regex.Match(item, "^\s*(@\w+)\s+(?:AS\s+)?(\w+\s*(?:\([^)]*\))?)\s*(?:=\s*(.*))?$", Opts)
                If Not m.Success Then Continue For
                declared(m.Groups(1).Value) = m.Groups(2).Value
                Dim value = If(m.Groups(3).Success, CastTo(m.Groups(2).Value, m.Groups(3).Value.Trim()), "NULL")
                sets.Add(m.Groups(1).Value & " = " & value)
            Next
            Return If(sets.Count = 0, Nothing, "SET " & String.Join(", ", sets))
        End Function

        ''' <summary>SET @v = expr gets the declared type of @v, as T-SQL converts on assignment.</summary>
        Private Shared Function TypedSet(sql As String, declared As Dictionary(Of String, String)) As String
            Dim m = Regex.Match(sql, "^SET\s+(@\w+)\s*=\s*(.*)$", Opts)
            If Not m.Success OrElse Not declared.ContainsKey(m.Groups(1).Value) Then Return sql
            Return "SET " & m.Groups(1).Value & " = " & CastTo(declared(m.Groups(1).Value), m.Groups(2).Value.Trim())
        End Function

        Private Shared Function CastTo(type As String, expr As String) As String
            Dim t = Regex.Match(type, "^\w+").Value.ToUpperInvariant()
            Select Case t
                ' Casting to SIGNED neither turns a nonzero value into 1 for BIT nor checks the
                ' narrower ranges of TINYINT, SMALLINT and INT, as SQL Server does on assignment.
                Case "INT", "BIGINT", "SMALLINT", "TINYINT", "BIT" : Return $"CAST(({expr}) AS SIGNED)"
                Case "DECIMAL", "NUMERIC"
                    Dim ps = Regex.Match(type, "\(\s*(\d+)\s*(?:,\s*(\d+))?\s*\)")
                    Return $"CAST(({expr}) AS DECIMAL({If(ps.Success, ps.Groups(1).Value, "18")},{If(ps.Groups(2).Success, ps.Groups(2).Value, "0")}))"
                Case "MONEY", "SMALLMONEY" : Return $"CAST(({expr}) AS DECIMAL(19,4))"
                Case "FLOAT", "REAL" : Return $"CAST(({expr}) AS DOUBLE)"
                ' DATE and DATETIME2 both become DATETIME here, so a DATE variable keeps any time
                ' part, whereas SQL Server drops it.
                Case "DATETIME", "SMALLDATETIME", "DATETIME2", "DATE" : Return $"CAST(({expr}) AS DATETIME)"
                ' Other types, such as VARCHAR(n), are not cast, so assigned text is not cut to
                ' the declared length as SQL Server does.
                Case Else : Return expr
            End Select
        End Function

        ''' <summary>SELECT TOP n ... becomes ... LIMIT n at the end of the (sub)query; also UPDATE/DELETE TOP (n).</summary>
        Private Shared Function TopToLimit(sql As String) As String
            ' PERCENT is matched but dropped, so TOP 10 PERCENT becomes LIMIT 10 rows, whereas SQL
            ' Server returns ten percent of the rows.
            Dim re As New Regex("\b(SELECT(?:\s+DISTINCT)?|UPDATE|DELETE)\s+TOP\s*(?:\(\s*(\d+)\s*\)|(\d+))(?:\s+PERCENT)?", Opts)
            Dim m = re.Match(sql)
            While m.Success
                Dim n = If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(3).Value)
                Dim depth = 0, i = m.Index + m.Length
                While i < sql.Length
                    If sql(i) = "("c Then depth += 1
                    If sql(i) = ")"c Then
                        If depth = 0 Then Exit While
                        depth -= 1
                    End If
                    i += 1
                End While
                Dim body = m.Groups(1).Value & sql.Substring(m.Index + m.Length, i - m.Index - m.Length) & " LIMIT " & n
                ' MariaDB takes no LIMIT directly in IN (...): there it goes into a derived table.
                If Regex.IsMatch(sql.Substring(0, m.Index), "\b(IN|ANY|ALL|SOME)\s*\(\s*$", Opts) Then body = $"SELECT * FROM ({body}) AS zv_top"
                sql = sql.Substring(0, m.Index) & body & sql.Substring(i)
                m = re.Match(sql)
            End While
            Return sql
        End Function

        Private Shared Function SplitTopLevel(s As String, sep As Char) As List(Of String)
            Dim parts As New List(Of String)
            Dim depth = 0, start = 0
            For i = 0 To s.Length - 1
                If s(i) = "("c Then depth += 1
                If s(i) = ")"c Then depth -= 1
                If s(i) = sep AndAlso depth = 0 Then parts.Add(s.Substring(start, i - start)) : start = i + 1
            Next
            parts.Add(s.Substring(start))
            Return parts
        End Function
    End Class

End Namespace
