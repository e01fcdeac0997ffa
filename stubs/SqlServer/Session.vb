' Stand-in for SQL Server, which can't be had here: one client connection. It answers pre-login
' (no encryption) and Login7, opens a MariaDB connection with the client's login and Initial
' Catalog, and then runs SQL batches, RPC sp_executesql calls and transaction requests on MariaDB.
Imports System.Net.Sockets
Imports System.Text
Imports MySqlConnector

Namespace SqlServerStandIn

    Public Class Session
        Private ReadOnly _client As TcpClient
        Private ReadOnly _channel As TdsChannel
        Private ReadOnly _options As ServerOptions
        Private _db As MySqlConnection
        Private _database As String
        Private _loginDatabase As String
        Private _noCount As Boolean
        Private _transaction As Long            ' descriptor of the open transaction, 0 when none
        Private Shared _nextTransaction As Long

        Public Sub New(client As TcpClient, options As ServerOptions)
            _client = client
            _channel = New TdsChannel(client.GetStream())
            _options = options
        End Sub

        Public Sub Run()
            Try
                If Not Handshake() Then Return
                Do
                    Dim msg = _channel.ReadMessage()
                    If msg Is Nothing Then Exit Do
                    If (msg.Status And &H18) <> 0 Then ResetConnection((msg.Status And &H10) <> 0)
                    Dim w As New TdsWriter()
                    Try
                        Select Case msg.Type
                            Case 1 : SqlBatch(msg.Data, w)
                            Case 3 : Rpc(msg.Data, w)
                            Case 14 : TransactionRequest(msg.Data, w)
                            ' Attention only gets its acknowledgement here: each request is
                            ' answered in full before the next message is read, so nothing is left
                            ' running to cancel.
                            Case 6 : w.Done(&HFD, TdsWriter.DoneAttn, 0, 0)          ' attention
                            Case Else : Throw New NotSupportedException($"The SQL Server stand-in does not handle TDS message type {msg.Type}.")
                        End Select
                    Catch ex As Exception When TypeOf ex IsNot IO.IOException AndAlso TypeOf ex IsNot SocketException
                        Console.Error.WriteLine("request: " & ex.Message)
                        w = New TdsWriter()
                        ' Every failure that is not a socket or I/O error is reported as error
                        ' 50000, severity 16, with the exception's message, not with the number
                        ' SQL Server would use.
                        w.Error(50000, 16, ex.Message)
                        w.Done(&HFD, TdsWriter.DoneError, 0, 0)
                    End Try
                    _channel.Send(w.ToArray())
                Loop
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is SocketException
                ' client went away
            Catch ex As Exception
                Console.Error.WriteLine("session: " & ex.ToString())
            Finally
                _db?.Dispose()
                _client.Close()
            End Try
        End Sub

        ' ---- pre-login and login ----

        Private Function Handshake() As Boolean
            Dim pre = _channel.ReadMessage()
            If pre Is Nothing OrElse pre.Type <> &H12 Then Return False
            ' Options VERSION, ENCRYPTION (2 = not supported), INSTOPT, MARS (off), then their data.
            Dim options As Byte()() = {New Byte() {14, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
            Dim ids As Byte() = {0, 1, 2, 4}
            Dim w As New TdsWriter()
            Dim offset = ids.Length * 5 + 1
            For i = 0 To ids.Length - 1
                w.U8(ids(i)) : w.U8(offset >> 8) : w.U8(offset) : w.U8(0) : w.U8(options(i).Length)
                offset += options(i).Length
            Next
            w.U8(&HFF)
            For Each o In options : w.Raw(o) : Next
            _channel.Send(w.ToArray())

            Dim login = _channel.ReadMessage()
            If login Is Nothing OrElse login.Type <> &H10 Then Return False
            Dim d = login.Data
            Dim field = Function(index As Integer) As Byte()
                            Dim off = BitConverter.ToUInt16(d, 36 + index * 4), len = BitConverter.ToUInt16(d, 38 + index * 4)
                            Return d.Skip(off).Take(len * 2).ToArray()
                        End Function
            Dim user = Encoding.Unicode.GetString(field(1))
            ' The password is sent with each byte's nibbles swapped and XORed with 0xA5.
            Dim pwd = Encoding.Unicode.GetString(field(2).Select(Function(b) CByte((((b Xor &HA5) And &HF) << 4) Or ((b Xor &HA5) >> 4))).ToArray())
            _loginDatabase = Encoding.Unicode.GetString(field(8))
            If _loginDatabase = "" Then _loginDatabase = "master"

            w = New TdsWriter()
            Try
                Dim cs As New MySqlConnectionStringBuilder With {
                    .Server = _options.MariaDbHost, .Port = CUInt(_options.MariaDbPort), .UserID = user, .Password = pwd,
                    .Database = _loginDatabase, .AllowUserVariables = True, .GuidFormat = MySqlGuidFormat.None,
                    .ConvertZeroDateTime = True, .Pooling = False, .SslMode = MySqlSslMode.None,
                    .AllowPublicKeyRetrieval = True, .DefaultCommandTimeout = 600}
                _db = New MySqlConnection(cs.ConnectionString)
                _db.Open()
                ' T-SQL reads "x" as a name.
                Exec("SET SESSION sql_mode = CONCAT(@@SESSION.sql_mode, ',ANSI_QUOTES')")
                ' Text in parameters and variables gets the tables' collation, so comparing them is no "illegal mix".
                Exec("SET collation_connection = IF(@@character_set_database = 'utf8mb4', @@collation_database, @@collation_connection)")
            Catch ex As MySqlException
                If ex.ErrorCode = MySqlErrorCode.UnknownDatabase Then
                    w.Error(4060, 11, $"Cannot open database ""{_loginDatabase}"" requested by the login. The login failed.")
                Else
                    w.Error(18456, 14, $"Login failed for user '{user}'. ({ex.Message})")
                End If
                w.Done(&HFD, TdsWriter.DoneError, 0, 0)
                _channel.Send(w.ToArray())
                Console.WriteLine($"login failed for '{user}': {ex.Message}")
                Return False
            End Try
            _database = _loginDatabase
            If _options.Trace Then Console.WriteLine($"login '{user}', database {_database}")
            w.EnvChange(1, _database, "master")
            w.EnvChangeBytes(7, TdsWriter.Collation, Array.Empty(Of Byte)())
            ' The language is always us_english; the login's language field is not read.
            w.EnvChange(2, "us_english", "")
            w.LoginAck()
            ' The packet size is fixed at TdsChannel.PacketSize; the size the client asks for in
            ' its login is not read.
            w.EnvChange(4, TdsChannel.PacketSize.ToString(), TdsChannel.PacketSize.ToString())
            w.Done(&HFD, 0, 0, 0)
            _channel.Send(w.ToArray())
            Return True
        End Function

        ''' <summary>A pooled connection is reused: roll back what is open (unless told to keep it) and go back to the login database.</summary>
        Private Sub ResetConnection(keepTransaction As Boolean)
            ' Only the transaction, the current database and NOCOUNT are reset; other session
            ' state such as temporary tables and SET options stays, unlike SQL Server's connection
            ' reset.
            If _options.Trace Then Console.WriteLine("reset connection" & If(keepTransaction, " (keeping the transaction)", ""))
            If Not keepTransaction Then Exec("ROLLBACK") : _transaction = 0
            Exec($"USE `{_loginDatabase}`")
            _database = _loginDatabase
            _noCount = False
        End Sub

        Private Sub Exec(sql As String)
            Using cmd As New MySqlCommand(sql, _db)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' ---- requests ----

        Private Sub SqlBatch(data As Byte(), w As TdsWriter)
            Dim r As New TdsReader(data)
            r.SkipAllHeaders()
            Dim text = r.Ucs2((data.Length - r.Pos) \ 2)
            Dim ok = Run(text, Nothing, w, &HFD)
            w.Done(&HFD, If(ok, 0, TdsWriter.DoneError), 0, 0)
        End Sub

        ''' <summary>RPC: sp_executesql (ProcID 10 or by name), possibly several calls in one request.</summary>
        Private Sub Rpc(data As Byte(), w As TdsWriter)
            Dim r As New TdsReader(data)
            r.SkipAllHeaders()
            While Not r.AtEnd
                Dim nameLen = r.U16()
                Dim proc = If(nameLen = &HFFFF, "#" & r.U16(), r.Ucs2(nameLen))
                r.U16()                                                           ' option flags
                Dim values As New List(Of KeyValuePair(Of String, Object))
                While Not r.AtEnd AndAlso r.Data(r.Pos) <> &H80 AndAlso r.Data(r.Pos) <> &HFF
                    Dim pname = r.Ucs2(r.U8())
                    r.U8()                                                        ' status flags
                    values.Add(New KeyValuePair(Of String, Object)(pname, r.ReadTypedValue()))
                End While
                If Not r.AtEnd Then r.Pos += 1                                    ' batch separator
                Dim ok As Boolean
                If proc = "#10" OrElse proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    Dim stmt = If(values.Count > 0, TryCast(values(0).Value, String), Nothing)
                    ' The parameter definition list is skipped, so declared parameter types are
                    ' ignored and output parameters get no value back; SQL Server returns them in
                    ' RETURNVALUE tokens.
                    ok = Run(If(stmt, ""), values.Skip(2).ToList(), w, &HFF)
                Else
                    w.Error(2812, 16, $"The SQL Server stand-in runs only sp_executesql, not '{proc}'.")
                    w.Done(&HFF, TdsWriter.DoneError, 0, 0)
                    ok = False
                End If
                w.ReturnStatus(If(ok, 0, 1))
                w.Done(&HFE, If(ok, 0, TdsWriter.DoneError), 0, 0)
            End While
        End Sub

        ''' <summary>Transaction manager request: begin, commit, rollback, save point.</summary>
        Private Sub TransactionRequest(data As Byte(), w As TdsWriter)
            Dim r As New TdsReader(data)
            r.SkipAllHeaders()
            Dim request = r.U16()
            Try
                Select Case request
                    Case 5                                                        ' begin
                        Dim iso = r.U8()
                        BeginTransaction(iso, w)
                    Case 7, 8                                                     ' commit, rollback
                        Dim name = r.Ucs2(r.U8() \ 2)                            ' length in bytes here
                        Dim again = Not r.AtEnd AndAlso r.U8() <> 0
                        If request = 8 AndAlso name <> "" Then
                            Exec($"ROLLBACK TO SAVEPOINT `{name}`")
                        Else
                            Exec(If(request = 7, "COMMIT", "ROLLBACK"))
                            w.EnvChangeBytes(If(request = 7, 9, 10), Array.Empty(Of Byte)(), BitConverter.GetBytes(_transaction))
                            _transaction = 0
                            If again Then BeginTransaction(If(r.AtEnd, 0, r.U8()), w)
                        End If
                    Case 9                                                        ' save point
                        Exec($"SAVEPOINT `{r.Ucs2(r.U8() \ 2)}`")
                    Case Else
                        Throw New NotSupportedException($"The SQL Server stand-in does not handle transaction request {request}.")
                End Select
                w.Done(&HFD, 0, 0, 0)
            Catch ex As Exception
                w.Error(If(TypeOf ex Is MySqlException, DirectCast(ex, MySqlException).Number, 50000), 16, ex.Message)
                w.Done(&HFD, TdsWriter.DoneError, 0, 0)
            End Try
        End Sub

        Private Sub BeginTransaction(isolation As Integer, w As TdsWriter)
            ' Request value 5, snapshot isolation in TDS, is run as REPEATABLE READ.
            Dim levels = {"", "READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE", "REPEATABLE READ"}
            If isolation > 0 AndAlso isolation < levels.Length Then Exec("SET TRANSACTION ISOLATION LEVEL " & levels(isolation))
            Exec("START TRANSACTION")
            _transaction = Threading.Interlocked.Increment(_nextTransaction)
            w.EnvChangeBytes(8, BitConverter.GetBytes(_transaction), Array.Empty(Of Byte)())
        End Sub

        ''' <summary>Runs a T-SQL batch (with sp_executesql parameters, if any) and writes its results;
        ''' each statement ends with a DONE (batch) or DONEINPROC (RPC) token. False after an error.</summary>
        Private Function Run(text As String, parameters As List(Of KeyValuePair(Of String, Object)), w As TdsWriter, doneToken As Integer) As Boolean
            Try
                If _options.Trace Then Console.WriteLine("T-SQL> " & text)
                If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                    ' The parameters become user variables: SET @P_x := value, ...
                    Using cmd As New MySqlCommand("", _db)
                        Dim sets As New List(Of String)
                        For i = 0 To parameters.Count - 1
                            Dim name = parameters(i).Key
                            If Not name.StartsWith("@") Then name = "@" & name
                            ' The casts keep the parameter's type where a literal would lose it.
                            Dim value = parameters(i).Value, expr = "@zvParam" & i
                            If TypeOf value Is DBNull Then
                                expr = "CAST(NULL AS CHAR)"
                            ElseIf TypeOf value Is Double Then
                                expr = $"CAST({expr} AS DOUBLE)"
                            End If
                            sets.Add($"{name} := {expr}")
                            cmd.Parameters.AddWithValue("@zvParam" & i, value)
                        Next
                        cmd.CommandText = "SET " & String.Join(", ", sets)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
                For Each st In TSql.Translate(text)
                    If st.NoCount.HasValue Then _noCount = st.NoCount.Value
                    If st.Text Is Nothing Then Continue For
                    If _options.Trace Then Console.WriteLine("MariaDB> " & st.Text)
                    Using cmd As New MySqlCommand(st.Text, _db)
                        Dim affected As Integer
                        Using reader = cmd.ExecuteReader()
                            Do
                                If reader.FieldCount > 0 AndAlso st.Silent Then
                                    While reader.Read() : End While
                                ElseIf reader.FieldCount > 0 Then
                                    Dim rows = ResultColumn.WriteResult(w, reader)
                                    w.Done(doneToken, TdsWriter.DoneMore Or If(_noCount, 0, TdsWriter.DoneCount), TdsWriter.CmdSelect, rows)
                                End If
                            Loop While reader.NextResult()
                            affected = reader.RecordsAffected
                        End Using
                        Dim curCmd = If(st.Head = "INSERT", TdsWriter.CmdInsert, If(st.Head = "UPDATE", TdsWriter.CmdUpdate, If(st.Head = "DELETE", TdsWriter.CmdDelete, 0)))
                        If curCmd <> 0 Then w.Done(doneToken, TdsWriter.DoneMore Or If(_noCount, 0, TdsWriter.DoneCount), curCmd, Math.Max(affected, 0))
                    End Using
                    If st.UseDatabase IsNot Nothing Then
                        w.EnvChange(1, st.UseDatabase, _database)
                        _database = st.UseDatabase
                    End If
                Next
                Return True
            Catch ex As Exception
                If _options.Trace Then Console.WriteLine("error: " & ex.Message)
                ' MariaDB's own error numbers are passed on as they are, so a client sees MariaDB
                ' numbers where SQL Server would give its own.
                w.Error(If(TypeOf ex Is MySqlException, DirectCast(ex, MySqlException).Number, 50000), 16, ex.Message)
                ' The batch stops at the first failing statement, while SQL Server runs on after
                ' most severity-16 errors.
                w.Done(doneToken, TdsWriter.DoneError Or TdsWriter.DoneMore, 0, 0)
                Return False
            End Try
        End Function
    End Class

End Namespace
