' Stand-in for SQL Server (not the real one): a TDS server on loopback that hands the work to SQLite.
' Each served database is one SQLite file, made fresh at each start from seed/<name>.sql and chosen
' by the file name in the client's AttachDbFilename; SYS.DATABASES lists each as <dbpath><name>.mdf.
' Usage: dotnet SqlServerStub.dll [--port 1433] [--data DIR] [--dbpath C:\MED_Server\Db\]; login sa/sa.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Server

    Private DATA As String
    Private DBPATH As String = "C:\MED_Server\Db\"
    Private Const LOGIN_NAME As String = "sa"
    Private Const LOGIN_PASS As String = "sa"
    Private SERVED As New List(Of String)

    Function Main(ByVal ARGS As String()) As Integer
        Dim PORT As Integer = 1433
        Dim SEED As String = Path.Combine(AppContext.BaseDirectory, "seed")
        DATA = Path.Combine(Path.GetTempPath(), "sqlserver-stub")
        For I = 0 To ARGS.Length - 2 Step 2
            Select Case ARGS(I)
                Case "--port" : PORT = CInt(ARGS(I + 1))
                Case "--data" : DATA = ARGS(I + 1)
                Case "--dbpath" : DBPATH = ARGS(I + 1)
            End Select
        Next
        ' A fresh data folder from the seed scripts, run through this server's own T-SQL.
        If Directory.Exists(DATA) Then Directory.Delete(DATA, True)
        Directory.CreateDirectory(DATA)
        For Each F In Directory.GetFiles(SEED, "*.sql").OrderBy(Function(X) X)
            Dim NAME = Path.GetFileNameWithoutExtension(F)
            Dim S As New Session(Path.Combine(DATA, NAME & ".db"), SERVED)
            Dim W As New TokenWriter()
            S.Run(File.ReadAllText(F), Nothing, W, False)
            If ErrorIn(W) IsNot Nothing Then Console.Error.WriteLine(NAME & ": " & ErrorIn(W)) : Return 1
            S.Conn.Close()
            SERVED.Add(DBPATH & NAME & ".mdf")
        Next
        Dim L As New TcpListener(IPAddress.Loopback, PORT)
        L.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & PORT & " serving " & String.Join(", ", SERVED))
        Do
            Dim C = L.AcceptTcpClient()
            Dim T As New Thread(Sub() Serve(C)) With {.IsBackground = True}
            T.Start()
        Loop
    End Function

    ''' <summary>The message of the first ERROR token in a response, if any.</summary>
    Private Function ErrorIn(ByVal W As TokenWriter) As String
        Dim B = W.B.ToArray()
        Dim I = 0
        While I < B.Length
            If B(I) = &HAA Then Dim N = BitConverter.ToUInt16(B, I + 9) : Return Encoding.Unicode.GetString(B, I + 11, N * 2)
            If B(I) = &HFD OrElse B(I) = &HFF Then I += 13 Else Return Nothing
        End While
        Return Nothing
    End Function

    Private Function UcsAt(ByVal B As Byte(), ByVal OFFPOS As Integer) As String
        Dim OFF = BitConverter.ToUInt16(B, OFFPOS)
        Dim LEN = BitConverter.ToUInt16(B, OFFPOS + 2)
        Return Encoding.Unicode.GetString(B, OFF, LEN * 2)
    End Function

    Private Sub Serve(ByVal CLIENT As TcpClient)
        Dim SESSION As Session = Nothing
        Try
            Using CLIENT
                Dim T As New TdsStream(CLIENT.GetStream())
                Dim TYPE As Byte
                Do
                    Dim M = T.ReadMessage(TYPE)
                    If M Is Nothing Then Exit Do
                    Dim W As New TokenWriter()
                    Select Case TYPE
                        Case &H12 ' PRELOGIN: version, encryption not supported, no instance, no MARS
                            W.Bytes({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF})
                            W.Bytes({15, 0, 7, &HD0, 0, 0, 2, 0, 0})
                        Case &H10 ' LOGIN7
                            SESSION = Login(M, W, T)
                            If SESSION Is Nothing Then T.WriteMessage(4, W.B.ToArray()) : Exit Do
                        Case &H1 ' SQL batch
                            SESSION.Run(Encoding.Unicode.GetString(M, Headers(M), M.Length - Headers(M)), Nothing, W, False)
                        Case &H3 ' RPC
                            Rpc(SESSION, M, W)
                        Case &HE ' transaction manager request
                            Transaction(SESSION, M, W)
                        Case &H6 ' attention
                            ' Attention is answered with a DONE that carries the attention bit,
                            ' but nothing is cancelled: this connection's thread runs one request
                            ' at a time, so the previous request has already finished, whereas SQL
                            ' Server stops the running request.
                            W.Done(&HFD, &H20, 0, 0)
                        Case Else
                            W.Error(4002, "Unsupported request " & TYPE) : W.Done(&HFD, 2, 0, 0)
                    End Select
                    T.WriteMessage(4, W.B.ToArray())
                Loop
            End Using
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            If SESSION IsNot Nothing Then SESSION.Conn.Close()
        End Try
    End Sub

    Private Function Headers(ByVal M As Byte()) As Integer
        Return BitConverter.ToInt32(M, 0)
    End Function

    Private Function Login(ByVal M As Byte(), ByVal W As TokenWriter, ByVal T As TdsStream) As Session
        Dim USER = UcsAt(M, 40)
        Dim PWB = M.Skip(BitConverter.ToUInt16(M, 44)).Take(BitConverter.ToUInt16(M, 46) * 2).Select(Function(X) CByte((((X Xor &HA5) And &HF) << 4) Or ((X Xor &HA5) >> 4))).ToArray()
        Dim ATTACH = UcsAt(M, 82)
        ' Only user sa with password sa is let in by this stub; SQL Server checks the name and
        ' password against its own logins.
        If USER <> LOGIN_NAME OrElse Encoding.Unicode.GetString(PWB) <> LOGIN_PASS Then
            W.Error(18456, "Login failed for user '" & USER & "'.", 14) : W.Done(&HFD, 2, 0, 0)
            Return Nothing
        End If
        Dim FILE As String = Nothing
        Dim DBNAME = "master"
        If ATTACH <> "" Then
            Dim NAME = Path.GetFileNameWithoutExtension(ATTACH.Replace("\", "/"))
            Dim MDF = SERVED.FirstOrDefault(Function(X) X.EndsWith("\" & NAME & ".mdf", StringComparison.OrdinalIgnoreCase))
            If MDF Is Nothing Then
                W.Error(5120, "Unable to open the physical file """ & ATTACH & """. Operating system error 2: ""2(The system cannot find the file specified.)"".")
                W.Done(&HFD, 2, 0, 0)
                Return Nothing
            End If
            FILE = Path.Combine(DATA, MDF.Substring(DBPATH.Length).Replace(".mdf", ".db"))
            DBNAME = ATTACH
        End If
        T.PacketSize = Math.Max(512, BitConverter.ToInt32(M, 8))
        W.EnvChange(1, DBNAME, "master")
        W.Sized(&HE3, Sub(X)
                          X.U8(7) : X.U8(5) : X.Bytes(TokenWriter.Collation) : X.U8(0)
                      End Sub)
        W.EnvChange(2, "us_english", "")
        W.Sized(&HAD, Sub(X)
                          X.U8(1) : X.Bytes(M.Skip(4).Take(4).Reverse().ToArray()) : X.BVarChar("Microsoft SQL Server") : X.Bytes({15, 0, 7, &HD0})
                      End Sub)
        W.EnvChange(4, T.PacketSize.ToString(), T.PacketSize.ToString())
        If (M(27) And &H10) <> 0 Then W.U8(&HAE) : W.U8(&HFF)
        W.Done(&HFD, 0, 0, 0)
        Return New Session(FILE, SERVED)
    End Function

    ''' <summary>sp_executesql: the statement, its declarations, then the named values.</summary>
    Private Sub Rpc(ByVal S As Session, ByVal M As Byte(), ByVal W As TokenWriter)
        Dim P = Headers(M)
        ' The procedure name or number is skipped unread, so in this stub every RPC runs as
        ' sp_executesql whatever it names, while SQL Server runs the procedure the request names.
        If BitConverter.ToUInt16(M, P) = &HFFFF Then
            P += 4
        Else
            P += 2 + BitConverter.ToUInt16(M, P) * 2
        End If
        P += 2
        Dim VALUES As New List(Of KeyValuePair(Of String, Object))
        While P < M.Length
            Dim NLEN = M(P)
            Dim NAME = Encoding.Unicode.GetString(M, P + 1, NLEN * 2)
            P += 1 + NLEN * 2 + 1
            VALUES.Add(New KeyValuePair(Of String, Object)(NAME, ReadValue(M, P)))
        End While
        Dim SQL = CStr(VALUES(0).Value)
        Dim PARAMS As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each V In VALUES.Skip(2)
            PARAMS(V.Key) = V.Value
        Next
        S.Run(SQL, PARAMS, W, True)
        W.U8(&H79) : W.I32(0)
        W.Done(&HFE, 0, 0, 0)
    End Sub

    ''' <summary>A parameter's TYPE_INFO and value, as a SQLite value.</summary>
    Private Function ReadValue(ByVal M As Byte(), ByRef P As Integer) As Object
        Dim TY = M(P) : P += 1
        Select Case TY
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' (n)varchar, (n)char, varbinary, binary
                Dim MAX = BitConverter.ToUInt16(M, P) : P += 2
                If TY <> &HA5 AndAlso TY <> &HAD Then P += 5
                Dim B As Byte()
                If MAX = &HFFFF Then
                    Dim TOTAL = BitConverter.ToUInt64(M, P) : P += 8
                    If TOTAL = &HFFFFFFFFFFFFFFFFUL Then Return DBNull.Value
                    Dim MS As New MemoryStream()
                    Do
                        Dim N = BitConverter.ToInt32(M, P) : P += 4
                        If N = 0 Then Exit Do
                        MS.Write(M, P, N) : P += N
                    Loop
                    B = MS.ToArray()
                Else
                    Dim N = BitConverter.ToUInt16(M, P) : P += 2
                    If N = &HFFFF Then Return DBNull.Value
                    B = M.Skip(P).Take(N).ToArray() : P += N
                End If
                If TY = &HA5 OrElse TY = &HAD Then Return B
                Return If(TY = &HE7 OrElse TY = &HEF, Encoding.Unicode.GetString(B), Encoding.Latin1.GetString(B))
            Case &H63 ' ntext
                P += 4 + 5
                Dim N = BitConverter.ToInt32(M, P) : P += 4
                If N = -1 Then Return DBNull.Value
                Dim S = Encoding.Unicode.GetString(M, P, N) : P += N
                Return S
            Case &H6A, &H6C ' decimal, numeric
                P += 3
                Dim N = M(P) : P += 1
                If N = 0 Then Return DBNull.Value
                Dim SCALE = M(P - 2)
                Dim SIGN = M(P)
                Dim MAG As New Numerics.BigInteger(M.Skip(P + 1).Take(N - 1).Concat({CByte(0)}).ToArray())
                P += N
                ' Decimal and numeric parameters become Double here, so digits beyond Double
                ' precision are lost; SQL Server keeps the exact decimal value.
                Return CDbl(MAG) / Math.Pow(10, SCALE) * If(SIGN = 0, -1, 1)
            Case Else ' INTN, BITN, FLTN, GUID and the other one-byte-length types
                P += 1
                Dim N = M(P) : P += 1
                If N = 0 Then Return DBNull.Value
                Dim B = M.Skip(P).Take(N).ToArray() : P += N
                Select Case TY
                    Case &H26, &H68 : Return If(N = 1, CLng(B(0)), If(N = 2, CLng(BitConverter.ToInt16(B, 0)), If(N = 4, CLng(BitConverter.ToInt32(B, 0)), BitConverter.ToInt64(B, 0))))
                    Case &H6D : Return If(N = 4, CDbl(BitConverter.ToSingle(B, 0)), BitConverter.ToDouble(B, 0))
                    Case Else : Return B
                End Select
        End Select
    End Function

    ''' <summary>Begin, commit and rollback; the descriptor goes back in an ENVCHANGE.</summary>
    Private Sub Transaction(ByVal S As Session, ByVal M As Byte(), ByVal W As TokenWriter)
        Dim KIND = BitConverter.ToUInt16(M, Headers(M))
        ' Each transaction gets this same fixed descriptor in this stub, while SQL Server gives
        ' each transaction a descriptor of its own.
        Dim DESC As Byte() = {1, 0, 0, 0, 0, 0, 0, 0}
        Using C = S.Conn.CreateCommand()
            Select Case KIND
                Case 5 : C.CommandText = "BEGIN" : C.ExecuteNonQuery() : W.EnvChangeBytes(8, DESC, {})
                Case 7 : C.CommandText = "COMMIT" : C.ExecuteNonQuery() : W.EnvChangeBytes(9, {}, DESC)
                Case 8 : C.CommandText = "ROLLBACK" : C.ExecuteNonQuery() : W.EnvChangeBytes(10, {}, DESC)
            End Select
        End Using
        W.Done(&HFD, 0, 0, 0)
    End Sub

End Module
