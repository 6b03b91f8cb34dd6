' Stand-in for SQL Server (a replacement, not the real product): one client connection of the TDS
' 7.4 server. It answers PRELOGIN without encryption, opens the MariaDB connection with LOGIN7's
' user, password and database, runs SQL batches, RPC calls (sp_executesql and stored procedures)
' and transaction requests on it, and sends the results, row counts and errors back as TDS tokens.
' Only the T-SQL forms that MelnoFen sends are translated.

Public Class TdsSession

    Private Const PacketSize As Integer = 4096
    Private Const DoneMore As UShort = &H1US
    Private Const DoneError As UShort = &H2US
    Private Const DoneCount As UShort = &H10US
    Private Const DoneAttention As UShort = &H20US
    Private Const SelectCommand As UShort = &HC1US
    Private Const UpdateCommand As UShort = &HC5US

    ' Thai_CI_AS: the code page 874 that SqlClient uses for VARCHAR parameters.
    Private Shared ReadOnly Collation() As Byte = {&H1E, &H4, &HD0, 0, 0}
    Private Shared ReadOnly Thai As Encoding = Encoding.GetEncoding(874)
    Private Shared ReadOnly Epoch As New Date(1900, 1, 1)

    Private ReadOnly Client As TcpClient
    Private ReadOnly Stream As NetworkStream
    Private ReadOnly MariaDb As String
    Private Connection As MySqlConnection
    Private Transaction As MySqlTransaction
    Private TransactionId As Long

    Public Sub New(ByVal client As TcpClient, ByVal mariaDb As String)
        Me.Client = client
        Me.Stream = client.GetStream
        Me.MariaDb = mariaDb
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type, status As Byte
                Dim message() As Byte = ReadMessage(type, status)
                If message Is Nothing Then Exit Do
                ' On the reset-connection status bit, only an open transaction is rolled back; SQL
                ' Server also resets the rest of the session state.
                If (status And &H8) <> 0 AndAlso Transaction IsNot Nothing Then
                    Transaction.Rollback()
                    Transaction = Nothing
                End If
                Dim reply As New BinaryWriter(New MemoryStream)
                Select Case type
                    Case &H12 : PreLogin(reply)
                    Case &H10 : Login(New BinaryReader(New MemoryStream(message)), reply)
                    Case &H1 : Batch(Requests(message), reply)
                    Case &H3 : Rpc(Requests(message), reply)
                    Case &HE : TransactionRequest(Requests(message), reply)
                    ' An attention message gets only a DONE token with the attention flag, because
                    ' the request has already run to its end; SQL Server would cancel a request
                    ' still running.
                    Case &H6 : Done(reply, &HFD, DoneAttention, 0, 0)
                End Select
                Send(CType(reply.BaseStream, MemoryStream).ToArray)
            Loop
        Catch ex As IOException
        Finally
            If Connection IsNot Nothing Then Connection.Dispose()
            Client.Close()
        End Try
    End Sub

    ''' <summary>Reads the packets of one message; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim message As New MemoryStream
        Do
            Dim header() As Byte = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            status = header(1)
            Dim body() As Byte = ReadExactly(header(2) * 256 + header(3) - 8)
            If body Is Nothing Then Return Nothing
            message.Write(body, 0, body.Length)
            If (header(1) And 1) = 1 Then Return message.ToArray
        Loop
    End Function

    Private Function ReadExactly(ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = Stream.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    ''' <summary>Sends a reply as packets of type 4 (tabular result).</summary>
    Private Sub Send(ByVal data() As Byte)
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim size As Integer = Math.Min(PacketSize - 8, data.Length - offset)
            Dim last As Boolean = offset + size = data.Length
            ' Every reply packet has type 4 and a session id of zero, while SQL Server puts its
            ' own session id in these two bytes.
            Dim header() As Byte = {4, If(last, CByte(1), CByte(0)), CByte((size + 8) >> 8), CByte((size + 8) And &HFF), 0, 0, packetId, 0}
            Stream.Write(header, 0, 8)
            Stream.Write(data, offset, size)
            offset += size
            packetId = CByte((packetId + 1) Mod 256)
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>Skips the ALL_HEADERS of a batch, RPC or transaction request.</summary>
    Private Shared Function Requests(ByVal message() As Byte) As BinaryReader
        Dim reader As New BinaryReader(New MemoryStream(message))
        reader.BaseStream.Position = reader.ReadUInt32
        Return reader
    End Function

    ''' <summary>
    ''' The client's PRELOGIN is not read and the reply is fixed, with encryption refused; SQL
    ''' Server negotiates these options.
    ''' </summary>
    Private Sub PreLogin(ByVal reply As BinaryWriter)
        ' VERSION 11.0, ENCRYPTION not supported, INSTOPT, MARS off
        reply.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                11, 0, 0, 0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' MariaDB checks the user and password. A failure is sent as error 18456 with class 16 and
    ''' MariaDB's message appended, whereas SQL Server gives class 14 and a generic text.
    ''' </summary>
    Private Sub Login(ByVal message As BinaryReader, ByVal reply As BinaryWriter)
        Dim user As String = LoginText(message, 40)
        Dim password As String = Encoding.Unicode.GetString(LoginBytes(message, 44).Select(
            Function(b) CByte((b Xor &HA5) >> 4 Or ((b Xor &HA5) << 4 And &HF0))).ToArray)
        Dim database As String = LoginText(message, 68)
        Try
            Dim builder As New MySqlConnectionStringBuilder(MariaDb) With {.UserID = user, .Password = password, .Database = database}
            Connection = New MySqlConnection(builder.ConnectionString)
            Connection.Open()
        Catch ex As MySqlException
            ErrorToken(reply, 18456, "Login failed for user '" & user & "'. " & ex.Message)
            Done(reply, &HFD, DoneError, 0, 0)
            Return
        End Try
        ' The old database in this change is always master, and the collation sent is always the
        ' Thai one.
        EnvChange(reply, 1, BVarChar(database), BVarChar("master"))
        EnvChange(reply, 7, BVarByte(Collation), BVarByte({}))
        EnvChange(reply, 4, BVarChar(CStr(PacketSize)), BVarChar(CStr(PacketSize)))
        ' The LOGINACK always names version 11.0, whichever MariaDB answers behind it.
        Dim name As String = "Microsoft SQL Server"
        reply.Write(CByte(&HAD))
        reply.Write(CUShort(10 + 2 * name.Length))
        reply.Write(New Byte() {1, &H74, 0, 0, 4})
        reply.Write(BVarChar(name))
        reply.Write(New Byte() {11, 0, 0, 0})
        Done(reply, &HFD, 0, 0, 0)
    End Sub

    ''' <summary>A text of LOGIN7 by the offset and length (in characters) stored at position.</summary>
    Private Shared Function LoginBytes(ByVal message As BinaryReader, ByVal position As Integer) As Byte()
        message.BaseStream.Position = position
        Dim offset As Integer = message.ReadUInt16
        Dim length As Integer = message.ReadUInt16
        message.BaseStream.Position = offset
        Return message.ReadBytes(2 * length)
    End Function

    Private Shared Function LoginText(ByVal message As BinaryReader, ByVal position As Integer) As String
        Return Encoding.Unicode.GetString(LoginBytes(message, position))
    End Function

    Private Sub Batch(ByVal request As BinaryReader, ByVal reply As BinaryWriter)
        Dim sql As String = Encoding.Unicode.GetString(request.ReadBytes(CInt(request.BaseStream.Length - request.BaseStream.Position)))
        Execute(Translate(sql), CommandType.Text, New List(Of MySqlParameter), False, reply)
    End Sub

    ''' <summary>sp_executesql (procedure id 10) or a stored procedure called by name.</summary>
    Private Sub Rpc(ByVal request As BinaryReader, ByVal reply As BinaryWriter)
        Dim nameLength As UShort = request.ReadUInt16
        Dim procedure As String = Nothing
        If nameLength = &HFFFF Then
            request.ReadUInt16()
        Else
            procedure = Encoding.Unicode.GetString(request.ReadBytes(2 * nameLength)).Trim("["c, "]"c)
        End If
        request.ReadUInt16()
        Dim parameters As New List(Of MySqlParameter)
        While request.BaseStream.Position < request.BaseStream.Length
            Dim name As String = Encoding.Unicode.GetString(request.ReadBytes(2 * request.ReadByte))
            request.ReadByte()
            parameters.Add(New MySqlParameter(name, If(ReadValue(request), DBNull.Value)))
        End While
        If procedure IsNot Nothing Then
            Execute(procedure, CommandType.StoredProcedure, parameters, True, reply)
        Else
            Execute(Translate(CStr(parameters(0).Value)), CommandType.Text, parameters.Skip(2).ToList, True, reply)
        End If
    End Sub

    ''' <summary>Reads a parameter's TYPE_INFO and value; Nothing for NULL.</summary>
    Private Shared Function ReadValue(ByVal request As BinaryReader) As Object
        Dim type As Byte = request.ReadByte
        Select Case type
            Case &HE7, &HA7, &HEF, &HAF
                Dim maxLength As UShort = request.ReadUInt16
                ' The five collation bytes are skipped, so VARCHAR data is always decoded as code
                ' page 874; SQL Server decodes it by the collation given here.
                request.ReadBytes(5)
                Dim data() As Byte
                If maxLength = &HFFFF Then
                    If request.ReadUInt64 = ULong.MaxValue Then Return Nothing
                    Dim parts As New MemoryStream
                    Do
                        Dim chunk As Integer = request.ReadInt32
                        If chunk = 0 Then Exit Do
                        parts.Write(request.ReadBytes(chunk), 0, chunk)
                    Loop
                    data = parts.ToArray
                Else
                    Dim length As UShort = request.ReadUInt16
                    If length = &HFFFF Then Return Nothing
                    data = request.ReadBytes(length)
                End If
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode, Thai).GetString(data)
            Case &H26, &H68, &H6D, &H6F
                request.ReadByte()
                Select Case request.ReadByte
                    Case 0 : Return Nothing
                    Case 1 : Return If(type = &H68, CObj(request.ReadByte <> 0), request.ReadByte)
                    Case 2 : Return request.ReadInt16
                    Case 4 : Return If(type = &H26, CObj(request.ReadInt32), request.ReadSingle)
                    Case Else
                        If type = &H26 Then Return request.ReadInt64
                        If type = &H6D Then Return request.ReadDouble
                        Return Epoch.AddDays(request.ReadInt32).AddMilliseconds(request.ReadUInt32 / 0.3)
                End Select
            Case &H6A, &H6C
                request.ReadBytes(2)
                Dim scale As Byte = request.ReadByte
                Dim length As Byte = request.ReadByte
                If length = 0 Then Return Nothing
                Dim positive As Boolean = request.ReadByte = 1
                Dim data(15) As Byte
                request.ReadBytes(length - 1).CopyTo(data, 0)
                Return New Decimal(BitConverter.ToInt32(data, 0), BitConverter.ToInt32(data, 4), BitConverter.ToInt32(data, 8), Not positive, scale)
            Case Else
                Throw New NotSupportedException("TDS type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    ''' <summary>The T-SQL forms that MelnoFen sends, in MariaDB's words.</summary>
    Public Shared Function Translate(ByVal sql As String) As String
        ' SQL Server runs T-SQL itself. Here, only bracketed names, ISNULL, getdate and CONVERT to
        ' VARCHAR with styles 20, 103 or 114 are rewritten, and all other text reaches MariaDB
        ' unchanged.
        sql = Regex.Replace(sql, "\[(\w+)\]", "`$1`")
        sql = Regex.Replace(sql, "\bISNULL\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\bgetdate\s*\(\s*\)", "NOW()", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "\bCONVERT\s*\(\s*VARCHAR\s*\(\s*(\d+)\s*\)\s*,\s*([^,()]+?)\s*,\s*(20|103|114)\s*\)",
            Function(m) "LEFT(DATE_FORMAT(" & m.Groups(2).Value & ", '" &
                New Dictionary(Of String, String) From {{"20", "%Y-%m-%d %H:%i:%s"}, {"103", "%d/%m/%Y"}, {"114", "%H:%i:%s:%f"}}(m.Groups(3).Value) &
                "'), " & m.Groups(1).Value & ")", RegexOptions.IgnoreCase)
    End Function

    Private Sub Execute(ByVal text As String, ByVal type As CommandType, ByVal parameters As List(Of MySqlParameter), ByVal rpc As Boolean, ByVal reply As BinaryWriter)
        Dim token As Byte = If(rpc, CByte(&HFE), CByte(&HFD))
        Try
            Using command As New MySqlCommand(text, Connection, Transaction) With {.CommandType = type}
                command.Parameters.AddRange(parameters.ToArray)
                Using reader As MySqlDataReader = command.ExecuteReader
                    Do
                        If reader.FieldCount > 0 Then
                            Dim rows As Long = WriteResult(reader, reply)
                            Done(reply, If(rpc, CByte(&HFF), CByte(&HFD)), DoneMore Or DoneCount, SelectCommand, rows)
                        End If
                    Loop While reader.NextResult
                    Dim affected As Integer = reader.RecordsAffected
                    Done(reply, token, If(affected >= 0, DoneCount, 0US), UpdateCommand, Math.Max(affected, 0))
                End Using
            End Using
        Catch ex As Exception When TypeOf ex Is MySqlException OrElse TypeOf ex Is ArgumentException
            ' Every failure is reported as error number 50000 with MariaDB's message, not with SQL
            ' Server's own error numbers.
            ErrorToken(reply, 50000, ex.Message)
            Done(reply, token, DoneError, 0, 0)
        End Try
    End Sub

    ''' <summary>COLMETADATA and ROW tokens for the current result set; returns the row count.</summary>
    Private Shared Function WriteResult(ByVal reader As MySqlDataReader, ByVal reply As BinaryWriter) As Long
        Dim schema As DataTable = reader.GetSchemaTable
        Dim codes(reader.FieldCount - 1) As TypeCode
        Dim scales(reader.FieldCount - 1) As Integer
        reply.Write(CByte(&H81))
        reply.Write(CUShort(reader.FieldCount))
        For i As Integer = 0 To reader.FieldCount - 1
            codes(i) = Type.GetTypeCode(reader.GetFieldType(i))
            reply.Write(0UI)
            reply.Write(1US)
            Select Case codes(i)
                Case TypeCode.Boolean : reply.Write(New Byte() {&H68, 1})
                Case TypeCode.SByte, TypeCode.Byte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32 : reply.Write(New Byte() {&H26, 4})
                Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : reply.Write(New Byte() {&H26, 8})
                Case TypeCode.Single, TypeCode.Double : reply.Write(New Byte() {&H6D, 8})
                Case TypeCode.DateTime : reply.Write(New Byte() {&H6F, 8})
                Case TypeCode.Decimal
                    Dim scale As Object = schema.Rows(i)("NumericScale")
                    scales(i) = If(IsDBNull(scale), 4, CInt(scale))
                    reply.Write(New Byte() {&H6A, 17, 38, CByte(scales(i))})
                ' Every type not handled above is sent as VARCHAR(8000) in the Thai collation,
                ' while its values are written as UTF-16 text.
                Case Else
                    codes(i) = TypeCode.String
                    reply.Write(CByte(&HE7))
                    reply.Write(8000US)
                    reply.Write(Collation)
            End Select
            reply.Write(BVarChar(reader.GetName(i)))
        Next
        Dim rows As Long = 0
        While reader.Read
            reply.Write(CByte(&HD1))
            For i As Integer = 0 To reader.FieldCount - 1
                WriteValue(reply, codes(i), scales(i), If(reader.IsDBNull(i), Nothing, reader.GetValue(i)))
            Next
            rows += 1
        End While
        Return rows
    End Function

    Private Shared Sub WriteValue(ByVal reply As BinaryWriter, ByVal code As TypeCode, ByVal scale As Integer, ByVal value As Object)
        If value Is Nothing Then
            If code = TypeCode.String Then reply.Write(&HFFFFUS) Else reply.Write(CByte(0))
            Return
        End If
        Select Case code
            Case TypeCode.Boolean : reply.Write(New Byte() {1, If(CBool(value), CByte(1), CByte(0))})
            Case TypeCode.SByte, TypeCode.Byte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32
                reply.Write(CByte(4))
                reply.Write(Convert.ToInt32(value))
            Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64
                reply.Write(CByte(8))
                reply.Write(Convert.ToInt64(value))
            Case TypeCode.Single, TypeCode.Double
                reply.Write(CByte(8))
                reply.Write(Convert.ToDouble(value))
            Case TypeCode.DateTime
                Dim time As Date = CDate(value)
                reply.Write(CByte(8))
                reply.Write((time.Date - Epoch).Days)
                reply.Write(CUInt(Math.Round(time.TimeOfDay.TotalMilliseconds * 0.3)))
            Case TypeCode.Decimal
                Dim number As Decimal = Math.Round(CDec(value), scale)
                Dim whole As Decimal = Math.Abs(number)
                For k As Integer = 1 To scale
                    whole *= 10
                Next
                Dim bits() As Integer = Decimal.GetBits(Decimal.Truncate(whole))
                reply.Write(New Byte() {17, If(number >= 0, CByte(1), CByte(0))})
                reply.Write(bits(0))
                reply.Write(bits(1))
                reply.Write(bits(2))
                reply.Write(0)
            Case Else
                Dim data() As Byte = Encoding.Unicode.GetBytes(Convert.ToString(value))
                reply.Write(CUShort(data.Length))
                reply.Write(data)
        End Select
    End Sub

    ''' <summary>Begin (5), commit (7) and rollback (8) of a transaction on the connection.</summary>
    Private Sub TransactionRequest(ByVal request As BinaryReader, ByVal reply As BinaryWriter)
        Try
            Select Case request.ReadUInt16
                Case 5
                    Transaction = Connection.BeginTransaction
                    ' The transaction descriptor is this session's counter, starting from 1, not a
                    ' descriptor assigned by SQL Server.
                    TransactionId += 1
                    EnvChange(reply, 8, BVarByte(BitConverter.GetBytes(TransactionId)), BVarByte({}))
                Case 7
                    Transaction.Commit()
                    Transaction = Nothing
                    EnvChange(reply, 9, BVarByte({}), BVarByte(BitConverter.GetBytes(TransactionId)))
                Case 8
                    Transaction.Rollback()
                    Transaction = Nothing
                    EnvChange(reply, 10, BVarByte({}), BVarByte(BitConverter.GetBytes(TransactionId)))
            End Select
            Done(reply, &HFD, 0, 0, 0)
        Catch ex As Exception When TypeOf ex Is MySqlException OrElse TypeOf ex Is InvalidOperationException
            ErrorToken(reply, 50000, ex.Message)
            Done(reply, &HFD, DoneError, 0, 0)
        End Try
    End Sub

    Private Shared Function BVarChar(ByVal text As String) As Byte()
        Return New Byte() {CByte(text.Length)}.Concat(Encoding.Unicode.GetBytes(text)).ToArray
    End Function

    Private Shared Function BVarByte(ByVal data() As Byte) As Byte()
        Return New Byte() {CByte(data.Length)}.Concat(data).ToArray
    End Function

    Private Shared Sub EnvChange(ByVal reply As BinaryWriter, ByVal type As Byte, ByVal newValue() As Byte, ByVal oldValue() As Byte)
        reply.Write(CByte(&HE3))
        reply.Write(CUShort(1 + newValue.Length + oldValue.Length))
        reply.Write(type)
        reply.Write(newValue)
        reply.Write(oldValue)
    End Sub

    Private Shared Sub Done(ByVal reply As BinaryWriter, ByVal token As Byte, ByVal status As UShort, ByVal command As UShort, ByVal rows As Long)
        reply.Write(token)
        reply.Write(status)
        reply.Write(command)
        reply.Write(rows)
    End Sub

    ''' <summary>An ERROR token of class 16, which SqlClient raises as a SqlException.</summary>
    Private Shared Sub ErrorToken(ByVal reply As BinaryWriter, ByVal number As Integer, ByVal message As String)
        Dim text() As Byte = Encoding.Unicode.GetBytes(message)
        ' Every error names the fixed server MelnoFen with no procedure and line zero.
        Dim server() As Byte = BVarChar("MelnoFen")
        reply.Write(CByte(&HAA))
        reply.Write(CUShort(4 + 1 + 1 + 2 + text.Length + server.Length + 1 + 4))
        reply.Write(number)
        reply.Write(New Byte() {1, 16})
        reply.Write(CUShort(message.Length))
        reply.Write(text)
        reply.Write(server)
        reply.Write(CByte(0))
        reply.Write(0)
    End Sub

End Class
