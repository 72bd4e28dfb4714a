' A plain stand-in for SQL Server, for trying and testing the backup forms on a machine that has
' none. It listens on 127.0.0.1 and speaks as much TDS as Mono's SqlClient uses with this project:
' pre-login (encryption not supported), login (any login is accepted), SQL batches and RPC calls
' of sp_executesql. It runs only the statements the project sends: the sys.databases queries,
' DROP PROCEDURE IF EXISTS, EXEC of a string or of a stored procedure, CREATE PROCEDURE, DECLARE,
' SET, FORMAT(GETDATE(), ...) and BACKUP DATABASE ... TO DISK, which copies the database's file
' to a file with the current time.
' Anything else answers with an ERROR token, as SQL Server would.
' Each <name>.mdf file in the data folder is one database.
' Usage: mono SqlServer.exe <port> <data folder>
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module SqlServerMain
    Sub Main(ByVal args() As String)
        Dim server As New TdsServer(args(1))
        server.Start(CInt(args(0)))
        Console.WriteLine("Listening on 127.0.0.1:" & server.Port & ", databases in " & args(1))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module

''' <summary>
''' An error that the server answers with an ERROR token.
''' </summary>
Public Class SqlFault
    Inherits Exception
    Public Number As Integer
    Public Sub New(ByVal Number As Integer, ByVal Message As String)
        MyBase.New(Message)
        Me.Number = Number
    End Sub
End Class

Public Class ResultSet
    Public Columns As New List(Of String)
    Public Rows As New List(Of Object())
End Class

Public Class StoredProcedure
    Public Params As New List(Of String)
    Public Body As List(Of String)
End Class

Public Class TdsServer
    Private Shared ReadOnly SystemDatabases() As String = {"master", "tempdb", "model", "msdb"}
    Private ReadOnly dataFolder As String
    ''' <summary>
    ''' Procedures are kept only in this process's memory, in one name space for the whole server.
    ''' SQL Server instead stores each procedure in one database under a schema. Here they are gone
    ''' when the process stops and are seen from every database.
    ''' </summary>
    Private ReadOnly procedures As New Dictionary(Of String, StoredProcedure)(StringComparer.OrdinalIgnoreCase)
    Private listener As TcpListener

    Public Sub New(ByVal DataFolder As String)
        Me.dataFolder = DataFolder
        Directory.CreateDirectory(DataFolder)
        For Each name As String In SystemDatabases
            If Not File.Exists(Path.Combine(DataFolder, name & ".mdf")) Then File.WriteAllText(Path.Combine(DataFolder, name & ".mdf"), name)
        Next
    End Sub

    Public ReadOnly Property Port() As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start(ByVal Port As Integer)
        listener = New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Dim acceptThread As New Thread(AddressOf AcceptClients)
        acceptThread.IsBackground = True
        acceptThread.Start()
    End Sub

    ''' <summary>
    ''' The system databases take the ids 1 to 4; the other .mdf files follow from 5 in name order.
    ''' </summary>
    Public Function Databases() As List(Of String)
        Dim names As New List(Of String)
        For Each file As String In Directory.GetFiles(dataFolder, "*.mdf")
            Dim name As String = Path.GetFileNameWithoutExtension(file)
            If Array.IndexOf(SystemDatabases, name) < 0 Then names.Add(name)
        Next
        ' In SQL Server, a user database's database_id is fixed when the database is created or
        ' attached. Here the ids come from name order, so adding an .mdf file whose name sorts
        ' earlier moves the ids of the others.
        names.Sort(StringComparer.OrdinalIgnoreCase)
        names.InsertRange(0, SystemDatabases)
        Return names
    End Function

    Public Function DatabaseFile(ByVal Name As String) As String
        For Each db As String In Databases()
            If String.Equals(db, Name, StringComparison.OrdinalIgnoreCase) Then Return Path.Combine(dataFolder, db & ".mdf")
        Next
        Return Nothing
    End Function

    Public Function FindProcedure(ByVal Name As String) As StoredProcedure
        SyncLock procedures
            If procedures.ContainsKey(Name) Then Return procedures(Name)
        End SyncLock
        Return Nothing
    End Function

    Public Sub CreateProcedure(ByVal Name As String, ByVal Proc As StoredProcedure)
        SyncLock procedures
            If procedures.ContainsKey(Name) Then Throw New SqlFault(2714, "There is already an object named '" & Name & "' in the database.")
            procedures(Name) = Proc
        End SyncLock
    End Sub

    Public Sub DropProcedure(ByVal Name As String)
        SyncLock procedures
            procedures.Remove(Name)
        End SyncLock
    End Sub

    Private Sub AcceptClients()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim clientThread As New Thread(AddressOf Serve)
            clientThread.IsBackground = True
            clientThread.Start(client)
        Loop
    End Sub

    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient)
            Dim stream As NetworkStream = client.GetStream()
            Try
                Do
                    Dim type As Byte
                    Dim message() As Byte = ReadMessage(stream, type)
                    If message Is Nothing Then Exit Do
                    Select Case type
                        Case 18 : Send(stream, PreLoginResponse())
                        Case 16 : Send(stream, LoginResponse())
                        Case 1 : Send(stream, Respond(False, message))
                        Case 3 : Send(stream, Respond(True, message))
                        Case 6 : Send(stream, DoneToken(&HFD, &H20, 0))
                    End Select
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Joins the packets of one message; Nothing when the client has closed the connection.
    ''' </summary>
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Do
            Dim header() As Byte = ReadExactly(stream, 8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim payloadLength As Integer = header(2) * 256 + header(3) - 8
            message.Write(ReadExactly(stream, payloadLength), 0, payloadLength)
            If (header(1) And 1) = 1 Then Return message.ToArray()
        Loop
    End Function

    Private Function ReadExactly(ByVal stream As Stream, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = stream.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    ''' <summary>
    ''' Sends a tabular result in packets of at most 4096 bytes, the last one marked end of message.
    ''' </summary>
    Private Sub Send(ByVal stream As Stream, ByVal data() As Byte)
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim size As Integer = Math.Min(4088, data.Length - offset)
            Dim isLast As Boolean = offset + size >= data.Length
            Dim packet(size + 7) As Byte
            packet(0) = 4
            packet(1) = CByte(If(isLast, 1, 0))
            packet(2) = CByte((size + 8) \ 256)
            packet(3) = CByte((size + 8) Mod 256)
            packet(6) = packetId
            Array.Copy(data, offset, packet, 8, size)
            stream.Write(packet, 0, packet.Length)
            offset += size
            packetId = CByte((packetId + 1) Mod 256)
            If isLast Then Exit Do
        Loop
    End Sub

    Private Function PreLoginResponse() As Byte()
        ' Options VERSION, ENCRYPTION (2: not supported), INSTOPT and MARS, then the terminator.
        Return New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                           16, 0, 0, 0, 0, 0, 2, 0, 0}
    End Function

    Private Function LoginResponse() As Byte()
        Dim w As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        WriteToken(w, &HE3, Concat(New Byte() {1}, BVarChar("master"), BVarChar("master")))
        ' SQL_Latin1_General_CP1_CI_AS, which SqlClient sends back with string parameters.
        WriteToken(w, &HE3, New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0})
        WriteToken(w, &HE3, Concat(New Byte() {4}, BVarChar("4096"), BVarChar("4096")))
        ' LOGINACK for TDS 7.4.
        WriteToken(w, &HAD, Concat(New Byte() {1, &H74, 0, 0, 4}, BVarChar("SQL Server stand-in"), New Byte() {16, 0, 0, 0}))
        w.Write(DoneToken(&HFD, 0, 0))
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>
    ''' Runs a SQL batch, or an RPC call of sp_executesql, and answers with its result sets, then
    ''' an ERROR token when a statement failed, then DONE (or RETURNSTATUS and DONEPROC).
    ''' </summary>
    Private Function Respond(ByVal isRpc As Boolean, ByVal message() As Byte) As Byte()
        Dim results As New List(Of ResultSet)
        Dim fault As SqlFault = Nothing
        Try
            Dim r As New BinaryReader(New MemoryStream(message))
            r.ReadBytes(r.ReadInt32() - 4)
            If isRpc Then
                RunRpc(r, results)
            Else
                Dim text As String = Encoding.Unicode.GetString(r.ReadBytes(message.Length - CInt(r.BaseStream.Position)))
                Dim batch As New Batch(Me, Batch.Tokenize(text), New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), results)
                batch.Run()
            End If
        Catch ex As SqlFault
            fault = ex
        End Try
        Dim w As New BinaryWriter(New MemoryStream, Encoding.Unicode)
        For Each result As ResultSet In results
            WriteResult(w, result)
            w.Write(DoneToken(If(isRpc, &HFF, &HFD), &H11, result.Rows.Count))
        Next
        If fault IsNot Nothing Then
            WriteToken(w, &HAA, Concat(BitConverter.GetBytes(fault.Number), New Byte() {1, 16}, UsVarChar(fault.Message),
                                       BVarChar("SQLSTANDIN"), BVarChar(""), BitConverter.GetBytes(1)))
        End If
        Dim status As Integer = If(fault Is Nothing, 0, 2)
        If isRpc Then
            If fault Is Nothing Then
                w.Write(CByte(&H79))
                w.Write(0)
            End If
            w.Write(DoneToken(&HFE, status, 0))
        Else
            w.Write(DoneToken(&HFD, status, 0))
        End If
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Sub RunRpc(ByVal r As BinaryReader, ByVal results As List(Of ResultSet))
        Dim nameLength As Integer = r.ReadUInt16()
        Dim procName As String = "sp_executesql"
        If nameLength = &HFFFF Then
            If r.ReadUInt16() <> 10 Then procName = "?"
        Else
            procName = Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2))
        End If
        If procName <> "sp_executesql" Then Throw New SqlFault(2812, "Could not find stored procedure '" & procName & "'.")
        r.ReadUInt16()
        Dim values As New List(Of Object)
        Dim vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            r.ReadByte()
            Dim value As Object = ReadValue(r)
            values.Add(value)
            If values.Count > 2 Then vars(name) = value
        End While
        Dim batch As New Batch(Me, Batch.Tokenize(CStr(values(0))), vars, results)
        batch.Run()
    End Sub

    ''' <summary>
    ''' Reads an NVARCHAR parameter value, short or (for nvarchar(max)) in PLP chunks.
    ''' </summary>
    Private Function ReadValue(ByVal r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        If type <> &HE7 Then Throw New SqlFault(8009, "The incoming TDS RPC protocol stream is incorrect. Parameter type 0x" & type.ToString("X2") & " is not supported here.")
        Dim maxLength As Integer = r.ReadUInt16()
        r.ReadBytes(5)
        If maxLength <> &HFFFF Then
            Dim length As Integer = r.ReadUInt16()
            If length = &HFFFF Then Return Nothing
            Return Encoding.Unicode.GetString(r.ReadBytes(length))
        End If
        If r.ReadUInt64() = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim text As New MemoryStream
        Do
            Dim chunk As Integer = r.ReadInt32()
            If chunk = 0 Then Exit Do
            text.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
        Return Encoding.Unicode.GetString(text.ToArray())
    End Function

    ''' <summary>
    ''' The column name is NVARCHAR(128), database_id is INT.
    ''' </summary>
    Private Sub WriteResult(ByVal w As BinaryWriter, ByVal result As ResultSet)
        w.Write(CByte(&H81))
        w.Write(CUShort(result.Columns.Count))
        For Each column As String In result.Columns
            w.Write(0)
            w.Write(CUShort(0))
            If column.ToLowerInvariant() = "name" Then
                w.Write(New Byte() {&HE7, 0, 1, 9, 4, &HD0, 0, &H34})
            Else
                w.Write(CByte(&H38))
            End If
            w.Write(BVarChar(column))
        Next
        For Each row() As Object In result.Rows
            w.Write(CByte(&HD1))
            For Each value As Object In row
                If TypeOf value Is String Then
                    w.Write(CUShort(CStr(value).Length * 2))
                    w.Write(Encoding.Unicode.GetBytes(CStr(value)))
                Else
                    w.Write(CInt(value))
                End If
            Next
        Next
    End Sub

    Private Shared Function DoneToken(ByVal type As Integer, ByVal status As Integer, ByVal count As Long) As Byte()
        Return Concat(New Byte() {CByte(type)}, BitConverter.GetBytes(CUShort(status)), New Byte() {0, 0}, BitConverter.GetBytes(count))
    End Function

    Private Shared Sub WriteToken(ByVal w As BinaryWriter, ByVal type As Byte, ByVal body() As Byte)
        w.Write(type)
        w.Write(CUShort(body.Length))
        w.Write(body)
    End Sub

    Private Shared Function BVarChar(ByVal text As String) As Byte()
        Return Concat(New Byte() {CByte(text.Length)}, Encoding.Unicode.GetBytes(text))
    End Function

    Private Shared Function UsVarChar(ByVal text As String) As Byte()
        Return Concat(BitConverter.GetBytes(CUShort(text.Length)), Encoding.Unicode.GetBytes(text))
    End Function

    Private Shared Function Concat(ByVal ParamArray parts()() As Byte) As Byte()
        Dim all As New List(Of Byte)
        For Each part() As Byte In parts
            all.AddRange(part)
        Next
        Return all.ToArray()
    End Function
