' Stand-in for System.Data.OleDb and the Access engine. Neither can be had here: under Mono
' every System.Data.OleDb constructor throws NotImplementedException and there is no Jet/ACE
' engine. This file is compiled into the program's assembly off Windows only (see
' src/ZalvoVan.vbproj), where Visual Basic takes these source types over System.Data's. On
' Windows the real provider stays.
'
' It covers only the members the project calls, and hands the work on to SQLite through
' Mono.Data.Sqlite (Mono's GAC, on Debian's libsqlite3-0), on the file named by the connection
' string's Data Source (backslashes become slashes, other keys are ignored; a missing file is an
' error, never created). Access SQL is translated: "?" markers bind by position in the order of
' AddWithValue, "SELECT TOP n ..." becomes "... LIMIT n", and True/False literals become 1/0.
' The settings file's schema is src/Schema/settings.sql.
Imports System.Collections.Generic
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Global.System.Data.Common.DbException
        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Friend Inner As SqliteConnection
        Private ReadOnly Readers As New List(Of OleDbDataReader)

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        ''' <summary>The Data Source of the connection string, as a path with slashes.</summary>
        Public ReadOnly Property DataSource As String
            Get
                Dim b As New Global.System.Data.Common.DbConnectionStringBuilder()
                b.ConnectionString = If(ConnectionString, "")
                Dim v As Object = Nothing
                If Not b.TryGetValue("Data Source", v) OrElse v Is Nothing Then Return ""
                Return v.ToString().Trim().Replace("\"c, "/"c)
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim path As String = DataSource
            If path = "" Then Throw New OleDbException("The connection string names no Data Source: " & ConnectionString)
            If Not IO.File.Exists(path) Then
                Throw New OleDbException("Could not find file '" & path & "'. (Access stand-in: create it with sqlite3 from src/Schema/settings.sql)")
            End If
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = path
            b.FailIfMissing = True
            Try
                Inner = New SqliteConnection(b.ConnectionString)
                Inner.Open()
            Catch ex As Exception
                Inner = Nothing
                Throw New OleDbException("Could not open '" & path & "': " & ex.Message, ex)
            End Try
        End Sub

        ''' <summary>Like OleDb, closing the connection also closes its open readers.</summary>
        Public Sub Close()
            For Each r In Readers.ToArray()
                r.Close()
            Next
            Readers.Clear()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction needs an open connection.")
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function

        Friend Sub Track(r As OleDbDataReader, add As Boolean)
            If add Then Readers.Add(r) Else Readers.Remove(r)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbTransaction
        Implements IDisposable
        Friend ReadOnly Inner As SqliteTransaction
        Public ReadOnly Property Connection As OleDbConnection

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction)
            Me.Connection = connection
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)
        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public Property CommandText As String
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c = Build()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c = Build()
                Return c.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim c = Build()
            Return New OleDbDataReader(Connection, c, c.ExecuteReader())
        End Function

        Private Function Build() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader/ExecuteNonQuery needs an open Connection.")
            End If
            Dim c As SqliteCommand = Connection.Inner.CreateCommand()
            c.CommandText = Translate(CommandText)
            ' A command with no Transaction set is let through here even while its connection has
            ' one open, whereas OleDb throws InvalidOperationException for such a command.
            If Transaction IsNot Nothing Then c.Transaction = Transaction.Inner
            For i As Integer = 0 To Parameters.Count - 1
                Dim v As Object = Parameters(i).Value
                ' A Value of Nothing is bound as NULL here, whereas OleDb sends such a parameter
                ' with no value and the command fails; each ? gets @p1, @p2, … by position, as
                ' Translate numbers them.
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), If(v Is Nothing, DBNull.Value, v)))
            Next
            Return c
        End Function

        Private Shared ReadOnly TopRx As New Regex("^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private Shared ReadOnly BoolRx As New Regex("\b(true|false)\b", RegexOptions.IgnoreCase)

        ''' <summary>
        ''' Access SQL to SQLite: outside '...', "..." and [...] each ? becomes @p1, @p2, ... in
        ''' order and True/False become 1/0; a leading SELECT [DISTINCT] TOP n becomes LIMIT n.
        ''' </summary>
        Friend Shared Function Translate(sql As String) As String
            Dim sb As New StringBuilder()
            Dim n As Integer = 0, i As Integer = 0
            Dim code As New StringBuilder()
            Dim flush = Sub()
                            sb.Append(BoolRx.Replace(code.ToString(), Function(m) If(m.Value.ToLowerInvariant() = "true", "1", "0")))
                            code.Clear()
                        End Sub
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c OrElse ch = """"c OrElse ch = "["c Then
                    flush()
                    Dim close As Char = If(ch = "["c, "]"c, ch)
                    Dim j As Integer = i + 1
                    While j < sql.Length
                        If sql(j) = close Then
                            If close <> "]"c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = close Then j += 2 : Continue While
                            Exit While
                        End If
                        j += 1
                    End While
                    j = Math.Min(j, sql.Length - 1)
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf ch = "?"c Then
                    n += 1
                    code.Append("@p").Append(n)
                    i += 1
                Else
                    code.Append(ch)
                    i += 1
                End If
            End While
            flush()
            Dim result As String = sb.ToString()
            Dim top = TopRx.Match(result)
            If top.Success Then
                result = top.Groups(1).Value & result.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value
            End If
            Return result
        End Function

        ''' <summary>
        ''' Empty here, unlike OleDb, whose Dispose frees the command; the SQLite command that each
        ''' call builds is already disposed by ExecuteNonQuery, by ExecuteScalar, or by the reader's
        ''' Close.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly Conn As OleDbConnection
        Private ReadOnly Cmd As SqliteCommand
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(conn As OleDbConnection, cmd As SqliteCommand, inner As SqliteDataReader)
            Me.Conn = conn
            Me.Cmd = cmd
            Me.Inner = inner
            conn.Track(Me, True)
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Function GetName(index As Integer) As String
            Return Inner.GetName(index)
        End Function

        ''' <summary>Column names match without regard to case, as in Access.</summary>
        Public Function GetOrdinal(name As String) As Integer
            For k As Integer = 0 To Inner.FieldCount - 1
                If String.Equals(Inner.GetName(k), name, StringComparison.OrdinalIgnoreCase) Then Return k
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        ''' <summary>
        ''' Values as Mono.Data.Sqlite gives them: Boolean for BIT/BOOLEAN columns, Int64 for
        ''' integers, String for text, DBNull for NULL. CBool accepts all of these.
        ''' </summary>
        Public Function GetValue(index As Integer) As Object
            Return Inner.GetValue(index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return GetValue(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Sub Close()
            If Not Inner.IsClosed Then Inner.Close()
            Cmd.Dispose()
            Conn.Track(Me, False)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
