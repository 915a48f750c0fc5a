' A small stand-in for SQL Server, which doesn't run here: it listens on localhost:1433, speaks
' enough of the TDS protocol for the SqlClient of Mono's System.Data, and hands every SQL batch to an
' in-memory SQLite database loaded at start from AdventureWorksT.sql. A stored procedure is the .sql
' file named after it, run with the RPC's parameters bound. Every login is accepted.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Mono.Data.Sqlite

Public Module Server
    Private ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private database As SqliteConnection

    Sub Main()
        Start()
        Console.WriteLine("SQL Server stand-in listening on localhost:1433")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Loads the database and serves each connection on a background thread.</summary>
    Public Sub Start()
        database = New SqliteConnection("Data Source=:memory:")
        database.Open()
        Using script As New SqliteCommand(File.ReadAllText(Path.Combine(Folder, "AdventureWorksT.sql")), database)
            script.ExecuteNonQuery()
        End Using
        Dim listener As New TcpListener(IPAddress.Loopback, 1433)
        listener.Start()
        Dim accepting As New Thread(
            Sub()
                Do
                    Dim client = listener.AcceptTcpClient()
                    Call New Thread(Sub() Serve(client)) With {.IsBackground = True}.Start()
                Loop
            End Sub) With {.IsBackground = True}
        accepting.Start()
    End Sub

    ''' <summary>Answers the client's messages, several requests on one socket, until it closes.</summary>
    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream = client.GetStream()
                Do
                    Dim type As Byte
                    Dim message = Receive(stream, type)
                    If message Is Nothing Then Return
                    Dim answer As New BinaryWriter(New MemoryStream)
                    Select Case type
                        Case &H12 ' PRELOGIN: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
                            answer.Write(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF,
                                                     16, 0, 0, 0, 0, 0, 2, 0, 0, 0, 0, 0, 0})
                        Case &H10 ' LOGIN7: LOGINACK for TDS 7.4, then DONE
                            Dim name = Encoding.Unicode.GetBytes("SQL Server stand-in")
                            answer.Write(CByte(&HAD))
                            answer.Write(CShort(10 + name.Length))
                            answer.Write(New Byte() {1, &H74, 0, 0, 4, CByte(name.Length / 2)})
                            answer.Write(name)
                            answer.Write(New Byte() {16, 0, 0, 0})
                            WriteDone(answer, &HFD, 0, 0)
                        Case &H1 ' SQL batch
                            Dim start = BitConverter.ToInt32(message, 0)
                            Dim text = Encoding.Unicode.GetString(message, start, message.Length - start)
                            WriteResults(answer, New SqliteCommand(text, database), &HFD)
                        Case &H3 ' RPC
                            WriteResults(answer, Procedure(message), &HFF)
                            answer.Write(CByte(&H79))
                            ' The return status is always 0, whatever the procedure file does,
                            ' where SQL Server sends the procedure's RETURN value.
                            answer.Write(0)
                            WriteDone(answer, &HFE, 0, 0)
                    End Select
                    Send(stream, CType(answer.BaseStream, MemoryStream).ToArray())
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("SQL Server stand-in: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Reads one message, which may span several packets; Nothing when the client closed.</summary>
    Private Function Receive(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return Nothing
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            ReadFully(stream, body)
            message.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Private Function ReadFully(stream As Stream, buffer As Byte()) As Boolean
        Dim count = 0
        While count < buffer.Length
            Dim read = stream.Read(buffer, count, buffer.Length - count)
            If read = 0 Then Return False
            count += read
        End While
        Return True
    End Function

    ''' <summary>Sends a tabular result in packets of at most 4096 bytes.</summary>
    Private Sub Send(stream As Stream, message As Byte())
        Dim offset = 0
        Do
            Dim size = Math.Min(4088, message.Length - offset)
            ' The packet ID is always 1 and the SPID always 0. SQL Server numbers the packets of a
            ' message in turn and sends the session's ID.
            Dim header As Byte() = {4, If(offset + size = message.Length, 1, 0), (size + 8) >> 8, (size + 8) And 255, 0, 0, 1, 0}
            stream.Write(header, 0, 8)
            stream.Write(message, offset, size)
            offset += size
        Loop Until offset = message.Length
    End Sub

    ''' <summary>The RPC's procedure, from its .sql file, with its INTN parameters bound.</summary>
    Private Function Procedure(message As Byte()) As SqliteCommand
        Dim position = BitConverter.ToInt32(message, 0)
        Dim length = BitConverter.ToUInt16(message, position) * 2
        Dim name = Encoding.Unicode.GetString(message, position + 2, length)
        Dim command As New SqliteCommand(File.ReadAllText(Path.Combine(Folder, name & ".sql")), database)
        position += 4 + length
        While position < message.Length
            Dim parameter = Encoding.Unicode.GetString(message, position + 1, message(position) * 2)
            position += 2 + message(position) * 2
            ' Only INTN parameters are read, and any other type throws, which ends the connection
            ' through Serve's catch; SQL Server accepts every parameter type.
            If message(position) <> &H26 Then Throw New NotSupportedException("parameter type " & message(position))
            Dim size = message(position + 2)
            command.Parameters.AddWithValue(parameter, If(size = 0, DBNull.Value, If(size = 4, BitConverter.ToInt32(message, position + 3), BitConverter.ToInt64(message, position + 3))))
            position += 3 + size
        End While
        Return command
    End Function

    ''' <summary>Runs the command and writes COLMETADATA, a ROW each row and the closing done token.
    ''' A column is INTN, DATETIMN or NVARCHAR after its first value that isn't NULL.</summary>
    Private Sub WriteResults(answer As BinaryWriter, command As SqliteCommand, done As Byte)
        Dim names As New List(Of String), rows As New List(Of Object())
        SyncLock database
            Using reader = command.ExecuteReader()
                For column = 0 To reader.FieldCount - 1
                    names.Add(reader.GetName(column))
                Next
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    rows.Add(values)
                End While
            End Using
        End SyncLock
        ' A column that is NULL in every row, or any column of an empty result, goes out as
        ' NVARCHAR. SQL Server sends each column's declared type instead.
        Dim types = names.Select(Function(name, column) rows.Select(Function(row) row(column)).FirstOrDefault(Function(value) value IsNot DBNull.Value)) _
            .Select(Function(value) If(TypeOf value Is Long OrElse TypeOf value Is Integer, &H26, If(TypeOf value Is Date, &H6F, &HE7))).ToArray()
        If names.Count > 0 Then
            answer.Write(CByte(&H81))
            answer.Write(CShort(names.Count))
            For column = 0 To names.Count - 1
                answer.Write(0) ' user type
                answer.Write(CShort(1)) ' nullable
                answer.Write(CByte(types(column)))
                Select Case types(column)
                    Case &H26 : answer.Write(CByte(4))
                    Case &H6F : answer.Write(CByte(8))
                    Case Else : answer.Write(CShort(8000)) : answer.Write(New Byte() {9, 4, &HD0, 0, &H34})
                End Select
                answer.Write(CByte(names(column).Length))
                answer.Write(Encoding.Unicode.GetBytes(names(column)))
            Next
        End If
        For Each row In rows
            answer.Write(CByte(&HD1))
            For column = 0 To row.Length - 1
                Dim value = row(column)
                If value Is DBNull.Value Then
                    If types(column) = &HE7 Then answer.Write(CShort(-1)) Else answer.Write(CByte(0))
                ElseIf types(column) = &H26 Then
                    answer.Write(CByte(4))
                    answer.Write(CInt(value))
                ElseIf types(column) = &H6F Then ' days since 1900, then 1/300 seconds
                    answer.Write(CByte(8))
                    answer.Write(CInt((CDate(value).Date - #1/1/1900#).TotalDays))
                    answer.Write(CInt(CDate(value).TimeOfDay.Ticks * 3 \ 100000))
                Else
                    Dim text = Encoding.Unicode.GetBytes(Convert.ToString(value))
                    answer.Write(CShort(text.Length))
                    answer.Write(text)
                End If
            Next
        Next
        ' The count is the number of rows returned, so a statement that only changes rows reports
        ' 0, where SQL Server counts the rows affected.
        WriteDone(answer, done, &H10, rows.Count)
    End Sub

    Private Sub WriteDone(answer As BinaryWriter, token As Byte, status As Short, count As Long)
        answer.Write(token)
        answer.Write(status)
        answer.Write(CShort(&HC1))
        answer.Write(count)
    End Sub
End Module