End Class

''' <summary>
''' Runs the statements of one batch (or of a procedure's body) over its tokens. A string literal
''' is kept as a token that starts with a quote; a variable starts with @.
''' </summary>
Public Class Batch
    Private ReadOnly server As TdsServer
    Private ReadOnly tokens As List(Of String)
    Private ReadOnly vars As Dictionary(Of String, Object)
    Private ReadOnly results As List(Of ResultSet)
    Private pos As Integer = 0

    Public Sub New(ByVal Server As TdsServer, ByVal Tokens As List(Of String), ByVal Vars As Dictionary(Of String, Object), ByVal Results As List(Of ResultSet))
        Me.server = Server
        Me.tokens = Tokens
        Me.vars = Vars
        Me.results = Results
    End Sub

    Public Shared Function Tokenize(ByVal text As String) As List(Of String)
        Dim list As New List(Of String)
        Dim i As Integer = 0
        While i < text.Length
            Dim c As Char = text(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "'"c OrElse (Char.ToUpperInvariant(c) = "N"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "'"c) Then
                i += If(c = "'"c, 1, 2)
                Dim literal As New StringBuilder("'")
                Do
                    If i >= text.Length Then Throw New SqlFault(105, "Unclosed quotation mark after the character string '" & literal.ToString(1, literal.Length - 1) & "'.")
                    If text(i) = "'"c Then
                        i += 1
                        If i >= text.Length OrElse text(i) <> "'"c Then Exit Do
                    End If
                    literal.Append(text(i))
                    i += 1
                Loop
                list.Add(literal.ToString())
            ElseIf Char.IsLetterOrDigit(c) OrElse "@_[#".IndexOf(c) >= 0 Then
                Dim start As Integer = i
                While i < text.Length AndAlso (Char.IsLetterOrDigit(text(i)) OrElse "@_.#[]$".IndexOf(text(i)) >= 0)
                    i += 1
                End While
                list.Add(text.Substring(start, i - start).Replace("[", "").Replace("]", ""))
            Else
                list.Add(c.ToString())
                i += 1
            End If
        End While
        Return list
    End Function

    ''' <summary>
    ''' Each statement runs as soon as it is parsed, so a syntax error is reported only after the
    ''' earlier statements of the batch have taken effect. SQL Server parses the whole batch first
    ''' and runs none of it when it finds a syntax error.
    ''' </summary>
    Public Sub Run()
        Dim first As Boolean = True
        While pos < tokens.Count
            Dim keyword As String = Take().ToUpperInvariant()
            Select Case keyword
                Case ";"
                    Continue While
                Case "SELECT"
                    SelectDatabases()
                Case "DECLARE"
                    Do
                        Dim name As String = Take()
                        If Not name.StartsWith("@") Then Throw Syntax(name)
                        SkipType()
                        vars(name) = Nothing
                    Loop While TakeIf(",")
                Case "SET"
                    Dim name As String = Take()
                    If Not vars.ContainsKey(name) Then Throw New SqlFault(137, "Must declare the scalar variable """ & name & """.")
                    Expect("=")
                    vars(name) = Expression()
                Case "DROP"
                    Expect("PROCEDURE")
                    Expect("IF")
                    Expect("EXISTS")
                    server.DropProcedure(Take())
                Case "CREATE"
                    If Not first Then Throw New SqlFault(111, "'CREATE/ALTER PROCEDURE' must be the first statement in a query batch.")
                    Expect("PROCEDURE")
                    CreateProcedure()
                Case "EXEC", "EXECUTE"
                    Execute()
                Case "BACKUP"
                    Backup()
                Case Else
                    Throw Syntax(keyword)
            End Select
            first = False
        End While
    End Sub

    Private Sub SelectDatabases()
        Dim result As New ResultSet
        Do
            result.Columns.Add(Take())
        Loop While TakeIf(",")
        Expect("FROM")
        Dim table As String = Take()
        If Not table.Equals("sys.databases", StringComparison.OrdinalIgnoreCase) Then Throw New SqlFault(208, "Invalid object name '" & table & "'.")
        For Each column As String In result.Columns
            If Not column.Equals("name", StringComparison.OrdinalIgnoreCase) AndAlso Not column.Equals("database_id", StringComparison.OrdinalIgnoreCase) Then
                Throw New SqlFault(207, "Invalid column name '" & column & "'.")
            End If
        Next
        Dim names As List(Of String) = server.Databases()
        For id As Integer = 1 To names.Count
            Dim row As New List(Of Object)
            For Each column As String In result.Columns
                row.Add(If(column.Equals("name", StringComparison.OrdinalIgnoreCase), CObj(names(id - 1)), CObj(id)))
            Next
            result.Rows.Add(row.ToArray())
        Next
        results.Add(result)
    End Sub

    ''' <summary>
    ''' CREATE PROCEDURE name @param type, ... AS body: the body is the rest of the batch.
    ''' </summary>
    Private Sub CreateProcedure()
        Dim name As String = Take()
        Dim proc As New StoredProcedure
        While Peek().StartsWith("@")
            proc.Params.Add(Take())
            SkipType()
            TakeIf(",")
        End While
        Expect("AS")
        proc.Body = tokens.GetRange(pos, tokens.Count - pos)
        pos = tokens.Count
        server.CreateProcedure(name, proc)
    End Sub

    ''' <summary>
    ''' EXEC (string) runs the string as a batch of its own; EXEC name args calls a procedure with
    ''' positional arguments.
    ''' </summary>
    Private Sub Execute()
        If TakeIf("(") Then
            Dim text As Object = Expression()
            Expect(")")
            Dim inner As New Batch(server, Tokenize(CStr(text)), New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase), results)
            inner.Run()
            Return
        End If
        Dim name As String = Take()
        Dim args As New List(Of Object)
        ' Arguments are read only when the next token is a variable or a string literal, and only
        ' by position. SQL Server also takes numbers, @name = value pairs and parameter defaults,
        ' none of which this stub handles, so a missing argument always gives error 201.
        If Peek().StartsWith("@") OrElse Peek().StartsWith("'") Then
            Do
                args.Add(Expression())
            Loop While TakeIf(",")
        End If
        Dim proc As StoredProcedure = server.FindProcedure(name)
        If proc Is Nothing Then Throw New SqlFault(2812, "Could not find stored procedure '" & name & "'.")
        If args.Count > proc.Params.Count Then Throw New SqlFault(8144, "Procedure or function " & name & " has too many arguments specified.")
        Dim scope As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To proc.Params.Count - 1
            If i >= args.Count Then Throw New SqlFault(201, "Procedure or function '" & name & "' expects parameter '" & proc.Params(i) & "', which was not supplied.")
            scope(proc.Params(i)) = args(i)
        Next
        Dim body As New Batch(server, proc.Body, scope, results)
        body.Run()
    End Sub

    Private Sub Backup()
        Expect("DATABASE")
        Dim database As String = If(Peek().StartsWith("@"), CStr(Expression()), Take())
        Expect("TO")
        Expect("DISK")
        Expect("=")
        Dim target As String = CStr(Expression())
        Dim source As String = server.DatabaseFile(database)
        If source Is Nothing Then Throw New SqlFault(911, "Database '" & database & "' does not exist. Make sure that the name is entered correctly.")
        Try
            ' File.Copy replaces an existing target, whereas SQL Server's BACKUP by default
            ' appends a new backup set to a file that already exists.
            File.Copy(source, target, True)
            ' A backup is a new file, made now, not a file with the database file's old times.
            Dim made As Date = Now
            File.SetCreationTime(target, made)
            File.SetLastWriteTime(target, made)
        Catch ex As Exception
            ' SQL Server follows error 3201 with error 3013, saying that BACKUP DATABASE is
            ' terminating abnormally; this stub sends only the first.
            Throw New SqlFault(3201, "Cannot open backup device '" & target & "'. Operating system error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Terms joined by +; NULL joined to anything is NULL.
    ''' </summary>
    Private Function Expression() As Object
        Dim value As Object = Term()
        While TakeIf("+")
            Dim other As Object = Term()
            value = If(value Is Nothing OrElse other Is Nothing, Nothing, CStr(value) & CStr(other))
        End While
        Return value
    End Function

    Private Function Term() As Object
        Dim token As String = Take()
        If token.StartsWith("'") Then Return token.Substring(1)
        If token.StartsWith("@") Then
            If Not vars.ContainsKey(token) Then Throw New SqlFault(137, "Must declare the scalar variable """ & token & """.")
            Return vars(token)
        End If
        Select Case token.ToUpperInvariant()
            Case "GETDATE"
                Expect("(")
                Expect(")")
                Return DateTime.Now
            Case "FORMAT"
                Expect("(")
                Dim value As Object = Expression()
                Expect(",")
                Dim format As Object = Expression()
                Expect(")")
                If value Is Nothing Then Return Nothing
                ' The invariant culture is used every time, whereas SQL Server's FORMAT without a
                ' culture argument follows the session's language. A third, culture argument gives
                ' a syntax error here, because a comma is found where the closing parenthesis is
                ' expected.
                Return CDate(value).ToString(CStr(format), CultureInfo.InvariantCulture)
        End Select
        Throw Syntax(token)
    End Function

    Private Sub SkipType()
        Take()
        If TakeIf("(") Then
            Take()
            Expect(")")
        End If
    End Sub

    Private Function Peek() As String
        Return If(pos < tokens.Count, tokens(pos), "")
    End Function

    Private Function Take() As String
        Dim token As String = Peek()
        pos += 1
        Return token
    End Function

    Private Function TakeIf(ByVal word As String) As Boolean
        If Not Peek().Equals(word, StringComparison.OrdinalIgnoreCase) Then Return False
        pos += 1
        Return True
    End Function

    Private Sub Expect(ByVal word As String)
        If Not TakeIf(word) Then Throw Syntax(Peek())
    End Sub

    Private Function Syntax(ByVal near As String) As SqlFault
        Return New SqlFault(102, "Incorrect syntax near '" & near.TrimStart("'"c) & "'.")
    End Function
End Class
