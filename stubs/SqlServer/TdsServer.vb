' Stand-in for Microsoft SQL Server, which these machines can't run. It listens on 127.0.0.1 port 1433,
' speaks the part of TDS 7.4 that System.Data.SqlClient uses (pre-login without encryption, login7,
' SQL batches, RPC sp_executesql and RPC of a procedure by name, transaction begin/commit/rollback,
' attention, connection reset) and hands every statement on to MariaDB through MySqlConnector,
' rewritten by SqlRewriter. A login opens a MariaDB connection with the login's own user, password
' and database. Usage: mono SqlServer.exe [MariaDB port on 127.0.0.1, default 3307]
Public Class TdsServer
    Private Shared mariaPort As Integer = 3307
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly w As New BinaryWriter(New MemoryStream())
    Private db As MySqlConnection
    Private packetSize As Integer = 4096
    Private txId As Long
    Private inTx As Boolean

    Public Shared Sub Main(ByVal args() As String)
        If args.Length > 0 Then mariaPort = CInt(args(0))
        Dim listener As New TcpListener(IPAddress.Loopback, 1433)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:1433, MariaDB on 127.0.0.1:" & mariaPort)
        Do
            Dim session As New TdsServer(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Private Sub New(ByVal c As TcpClient)
        client = c
        stream = c.GetStream()
    End Sub

    Private Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim m() As Byte = ReadMessage(type, status)
                If m Is Nothing Then Exit Do
                Try
                    ' A reset only rolls back an open transaction. Temporary tables, session
                    ' variables and other state on the MariaDB connection carry over to the next
                    ' request, unlike SQL Server's reset, which clears such session state.
                    If (status And 8) <> 0 AndAlso inTx Then RunSql("ROLLBACK") : inTx = False ' reset connection
                    Select Case type
                        Case 18 : PreLogin()
                        Case 16 : If Not Login(m) Then Exit Do
                        Case 1 : Dim at As Integer = BitConverter.ToInt32(m, 0) : Execute(Encoding.Unicode.GetString(m, at, m.Length - at), Nothing, False)
                        Case 3 : Rpc(m)
                        Case 14 : Transaction(m)
                        Case 6 : Done(&HFD, &H20, 0, 0) : Flush() ' attention: the request already ran to its end
                    End Select
                Catch ex As Exception When Not TypeOf ex Is IOException
                    SendError(ex)
                    Done(&HFD, 2, 0, 0)
                    Flush()
                End Try
            Loop
        Catch ex As IOException
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' ---- packets -------------------------------------------------------------------------------

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim data As New MemoryStream()
        Do
            Dim h() As Byte = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If data.Length = 0 Then type = h(0) : status = h(1)
            Dim body() As Byte = ReadExact(h(2) * 256 + h(3) - 8)
            If body Is Nothing Then Return Nothing
            data.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return data.ToArray()
        Loop
    End Function

    Private Function ReadExact(ByVal n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim k As Integer = stream.Read(buf, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return buf
    End Function

    ''' <summary>Sends the tokens written so far as one tabular-result message.</summary>
    Private Sub Flush()
        Dim data() As Byte = DirectCast(w.BaseStream, MemoryStream).ToArray()
        w.BaseStream.SetLength(0)
        Dim pos As Integer = 0, id As Integer = 1
        Do
            Dim n As Integer = Math.Min(packetSize - 8, data.Length - pos)
            Dim last As Boolean = pos + n >= data.Length
            stream.Write(New Byte() {4, If(last, 1, 0), (n + 8) >> 8, (n + 8) And 255, 0, 0, id And 255, 0}, 0, 8)
            stream.Write(data, pos, n)
            pos += n : id += 1
        Loop Until pos >= data.Length
    End Sub

    ' ---- tokens --------------------------------------------------------------------------------

    Private Sub WriteB(ByVal s As String) ' B_VARCHAR
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub Done(ByVal token As Byte, ByVal status As Integer, ByVal curCmd As Integer, ByVal count As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    ''' <summary>ENVCHANGE; text values are counted in characters, binary ones in bytes.</summary>
    Private Sub EnvChange(ByVal type As Byte, ByVal newValue() As Byte, ByVal oldValue() As Byte, Optional ByVal text As Boolean = False)
        Dim unit As Integer = If(text, 2, 1)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + newValue.Length + oldValue.Length)) : w.Write(type)
        w.Write(CByte(newValue.Length \ unit)) : w.Write(newValue)
        w.Write(CByte(oldValue.Length \ unit)) : w.Write(oldValue)
    End Sub

    Private Sub SendError(ByVal number As Integer, ByVal severity As Byte, ByVal message As String)
        Const server As String = "SqlServer"
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(severity)
        w.Write(CUShort(message.Length)) : w.Write(Encoding.Unicode.GetBytes(message))
        WriteB(server) : WriteB("") : w.Write(0)
    End Sub

    ''' <summary>MariaDB's duplicate key becomes SQL Server's 2627; other numbers (a SIGNAL's own too) stay.</summary>
    Private Sub SendError(ByVal ex As Exception)
        Dim my As MySqlException = TryCast(ex, MySqlException)
        If my Is Nothing Then
            Console.WriteLine(ex.ToString())
            ' An exception that does not come from MariaDB is reported as number 50000, the number
            ' SQL Server gives to messages raised without one of their own.
            SendError(50000, 16, ex.Message)
        ElseIf my.Number = 1062 Then
            SendError(2627, 14, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key. " & my.Message)
        Else
            SendError(my.Number, 16, my.Message)
        End If
    End Sub

    ' ---- requests ------------------------------------------------------------------------------

    Private Sub PreLogin()
        ' options VERSION, ENCRYPTION (not supported), INSTOPT, MARS; then version 12.0.2000, 2, 0, 0
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            12, 0, 7, &HD0, 0, 0, 2, 0, 0})
        Flush()
    End Sub

    Private Function LoginText(ByVal m() As Byte, ByVal at As Integer, Optional ByVal password As Boolean = False) As String
        Dim b(BitConverter.ToUInt16(m, at + 2) * 2 - 1) As Byte
        Array.Copy(m, BitConverter.ToUInt16(m, at), b, 0, b.Length)
        If password Then
            For i As Integer = 0 To b.Length - 1
                Dim x As Integer = b(i) Xor &HA5
                b(i) = CByte(((x << 4) Or (x >> 4)) And 255)
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Private Function Login(ByVal m() As Byte) As Boolean
        ' The password is not checked here. MariaDB accepts or refuses the connection opened with
        ' it, and a refusal is answered with SQL Server's login-failure number 18456.
        Dim requested As Integer = BitConverter.ToInt32(m, 8)
        Dim user As String = LoginText(m, 40), database As String = LoginText(m, 68)
        Dim cs As New MySqlConnectionStringBuilder With {
            .Server = "127.0.0.1", .Port = CUInt(mariaPort), .UserID = user, .Password = LoginText(m, 44, True),
            .Database = database, .Pooling = False, .AllowUserVariables = True, .GuidFormat = MySqlGuidFormat.None,
            .ConvertZeroDateTime = True, .DefaultCommandTimeout = 0}
        Try
            db = New MySqlConnection(cs.ConnectionString)
            db.Open()
            RunSql("SET SESSION sql_mode = CONCAT(@@sql_mode, ',PIPES_AS_CONCAT')")
        Catch ex As MySqlException
            Console.WriteLine("login of " & user & " refused: " & ex.Message)
            SendError(18456, 14, "Login failed for user '" & user & "'.")
            Done(&HFD, 2, 0, 0)
            Flush()
            Return False
        End Try
        EnvChange(1, Encoding.Unicode.GetBytes(database), New Byte() {}, True)
        EnvChange(7, Collation, New Byte() {})
        Const name As String = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(1 + 4 + 1 + name.Length * 2 + 4))
        w.Write(New Byte() {1, &H74, 0, 0, 4}) : WriteB(name) : w.Write(New Byte() {12, 0, 7, &HD0})
        If requested >= 512 AndAlso requested <= 32767 Then
            EnvChange(4, Encoding.Unicode.GetBytes(CStr(requested)), Encoding.Unicode.GetBytes(CStr(packetSize)), True)
        End If
        Done(&HFD, 0, 0, 0)
        Flush()
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Return True
    End Function

    Private Function ReadName(ByVal r As BinaryReader, ByVal chars As Integer) As String
        Return Encoding.Unicode.GetString(r.ReadBytes(chars * 2))
    End Function

    ''' <summary>RPC: sp_executesql (statement, declarations, values) or a procedure called by name.</summary>
    Private Sub Rpc(ByVal m() As Byte)
        Dim r As New BinaryReader(New MemoryStream(m))
        r.BaseStream.Position = BitConverter.ToInt32(m, 0)
        Dim nameLength As Integer = r.ReadUInt16()
        ' SQL Server lets a client name several system procedures by number, but only number 10
        ' (sp_executesql) is recognised here. Any other number is given the name ?.
        Dim proc As String = If(nameLength = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "?"), ReadName(r, nameLength))
        r.ReadUInt16() ' option flags
        Dim names As New List(Of String), values As New List(Of Object)
        While r.BaseStream.Position < m.Length
            Dim name As String = ReadName(r, r.ReadByte())
            Dim status As Byte = r.ReadByte()
            Dim value As Object = TdsTypes.ReadValue(r)
            ' Parameters sent with the default flag are dropped. The call below then passes NULL
            ' in their place, where SQL Server would use the default declared by the procedure.
            If (status And 2) = 0 Then names.Add(name.TrimStart("@"c)) : values.Add(value) ' 2: default
        End While

        Dim pars As New List(Of MySqlParameter)
        If proc.ToLowerInvariant() = "sp_executesql" Then
            For i As Integer = 2 To names.Count - 1
                pars.Add(New MySqlParameter("@" & names(i), values(i)))
            Next
            Execute(SqlRewriter.Rewrite(CStr(values(0)), AddressOf ParamCount), pars, True)
        Else
            Dim args As New List(Of String)
            For Each p As String In ParamNames(proc)
                Dim i As Integer = names.FindIndex(Function(n) String.Equals(n, p, StringComparison.OrdinalIgnoreCase))
                args.Add(If(i < 0, "NULL", "@p" & args.Count))
                If i >= 0 Then pars.Add(New MySqlParameter("@p" & (args.Count - 1), values(i)))
            Next
            ' Only the result sets and the final row count go back. Unlike SQL Server, no return
            ' status and no output parameter values are sent after a procedure call.
            Execute("CALL " & proc & "(" & String.Join(", ", args) & ")", pars, True)
        End If
    End Sub

    ''' <summary>A procedure's parameter names in order, from information_schema.PARAMETERS.</summary>
    Private Function ParamNames(ByVal proc As String) As List(Of String)
        Dim names As New List(Of String)
        Using cmd As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() " &
                                      "AND SPECIFIC_NAME = @name AND ROUTINE_TYPE = 'PROCEDURE' ORDER BY ORDINAL_POSITION", db)
            cmd.Parameters.AddWithValue("@name", proc)
            Using r As MySqlDataReader = cmd.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
        End Using
        Return names
    End Function

    Private Function ParamCount(ByVal proc As String) As Integer
        Return ParamNames(proc).Count
    End Function

    ''' <summary>Batch or sp_executesql/procedure: each result set, then the final DONE or DONEPROC with the row count.</summary>
    Private Sub Execute(ByVal sql As String, ByVal pars As List(Of MySqlParameter), ByVal inProc As Boolean)
        If Not inProc Then sql = SqlRewriter.Rewrite(sql, AddressOf ParamCount)
        Dim status As Integer = 0
        Dim count As Long = -1
        Try
            Using cmd As New MySqlCommand(sql, db)
                cmd.CommandTimeout = 0
                If pars IsNot Nothing Then cmd.Parameters.AddRange(pars.ToArray())
                Using r As MySqlDataReader = cmd.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then Done(If(inProc, &HFF, &HFD), &H11, &HC1, TdsTypes.WriteResult(w, r))
                    Loop While r.NextResult()
                    count = r.RecordsAffected
                End Using
            End Using
        Catch ex As Exception When Not TypeOf ex Is IOException
            SendError(ex)
            status = 2
        End Try
        Done(If(inProc, &HFE, &HFD), status Or If(count >= 0, &H10, 0), 0, Math.Max(count, 0))
        Flush()
    End Sub

    Private Sub RunSql(ByVal sql As String)
        Using cmd As New MySqlCommand(sql, db)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Transaction manager request: begin (5), commit (7), rollback (8).</summary>
    Private Sub Transaction(ByVal m() As Byte)
        Dim current() As Byte = BitConverter.GetBytes(txId)
        ' Only the request type is read. The isolation level and transaction name that a begin
        ' request carries are ignored, so every transaction runs at MariaDB's session isolation
        ' level.
        Select Case BitConverter.ToUInt16(m, BitConverter.ToInt32(m, 0))
            Case 5
                RunSql("START TRANSACTION")
                txId += 1 : inTx = True
                EnvChange(8, BitConverter.GetBytes(txId), New Byte() {})
            Case 7
                RunSql("COMMIT")
                inTx = False
                EnvChange(9, New Byte() {}, current)
            Case 8
                RunSql("ROLLBACK")
                inTx = False
                EnvChange(10, New Byte() {}, current)
        End Select
        Done(&HFD, 0, 0, 0)
        Flush()
    End Sub
End Class
