' Stand-in for SQL Server for this project's programs (runs here because SQL Server can't be had).
' TdsConnection serves one client: it reads TDS messages (PRELOGIN, LOGIN7, SQL batch, RPC, transaction
' manager request, attention) and answers each one.

Friend Class TdsConnection
    Private ReadOnly server As TdsServer
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private runner As SqlRunner
    Private transactionId As Long

    Public Sub New(server As TdsServer, client As TcpClient)
        Me.server = server
        stream = client.GetStream()
    End Sub

    Public Sub Serve()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Return
                Dim w As New TdsWriter
                If type = &H12 Then ' PRELOGIN
                    PreLogin(w)
                    w.Send(stream, packetSize)
                    Continue Do
                End If
                If type <> &H10 AndAlso runner Is Nothing Then Return ' nothing but login before login
                If runner IsNot Nothing AndAlso (status And &H18) <> 0 Then runner.Reset((status And &H8) <> 0) ' reset connection
                Select Case type
                    Case &H10 ' LOGIN7
                        If Not Login(data, w) Then
                            w.Finish()
                            w.Send(stream, packetSize)
                            Return
                        End If
                    Case &H1, &H3, &HE
                        Dim r As New TdsReader(data)
                        r.SkipAllHeaders()
                        If type = &H1 Then runner.Batch(r.Chars((data.Length - r.Pos) \ 2), w)
                        If type = &H3 Then Rpc(r, w)
                        If type = &HE Then TransactionRequest(r, w)
                    Case &H6 ' attention: requests run to the end, so only the acknowledgement is left
                        w.WriteDone(TdsWriter.DONE, TdsWriter.DONE_ATTN, 0, 0)
                    Case Else
                        Return
                End Select
                w.Finish()
                w.Send(stream, packetSize)
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As SocketException
        Catch ex As ThreadAbortException ' the process is ending
        Catch ex As Exception ' a fault here must not take the whole server down
            Console.Error.WriteLine("SqlServer stand-in: connection dropped: " & ex.ToString())
        Finally
            If runner IsNot Nothing Then runner.Dispose()
        End Try
    End Sub

    ''' <summary>One message: packets up to the one with the end-of-message status bit, bodies joined.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim header = ReadExact(8)
            If header Is Nothing Then Return Nothing
            If first Then type = header(0) : status = header(1) : first = False
            Dim body = ReadExact(((CInt(header(2)) << 8) Or header(3)) - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (header(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>PRELOGIN answer: version 11.0, ENCRYPTION = 0x02 (not supported), so LOGIN7 comes in the clear.</summary>
    Private Sub PreLogin(w As TdsWriter)
        w.Bytes({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF})
        w.Bytes({11, 0, &HC, &H38, 0, 0}) ' VERSION
        w.Bytes({2})                       ' ENCRYPTION: not supported
        w.Bytes({0})                       ' INSTOPT
        w.Bytes({0, 0, 0, 0})              ' THREADID
        w.Bytes({0})                       ' MARS off
    End Sub

    ''' <summary>LOGIN7: checks user and password, opens (creates) the database named at login.</summary>
    Private Function Login(data As Byte(), w As TdsWriter) As Boolean
        Dim field = Function(offset As Integer) BitConverter.ToUInt16(data, offset)
        Dim text = Function(offset As Integer) Encoding.Unicode.GetString(data, field(offset), field(offset + 2) * 2)
        Dim user = text(40), database = text(68)
        ' The password's bytes have their nibbles swapped and are XORed with 0xA5.
        Dim pwd = New Byte(field(46) * 2 - 1) {}
        For i = 0 To pwd.Length - 1
            Dim b = data(field(44) + i) Xor &HA5
            pwd(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        If (data(25) And &H80) <> 0 Then
            Return Refuse(w, 18452, "Login failed. The login is from an untrusted domain and cannot be used with Integrated authentication.")
        End If
        If Not server.CheckLogin(user, Encoding.Unicode.GetString(pwd)) Then
            Return Refuse(w, 18456, $"Login failed for user '{user}'.")
        End If
        If database = "" Then database = "master"
        Try
            runner = New SqlRunner(server.OpenDatabase(database), database)
        Catch ex As TdsError
            Return Refuse(w, 4060, $"Cannot open database ""{database}"" requested by the login. The login failed. ({ex.Message})")
        End Try
        Dim requested = BitConverter.ToInt32(data, 8)
        packetSize = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        w.LoginAck()
        w.EnvChange(1, database, "master")
        w.EnvChange(7, TdsWriter.Collation, New Byte() {})
        w.EnvChange(4, packetSize.ToString(CultureInfo.InvariantCulture), "4096")
        w.WriteDone(TdsWriter.DONE, 0, 0, 0)
        Return True
    End Function

    Private Shared Function Refuse(w As TdsWriter, number As Integer, message As String) As Boolean
        w.ErrorToken(number, 1, 14, message)
        w.WriteDone(TdsWriter.DONE, TdsWriter.DONE_ERROR, 0, 0)
        Return False
    End Function

    ''' <summary>RPC request: one or more calls, each a name or ProcID, option flags, then parameters.</summary>
    Private Sub Rpc(r As TdsReader, w As TdsWriter)
        Do While r.Pos < r.Data.Length
            Dim name As String = Nothing, procId = 0
            Dim args As New List(Of KeyValuePair(Of String, Object))
            Try
                Dim nameLength = r.U16()
                If nameLength = &HFFFF Then procId = r.U16() Else name = r.Chars(nameLength)
                r.U16() ' option flags
                Do While r.Pos < r.Data.Length AndAlso r.Data(r.Pos) <> &H80 AndAlso r.Data(r.Pos) <> &HFF ' call separators
                    Dim paramName = r.Chars(r.U8())
                    r.U8() ' status flags (output parameters are not sent back)
                    args.Add(New KeyValuePair(Of String, Object)(paramName, r.Value()))
                Loop
                If r.Pos < r.Data.Length Then r.Pos += 1
            Catch ex As TdsError
                runner.ReportError(ex, w, TdsWriter.DONEPROC, If(name, ""))
                Return
            End Try
            runner.Rpc(name, procId, args, w)
        Loop
    End Sub

    ''' <summary>Transaction manager request: begin (5), commit (7), rollback (8).</summary>
    Private Sub TransactionRequest(r As TdsReader, w As TdsWriter)
        Try
            Select Case r.U16()
                Case 5
                    runner.Begin()
                    transactionId += 1
                    w.EnvChange(8, BitConverter.GetBytes(transactionId), New Byte() {})
                Case 7
                    runner.Commit()
                    w.EnvChange(9, New Byte() {}, BitConverter.GetBytes(transactionId))
                Case 8
                    runner.Rollback()
                    w.EnvChange(10, New Byte() {}, BitConverter.GetBytes(transactionId))
                Case Else
                    Throw New TdsError(8016, 16, "This transaction request is not supported by this stand-in.")
            End Select
            w.WriteDone(TdsWriter.DONE, 0, 0, 0)
        Catch ex As TdsError
            runner.ReportError(ex, w, TdsWriter.DONE, "")
        End Try
    End Sub
End Class
