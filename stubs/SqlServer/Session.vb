' One client connection of the SQL Server stand-in (see Program.vb): reads TDS messages, runs
' them against the connection's catalog and writes the token stream back.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Data.Sqlite

Public Class Session
    Private Const PacketSize As Integer = 4096
    ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Const DoneMore As Short = &H1, DoneError As Short = &H2, DoneCount As Short = &H10, DoneAttention As Short = &H20
    Private Const CmdSelect As Short = &HC1, CmdInsert As Short = &HC3

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private db As SqliteConnection
    Private packetNumber As Byte

    Public Sub New(client As TcpClient)
        Me.client = client
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(PreLoginAnswer())
                    Case &H10 : Send(Login(message))
                    Case &H1 : Send(Execute(Encoding.Unicode.GetString(message, HeadersLength(message), message.Length - HeadersLength(message)), New List(Of SqliteParameter), False))
                    Case &H3 : Send(Rpc(message))
                    Case &HE : Send(TransactionRequest(message))
                    Case &H6 : Send(DoneToken(&HFD, DoneAttention, 0, 0))
                    Case Else : Send(DoneToken(&HFD, 0, 0, 0))
                End Select
            Loop
        Catch ex As IOException
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads packets until end of message; Nothing when the client has gone.
    ''' </summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Do
            Dim header = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim body = ReadExactly(length - 8)
            If body Is Nothing Then Return Nothing
            message.Write(body, 0, body.Length)
            If (header(1) And 1) = 1 Then Return message.ToArray()
        Loop
    End Function

    Private Function ReadExactly(count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done = 0
        While done < count
            Dim n = stream.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    Private Sub Send(message As Byte())
        Dim offset = 0
        Do
            Dim size = Math.Min(PacketSize - 8, message.Length - offset)
            Dim last = offset + size >= message.Length
            Dim packet(size + 7) As Byte
            packet(0) = 4
            packet(1) = If(last, CByte(1), CByte(0))
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And &HFF)
            packetNumber = CByte((packetNumber + 1) And &HFF)
            packet(6) = packetNumber
            Array.Copy(message, offset, packet, 8, size)
            stream.Write(packet, 0, packet.Length)
            offset += size
            If last Then Exit Do
        Loop
    End Sub

    Private Shared Function HeadersLength(message As Byte()) As Integer
        Return BitConverter.ToInt32(message, 0)
    End Function

    ''' <summary>
    ''' VERSION, ENCRYPTION (not supported, so nothing is encrypted), INSTOPT, THREADID, MARS.
    ''' </summary>
    Private Shared Function PreLoginAnswer() As Byte()
        Dim data As Byte()() = {New Byte() {16, 0, 3, &HE8, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim answer As New MemoryStream
        Dim offset = data.Length * 5 + 1
        For i = 0 To data.Length - 1
            answer.Write({CByte(i), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(data(i).Length)}, 0, 5)
            offset += data(i).Length
        Next
        answer.WriteByte(&HFF)
        For Each d In data
            answer.Write(d, 0, d.Length)
        Next
        Return answer.ToArray()
    End Function

    ''' <summary>
    ''' LOGIN7: any user and password; the catalog names the database.
    ''' </summary>
    Private Function Login(message As Byte()) As Byte()
        Dim offset = BitConverter.ToUInt16(message, 68)
        Dim length = BitConverter.ToUInt16(message, 70)
        Dim catalog = Encoding.Unicode.GetString(message, offset, length * 2)
        Dim tokens As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        db = If(catalog = "", Nothing, OpenCatalog(catalog))
        If db Is Nothing Then
            WriteError(tokens, 4060, "Cannot open database """ & catalog & """ requested by the login. The login failed.")
            tokens.Write(DoneToken(&HFD, DoneError, 0, 0))
            Return Written(tokens)
        End If
        WriteEnvChange(tokens, 1, catalog, "master")
        tokens.Write(CByte(&HE3))
        tokens.Write(CUShort(3 + Collation.Length))
        tokens.Write(CByte(7))
        tokens.Write(CByte(Collation.Length))
        tokens.Write(Collation)
        tokens.Write(CByte(0))
        WriteEnvChange(tokens, 4, PacketSize.ToString, PacketSize.ToString)
        Dim program = "Microsoft SQL Server"
        tokens.Write(CByte(&HAD))
        tokens.Write(CUShort(1 + 4 + 1 + program.Length * 2 + 4))
        tokens.Write(CByte(1))
        tokens.Write(New Byte() {&H74, 0, 0, 4})
        WriteBVarChar(tokens, program)
        tokens.Write(New Byte() {16, 0, 3, &HE8})
        tokens.Write(DoneToken(&HFD, 0, 0, 0))
        Return Written(tokens)
    End Function

    ''' <summary>
    ''' An RPC request: sp_executesql runs its statement with the named parameters that follow the
    ''' parameter declaration.
    ''' </summary>
    Private Function Rpc(message As Byte()) As Byte()
        Dim reader As New BinaryReader(New MemoryStream(message), Encoding.Unicode)
        reader.BaseStream.Position = HeadersLength(message)
        Dim nameLength = reader.ReadUInt16()
        Dim procedure As String = "sp_executesql"
        If nameLength = &HFFFF Then
            If reader.ReadUInt16() <> 10 Then procedure = "?"
        Else
            procedure = Encoding.Unicode.GetString(reader.ReadBytes(nameLength * 2))
        End If
        reader.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        Try
            While reader.BaseStream.Position < message.Length
                Dim name = Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte() * 2))
                reader.ReadByte()
                values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(reader)))
            End While
        Catch ex As NotSupportedException
            Return RpcFailed(ex.Message)
        End Try
        If Not String.Equals(procedure, "sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
            Return RpcFailed("Could not find stored procedure '" & procedure & "'.")
        End If
        Dim parameters As New List(Of SqliteParameter)
        For i = 2 To values.Count - 1
            parameters.Add(New SqliteParameter(values(i).Key, values(i).Value))
        Next
        Return Execute(CStr(values(0).Value), parameters, True)
    End Function

    Private Function RpcFailed(text As String) As Byte()
        Dim tokens As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        WriteError(tokens, 2812, text)
        tokens.Write(DoneToken(&HFE, DoneError, 0, 0))
        Return Written(tokens)
    End Function

    ''' <summary>
    ''' Reads one RPC parameter value after its TYPE_INFO.
    ''' </summary>
    Private Shared Function ReadValue(reader As BinaryReader) As Object
        Dim type = reader.ReadByte()
        Select Case type
            Case &H30 : Return CLng(reader.ReadByte())
            Case &H34 : Return CLng(reader.ReadInt16())
            Case &H38 : Return CLng(reader.ReadInt32())
            Case &H7F : Return reader.ReadInt64()
            Case &H32 : Return CLng(reader.ReadByte())
            Case &H3B : Return CDbl(reader.ReadSingle())
            Case &H3E : Return reader.ReadDouble()
            Case &H26, &H68, &H6D, &H6E, &H6F
                reader.ReadByte()
                Dim length = reader.ReadByte()
                If length = 0 Then Return DBNull.Value
                Select Case type
                    Case &H6D : Return If(length = 4, CDbl(reader.ReadSingle()), reader.ReadDouble())
                    Case &H6E
                        If length = 4 Then Return reader.ReadInt32() / 10000.0
                        Dim high As Long = reader.ReadInt32()
                        Return ((high << 32) Or reader.ReadUInt32()) / 10000.0
                    Case &H6F
                        If length = 4 Then Return DateText(New Date(1900, 1, 1).AddDays(reader.ReadUInt16()).AddMinutes(reader.ReadUInt16()))
                        Dim days = reader.ReadInt32()
                        Return DateText(New Date(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(reader.ReadUInt32() * 10 / 3.0)))
                    Case Else
                        Select Case length
                            Case 1 : Return CLng(reader.ReadByte())
                            Case 2 : Return CLng(reader.ReadInt16())
                            Case 4 : Return CLng(reader.ReadInt32())
                            Case Else : Return reader.ReadInt64()
                        End Select
                End Select
            Case &H6A, &H6C
                reader.ReadBytes(2)
                Dim scale = reader.ReadByte()
                Dim length = reader.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim sign = reader.ReadByte()
                Dim magnitude As Decimal = 0
                Dim digits = reader.ReadBytes(length - 1)
                For i = digits.Length - 1 To 0 Step -1
                    magnitude = magnitude * 256 + digits(i)
                Next
                Return CDbl(If(sign = 1, 1, -1) * magnitude / CDec(Math.Pow(10, scale)))
            Case &HE7, &HA7, &HEF, &HAF
                Dim maxLength = reader.ReadUInt16()
                reader.ReadBytes(5)
                Dim bytes As Byte()
                If maxLength = &HFFFF Then
                    Dim total = reader.ReadUInt64()
                    If total = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
                    Dim all As New MemoryStream
                    Do
                        Dim chunk = reader.ReadUInt32()
                        If chunk = 0 Then Exit Do
                        all.Write(reader.ReadBytes(CInt(chunk)), 0, CInt(chunk))
                    Loop
                    bytes = all.ToArray()
                Else
                    Dim length = reader.ReadUInt16()
                    If length = &HFFFF Then Return DBNull.Value
                    bytes = reader.ReadBytes(length)
                End If
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
            Case &H63, &H23
                reader.ReadInt32()
                reader.ReadBytes(5)
                Dim length = reader.ReadInt32()
                If length = -1 Then Return DBNull.Value
                Dim bytes = reader.ReadBytes(length)
                Return If(type = &H63, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
            Case Else
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Enum ColumnType
        Int32
        Int64
        Float
        DateTime
        Text
    End Enum

    ''' <summary>
    ''' Runs each statement of a batch, writing its rows or its row count; the first failing
    ''' statement ends the batch with an ERROR token.
    ''' </summary>
    Private Function Execute(sql As String, parameters As List(Of SqliteParameter), isRpc As Boolean) As Byte()
        Dim tokens As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        Dim doneType As Byte = If(isRpc, CByte(&HFF), CByte(&HFD))
        Dim failed = False
        For Each statement In SplitStatements(Translate(sql))
            Try
                Using command = db.CreateCommand()
                    command.CommandText = statement
                    For Each p In parameters
                        command.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
                    Next
                    Using reader = command.ExecuteReader()
                        If reader.FieldCount = 0 Then
                            tokens.Write(DoneToken(doneType, DoneMore Or DoneCount, CmdInsert, Math.Max(reader.RecordsAffected, 0)))
                        Else
                            Dim count = WriteResults(tokens, reader)
                            tokens.Write(DoneToken(doneType, DoneMore Or DoneCount, CmdSelect, count))
                        End If
                    End Using
                End Using
            Catch ex As SqliteException
                WriteError(tokens, 50000 + ex.SqliteErrorCode, ex.Message)
                failed = True
                Exit For
            End Try
        Next
        If isRpc Then
            tokens.Write(CByte(&H79))
            tokens.Write(0)
            tokens.Write(DoneToken(&HFE, If(failed, DoneError, CShort(0)), 0, 0))
        Else
            tokens.Write(DoneToken(&HFD, If(failed, DoneError, CShort(0)), 0, 0))
        End If
        Return Written(tokens)
    End Function

    ''' <summary>
    ''' A transaction manager request: begin (5), commit (7) or rollback (8) of the connection's
    ''' one local transaction, answered with the ENVCHANGE that names its descriptor.
    ''' </summary>
    Private Function TransactionRequest(message As Byte()) As Byte()
        Dim tokens As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        Dim request = BitConverter.ToUInt16(message, HeadersLength(message))
        Dim statement = If(request = 5, "BEGIN", If(request = 7, "COMMIT", If(request = 8, "ROLLBACK", "")))
        Dim descriptor = BitConverter.GetBytes(1L)
        Dim failed = False
        Try
            If statement <> "" Then
                Using command = db.CreateCommand()
                    command.CommandText = statement
                    command.ExecuteNonQuery()
                End Using
                If request = 5 Then WriteEnvChange(tokens, 8, descriptor, {}) Else WriteEnvChange(tokens, If(request = 7, CByte(9), CByte(10)), {}, descriptor)
            End If
        Catch ex As SqliteException
            WriteError(tokens, 50000 + ex.SqliteErrorCode, ex.Message)
            failed = True
        End Try
        tokens.Write(DoneToken(&HFD, If(failed, DoneError, CShort(0)), 0, 0))
        Return Written(tokens)
    End Function

    ''' <summary>
    ''' COLMETADATA and one ROW token a row. A column's type is its declared type where the
    ''' schema gives one (int and bit as integers; money, decimal and float as floats; datetime;
    ''' text as nvarchar), else what its values hold.
    ''' </summary>
    Private Function WriteResults(tokens As BinaryWriter, reader As SqliteDataReader) As Integer
        Dim rows As New List(Of Object())
        Dim declared(reader.FieldCount - 1) As String
        While reader.Read()
            Dim row(reader.FieldCount - 1) As Object
            reader.GetValues(row)
            If rows.Count = 0 Then
                For i = 0 To reader.FieldCount - 1
                    declared(i) = reader.GetDataTypeName(i)
                Next
            End If
            rows.Add(row)
        End While
        Dim types(reader.FieldCount - 1) As ColumnType
        For i = 0 To reader.FieldCount - 1
            Dim name = If(declared(i), "").ToLowerInvariant()
            ' SQLite names a computed column by its value's storage class, in capitals.
            If declared(i) Is Nothing OrElse {"INTEGER", "REAL", "TEXT", "BLOB"}.Contains(declared(i)) Then name = ""
            Dim index = i
            If name.Contains("bigint") Then
                types(i) = ColumnType.Int64
            ElseIf name.Contains("int") OrElse name.Contains("bit") Then
                types(i) = ColumnType.Int32
            ElseIf name.Contains("money") OrElse name.Contains("dec") OrElse name.Contains("num") OrElse name.Contains("float") OrElse name.Contains("real") Then
                types(i) = ColumnType.Float
            ElseIf name.Contains("date") OrElse name.Contains("time") Then
                types(i) = ColumnType.DateTime
            ElseIf name <> "" Then
                types(i) = ColumnType.Text
            ElseIf rows.Any(Function(r) TypeOf r(index) Is Double) Then
                types(i) = ColumnType.Float
            ElseIf rows.Any(Function(r) TypeOf r(index) Is Long) Then
                types(i) = ColumnType.Int64
            Else
                types(i) = ColumnType.Text
            End If
        Next

        tokens.Write(CByte(&H81))
        tokens.Write(CUShort(reader.FieldCount))
        For i = 0 To reader.FieldCount - 1
            tokens.Write(0)
            tokens.Write(CUShort(1))
            Select Case types(i)
                Case ColumnType.Int32 : tokens.Write(New Byte() {&H26, 4})
                Case ColumnType.Int64 : tokens.Write(New Byte() {&H26, 8})
                Case ColumnType.Float : tokens.Write(New Byte() {&H6D, 8})
                Case ColumnType.DateTime : tokens.Write(New Byte() {&H6F, 8})
                Case ColumnType.Text
                    tokens.Write(CByte(&HE7))
                    tokens.Write(CUShort(&HFFFF))
                    tokens.Write(Collation)
            End Select
            WriteBVarChar(tokens, reader.GetName(i))
        Next
        For Each row In rows
            tokens.Write(CByte(&HD1))
            For i = 0 To row.Length - 1
                Dim value = row(i)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    ' A PLP null for nvarchar(max), a zero length for the others.
                    If types(i) = ColumnType.Text Then tokens.Write(&HFFFFFFFFFFFFFFFFUL) Else tokens.Write(CByte(0))
                    Continue For
                End If
                Select Case types(i)
                    Case ColumnType.Int32
                        tokens.Write(CByte(4))
                        tokens.Write(Convert.ToInt32(value, CultureInfo.InvariantCulture))
                    Case ColumnType.Int64
                        tokens.Write(CByte(8))
                        tokens.Write(Convert.ToInt64(value, CultureInfo.InvariantCulture))
                    Case ColumnType.Float
                        tokens.Write(CByte(8))
                        tokens.Write(Convert.ToDouble(value, CultureInfo.InvariantCulture))
                    Case ColumnType.DateTime
                        Dim d = ToDate(value).Value
                        tokens.Write(CByte(8))
                        tokens.Write(CInt((d.Date - New Date(1900, 1, 1)).TotalDays))
                        tokens.Write(CUInt(Math.Round((d - d.Date).TotalMilliseconds * 3 / 10)))
                    Case ColumnType.Text
                        Dim bytes = Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
                        tokens.Write(CULng(bytes.Length))
                        If bytes.Length > 0 Then
                            tokens.Write(bytes.Length)
                            tokens.Write(bytes)
                        End If
                        tokens.Write(0)
                End Select
            Next
        Next
        Return rows.Count
    End Function

    Private Shared Function DoneToken(token As Byte, status As Short, command As Short, count As Long) As Byte()
        Dim done(12) As Byte
        done(0) = token
        BitConverter.GetBytes(status).CopyTo(done, 1)
        BitConverter.GetBytes(command).CopyTo(done, 3)
        BitConverter.GetBytes(count).CopyTo(done, 5)
        Return done
    End Function

    Private Shared Sub WriteError(tokens As BinaryWriter, number As Integer, text As String)
        tokens.Write(CByte(&HAA))
        tokens.Write(CUShort(4 + 1 + 1 + 2 + text.Length * 2 + 1 + InstanceName.Length * 2 + 1 + 4))
        tokens.Write(number)
        tokens.Write(CByte(1))
        tokens.Write(CByte(16))
        tokens.Write(CUShort(text.Length))
        tokens.Write(Encoding.Unicode.GetBytes(text))
        WriteBVarChar(tokens, InstanceName)
        WriteBVarChar(tokens, "")
        tokens.Write(1)
    End Sub

    Private Shared Sub WriteEnvChange(tokens As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        tokens.Write(CByte(&HE3))
        tokens.Write(CUShort(1 + 1 + newValue.Length * 2 + 1 + oldValue.Length * 2))
        tokens.Write(type)
        WriteBVarChar(tokens, newValue)
        WriteBVarChar(tokens, oldValue)
    End Sub

    Private Shared Sub WriteEnvChange(tokens As BinaryWriter, type As Byte, newValue As Byte(), oldValue As Byte())
        tokens.Write(CByte(&HE3))
        tokens.Write(CUShort(1 + 1 + newValue.Length + 1 + oldValue.Length))
        tokens.Write(type)
        tokens.Write(CByte(newValue.Length))
        tokens.Write(newValue)
        tokens.Write(CByte(oldValue.Length))
        tokens.Write(oldValue)
    End Sub

    Private Shared Sub WriteBVarChar(tokens As BinaryWriter, text As String)
        tokens.Write(CByte(text.Length))
        tokens.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Shared Function Written(tokens As BinaryWriter) As Byte()
        tokens.Flush()
        Return CType(tokens.BaseStream, MemoryStream).ToArray()
    End Function
End Class
