' Stand-in for SQL Server (not the real one): runs the T-SQL the callers send on SQLite. Only what
' they send is translated: several statements without semicolons, N'…', TOP n, LEFT(x,n),
' CONVERT(nvarchar, x), + joining strings, symmetric keys, DECLARE/SET @v, SET options and
' SELECT … FROM SYS.DATABASES.

Public Class Tok
    Public Kind As Char   ' S string, N N-string, I identifier, B [identifier], V @variable, D number, O operator
    Public Text As String
    Public Function Up() As String
        Return Text.ToUpperInvariant()
    End Function
    Public Overrides Function ToString() As String
        Select Case Kind
            Case "S"c, "N"c : Return "'" & Text.Replace("'", "''") & "'"
            Case "B"c : Return "[" & Text & "]"
            Case Else : Return Text
        End Select
    End Function
End Class

Public Class Session
    Public Conn As SqliteConnection
    Public Keys As Keys
    ''' <summary>
    ''' Variables live on the session and survive from batch to batch here, while SQL Server drops a
    ''' batch's variables when that batch ends.
    ''' </summary>
    Public ReadOnly Vars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public FmtOnly As Boolean
    Public Browse As Boolean
    Public Databases As List(Of String)   ' names listed by SYS.DATABASES

    Public Sub New(ByVal FILE As String, ByVal DBS As List(Of String))
        Conn = New SqliteConnection("Data Source=" & If(FILE, ":memory:"))
        Conn.Open()
        Conn.CreateFunction(Of Object, Object, Object)("tds_left", Function(V, N) If(V Is Nothing OrElse TypeOf V Is DBNull, DBNull.Value, CObj(Left(Convert.ToString(V), CInt(N)))))
        Conn.CreateFunction(Of Object, Object, Object)("tds_nvarchar", Function(V, N) NVarChar(V, CInt(N)))
        Keys = New Keys(Conn)
        Databases = DBS
    End Sub

    Private Shared Function Left(ByVal S As String, ByVal N As Integer) As String
        Return If(S.Length <= N, S, S.Substring(0, N))
    End Function

    ''' <summary>CONVERT(nvarchar[(n)], x): varbinary is read as UTF-16; nvarchar without a length is nvarchar(30).</summary>
    Private Shared Function NVarChar(ByVal V As Object, ByVal N As Integer) As Object
        If V Is Nothing OrElse TypeOf V Is DBNull Then Return DBNull.Value
        Dim S = If(TypeOf V Is Byte(), Encoding.Unicode.GetString(CType(V, Byte())), Convert.ToString(V, Globalization.CultureInfo.InvariantCulture))
        Return Left(S, N)
    End Function

    ' ---------------------------------------------------------------- tokens and statements

    Public Shared Function Tokenize(ByVal SQL As String) As List(Of Tok)
        Dim L As New List(Of Tok)
        Dim I As Integer = 0
        While I < SQL.Length
            Dim C = SQL(I)
            If Char.IsWhiteSpace(C) Then
                I += 1
            ElseIf C = "-"c AndAlso I + 1 < SQL.Length AndAlso SQL(I + 1) = "-"c Then
                While I < SQL.Length AndAlso SQL(I) <> vbLf : I += 1 : End While
            ElseIf C = "'"c OrElse ((C = "N"c OrElse C = "n"c) AndAlso I + 1 < SQL.Length AndAlso SQL(I + 1) = "'"c) Then
                Dim KIND = If(C = "'"c, "S"c, "N"c)
                If KIND = "N"c Then I += 1
                Dim SB As New StringBuilder()
                I += 1
                Do
                    If I >= SQL.Length Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & SB.ToString() & "'.")
                    If SQL(I) = "'"c Then
                        If I + 1 < SQL.Length AndAlso SQL(I + 1) = "'"c Then SB.Append("'"c) : I += 2 : Continue Do
                        I += 1 : Exit Do
                    End If
                    SB.Append(SQL(I)) : I += 1
                Loop
                L.Add(New Tok With {.Kind = KIND, .Text = SB.ToString()})
            ElseIf C = "["c Then
                Dim E = SQL.IndexOf("]"c, I)
                ' A doubled "]]" inside brackets is not read as a literal "]" as in SQL Server;
                ' the identifier simply ends at the first "]".
                L.Add(New Tok With {.Kind = "B"c, .Text = SQL.Substring(I + 1, E - I - 1)})
                I = E + 1
            ElseIf Char.IsLetterOrDigit(C) OrElse C = "_"c OrElse C = "@"c OrElse C = "#"c OrElse AscW(C) > 127 Then
                Dim S = I
                While I < SQL.Length AndAlso (Char.IsLetterOrDigit(SQL(I)) OrElse "_@#$".Contains(SQL(I)) OrElse (AscW(SQL(I)) > 127 AndAlso Not Char.IsWhiteSpace(SQL(I))))
                    I += 1
                End While
                Dim W = SQL.Substring(S, I - S)
                L.Add(New Tok With {.Kind = If(W.StartsWith("@"), "V"c, If(Char.IsDigit(W(0)), "D"c, "I"c)), .Text = W})
            Else
                Dim OP = If(I + 1 < SQL.Length AndAlso {"<=", ">=", "<>", "!=", "||"}.Contains(SQL.Substring(I, 2)), SQL.Substring(I, 2), C.ToString())
                L.Add(New Tok With {.Kind = "O"c, .Text = OP})
                I += OP.Length
            End If
        End While
        Return L
    End Function

    Private Shared ReadOnly Starters As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "OPEN", "CLOSE", "DECLARE", "SET", "CREATE", "ALTER"}

    ''' <summary>Splits a batch at semicolons and at each keyword that starts a statement (outside brackets).</summary>
    Public Shared Function Split(ByVal TOKS As List(Of Tok)) As List(Of List(Of Tok))
        Dim ALL As New List(Of List(Of Tok))
        Dim CUR As New List(Of Tok)
        Dim DEPTH As Integer = 0
        For Each T In TOKS
            If T.Kind = "O"c AndAlso T.Text = ";" AndAlso DEPTH = 0 Then
                If CUR.Count > 0 Then ALL.Add(CUR)
                CUR = New List(Of Tok)
                Continue For
            End If
            ' SQL Server parses statement grammar, but here any starter keyword at bracket depth 0
            ' begins a new statement, so INSERT … SELECT without parentheses is split into two
            ' statements.
            If T.Kind = "I"c AndAlso DEPTH = 0 AndAlso CUR.Count > 0 AndAlso Starters.Contains(T.Up()) Then
                ' UPDATE's own SET does not start a statement.
                Dim PART = T.Up() = "SET" AndAlso CUR(0).Up() = "UPDATE" AndAlso Not CUR.Any(Function(X) X.Kind = "I"c AndAlso X.Up() = "SET")
                If Not PART Then ALL.Add(CUR) : CUR = New List(Of Tok)
            End If
            If T.Kind = "O"c AndAlso T.Text = "(" Then DEPTH += 1
            If T.Kind = "O"c AndAlso T.Text = ")" Then DEPTH -= 1
            CUR.Add(T)
        Next
        If CUR.Count > 0 Then ALL.Add(CUR)
        Return ALL
    End Function

    ''' <summary>Rewrites a statement's T-SQL forms into SQLite's.</summary>
    Public Function Translate(ByVal T As List(Of Tok)) As String
        Dim O As New List(Of String)
        Dim LIMIT As String = Nothing
        Dim I As Integer = 0
        While I < T.Count
            Dim X = T(I)
            Dim U = X.Up()
            If X.Kind = "I"c AndAlso U = "TOP" AndAlso I > 0 AndAlso T(I - 1).Up() = "SELECT" AndAlso I + 1 < T.Count Then
                ' Only the single token right after SELECT is taken as the row count, so TOP (n)
                ' and TOP n PERCENT, both valid in SQL Server, are not translated as such. LIMIT
                ' goes at the very end of the statement.
                LIMIT = T(I + 1).Text : I += 2 : Continue While
            ElseIf X.Kind = "I"c AndAlso U = "LEFT" AndAlso I + 1 < T.Count AndAlso T(I + 1).Text = "(" Then
                O.Add("tds_left")
            ElseIf X.Kind = "I"c AndAlso U = "CONVERT" AndAlso I + 2 < T.Count AndAlso T(I + 1).Text = "(" AndAlso T(I + 2).Up().EndsWith("VARCHAR") Then
                ' CONVERT ( nvarchar [ ( n ) ] , x ) → tds_nvarchar ( x , n )
                Dim N As String = "30"
                Dim J = I + 3
                If T(J).Text = "(" Then N = T(J + 1).Text : J += 3
                Dim DEPTH = 1
                Dim K = J + 1
                While DEPTH > 0
                    If T(K).Text = "(" Then DEPTH += 1
                    If T(K).Text = ")" Then DEPTH -= 1
                    K += 1
                End While
                O.Add("tds_nvarchar(" & Translate(T.GetRange(J + 1, K - J - 2)) & ", " & If(N.ToUpperInvariant() = "MAX", "1073741823", N) & ")")
                I = K : Continue While
            ElseIf X.Kind = "O"c AndAlso X.Text = "+" AndAlso IsText(T, I - 1, True) OrElse X.Kind = "O"c AndAlso X.Text = "+" AndAlso IsText(T, I + 1, False) Then
                O.Add("||")
            ElseIf X.Kind = "I"c AndAlso U = "SYS" AndAlso I + 2 < T.Count AndAlso T(I + 2).Up() = "DATABASES" Then
                O.Add(SysDatabases()) : I += 3 : Continue While
            Else
                O.Add(X.ToString())
            End If
            I += 1
        End While
        If LIMIT IsNot Nothing Then O.Add("LIMIT " & LIMIT)
        Return String.Join(" ", O)
    End Function

    ''' <summary>Whether the operand next to a "+" is text: a string literal or a CONVERT/LEFT call.</summary>
    Private Shared Function IsText(ByVal T As List(Of Tok), ByVal I As Integer, ByVal BEFORE As Boolean) As Boolean
        If I < 0 OrElse I >= T.Count Then Return False
        If T(I).Kind = "S"c OrElse T(I).Kind = "N"c Then Return True
        If Not BEFORE Then Return {"CONVERT", "LEFT"}.Contains(T(I).Up())
        If T(I).Text <> ")" Then Return False
        Dim DEPTH = 0
        For J = I To 1 Step -1
            If T(J).Text = ")" Then DEPTH += 1
            If T(J).Text = "(" Then DEPTH -= 1
            If DEPTH = 0 Then Return {"CONVERT", "LEFT"}.Contains(T(J - 1).Up())
        Next
        Return False
    End Function

    Private Function SysDatabases() As String
        Using C = Conn.CreateCommand()
            C.CommandText = "CREATE TEMP TABLE IF NOT EXISTS tds_databases (NAME TEXT, DATABASE_ID INT, CREATE_DATE TEXT, delayed_durability_desc TEXT); DELETE FROM tds_databases;"
            C.ExecuteNonQuery()
            For I = 0 To Databases.Count - 1
                ' Unlike the real catalog view, only four columns exist. create_date is the same
                ' fixed text for every row, delayed_durability_desc is always DISABLED, and
                ' database_id is the list position plus one.
                C.CommandText = "INSERT INTO tds_databases VALUES ($n, $i, '2026-01-01 00:00:00', 'DISABLED')"
                C.Parameters.Clear()
                C.Parameters.AddWithValue("$n", Databases(I))
                C.Parameters.AddWithValue("$i", I + 1)
                C.ExecuteNonQuery()
            Next
        End Using
        Return "temp.tds_databases"
    End Function

    ' ---------------------------------------------------------------- running a batch

    ''' <summary>Runs every statement of SQL, writing results; DONE tokens are DONEINPROC inside an RPC.</summary>
    Public Sub Run(ByVal SQL As String, ByVal PARAMS As Dictionary(Of String, Object), ByVal W As TokenWriter, ByVal INPROC As Boolean)
        Dim DONE As Byte = If(INPROC, &HFF, &HFD)
        Dim STMTS As List(Of List(Of Tok))
        Try
            STMTS = Split(Tokenize(SQL))
        Catch ex As SqlError
            W.Error(ex.Number, ex.Message) : W.Done(DONE, &H2, 0, 0) : Return
        End Try
        For Each ST In STMTS
            Try
                Statement(ST, PARAMS, W, DONE)
            Catch ex As SqlError
                W.Error(ex.Number, ex.Message) : W.Done(DONE, &H3, 0, 0)
                If INPROC Then Return
            Catch ex As SqliteException
                ' Every SQLite failure is reported as error 102 (incorrect syntax), whatever its
                ' cause, so a constraint violation does not carry the number SQL Server would give
                ' it.
                W.Error(102, ex.Message) : W.Done(DONE, &H3, 0, 0)
                If INPROC Then Return
            End Try
        Next
        If STMTS.Count = 0 Then W.Done(DONE, 0, 0, 0)
        If Not INPROC Then W.EndOfBatch()
    End Sub

    Private Shared Function Word(ByVal ST As List(Of Tok), ByVal I As Integer) As String
        Return If(I < ST.Count, ST(I).Up(), "")
    End Function

    ''' <summary>The text after "PASSWORD =" in a key statement.</summary>
    Private Shared Function Password(ByVal ST As List(Of Tok)) As String
        Dim I = ST.FindIndex(Function(X) X.Up() = "PASSWORD")
        If I < 0 OrElse I + 2 >= ST.Count Then Throw New SqlError(102, "Incorrect syntax near the keyword 'PASSWORD'.")
        Return ST(I + 2).Text
    End Function

    Private Sub Statement(ByVal ST As List(Of Tok), ByVal PARAMS As Dictionary(Of String, Object), ByVal W As TokenWriter, ByVal DONE As Byte)
        Dim K0 = Word(ST, 0)
        Dim K1 = Word(ST, 1)
        If (K0 = "OPEN" OrElse K0 = "CLOSE" OrElse K0 = "CREATE" OrElse K0 = "ALTER") AndAlso K1 = "SYMMETRIC" Then
            Dim NAME = ST(3).Text
            Select Case K0
                Case "OPEN" : Keys.Open(NAME, Password(ST))
                Case "CLOSE" : Keys.Close(NAME)
                Case "CREATE" : Keys.Create(NAME, Password(ST))
                Case "ALTER" : Keys.AddEncryption(NAME, Password(ST))
            End Select
            W.Done(DONE, 1, 0, 0)
            Return
        End If
        If K0 = "DECLARE" Then
            ' Only the first name is declared, as NULL. The type is ignored, and so is any "=
            ' value" initializer, which SQL Server would apply.
            Vars(ST(1).Text) = DBNull.Value
            W.Done(DONE, 1, 0, 0)
            Return
        End If
        If K0 = "SET" AndAlso ST.Count > 1 AndAlso ST(1).Kind = "V"c Then
            If Not Vars.ContainsKey(ST(1).Text) Then Throw New SqlError(137, "Must declare the scalar variable """ & ST(1).Text & """.")
            Using C = Command("SELECT " & Translate(ST.GetRange(3, ST.Count - 3)), PARAMS)
                Vars(ST(1).Text) = If(C.ExecuteScalar(), DBNull.Value)
            End Using
            W.Done(DONE, 1, 0, 0)
            Return
        End If
        If K0 = "SET" Then
            ' Of all SET options only FMTONLY and NO_BROWSETABLE change anything; the others are
            ' acknowledged with DONE and ignored.
            If K1 = "FMTONLY" Then FmtOnly = (Word(ST, 2) = "ON")
            If K1 = "NO_BROWSETABLE" Then Browse = (Word(ST, 2) = "ON")
            W.Done(DONE, 1, 0, 0)
            Return
        End If
        If K0 = "SELECT" Then
            Query(ST, PARAMS, W, DONE)
            Return
        End If
        If FmtOnly Then W.Done(DONE, 1, 0, 0) : Return
        Using C = Command(Translate(ST), PARAMS)
            Dim N = C.ExecuteNonQuery()
            Dim CMD = If(K0 = "INSERT", &HC3, If(K0 = "DELETE", &HC4, If(K0 = "UPDATE", &HC5, 0)))
            W.Done(DONE, If(CMD = 0, 1, &H11), CMD, Math.Max(N, 0))
        End Using
    End Sub

    Private Function Command(ByVal SQL As String, ByVal PARAMS As Dictionary(Of String, Object)) As SqliteCommand
        Dim C = Conn.CreateCommand()
        C.CommandText = SQL
        For Each SRC In {Vars, PARAMS}
            If SRC Is Nothing Then Continue For
            For Each P In SRC
                If SQL.IndexOf(P.Key, StringComparison.OrdinalIgnoreCase) >= 0 AndAlso Not C.Parameters.Contains(P.Key) Then C.Parameters.AddWithValue(P.Key, If(P.Value, DBNull.Value))
            Next
        Next
        Return C
    End Function

    ''' <summary>A SELECT: COLMETADATA (with TABNAME/COLINFO in browse mode), its rows unless FMTONLY, DONE.</summary>
    Private Sub Query(ByVal ST As List(Of Tok), ByVal PARAMS As Dictionary(Of String, Object), ByVal W As TokenWriter, ByVal DONE As Byte)
        Dim NAMES As New List(Of String)
        Dim DECL As New List(Of String)
        Dim ROWS As New List(Of Object())
        Using C = Command(Translate(ST), PARAMS)
            Using R = C.ExecuteReader()
                For I = 0 To R.FieldCount - 1
                    NAMES.Add(R.GetName(I))
                    Dim D As String = ""
                    Try
                        D = R.GetDataTypeName(I)
                    Catch ex As Exception
                    End Try
                    DECL.Add(D.ToUpperInvariant())
                Next
                While R.Read()
                    Dim V(R.FieldCount - 1) As Object
                    R.GetValues(V)
                    ROWS.Add(V)
                End While
            End Using
        End Using
        ' Column types: the declared type, else the first value's, else nvarchar. (Without a row,
        ' SQLite names an expression's type "BLOB": that is no declared type.)
        Dim TYPES As New List(Of Char)
        For I = 0 To NAMES.Count - 1
            Dim D = If(DECL(I) = "BLOB", "", DECL(I))
            Dim FIRST = ROWS.Select(Function(X) X(I)).FirstOrDefault(Function(X) X IsNot Nothing AndAlso Not TypeOf X Is DBNull)
            Dim T As Char
            If D.Contains("INT") Then
                T = If(D.Contains("BIG"), "L"c, "I"c)
            ElseIf D.Contains("CHAR") OrElse D.Contains("TEXT") OrElse D.Contains("CLOB") OrElse D.Contains("DATE") Then
                T = "S"c
            ElseIf D.Contains("BLOB") OrElse D.Contains("BINARY") OrElse D.Contains("UNIQUE") Then
                T = "B"c
            ElseIf D.Contains("REAL") OrElse D.Contains("FLOA") OrElse D.Contains("DOUB") Then
                T = "F"c
            ElseIf TypeOf FIRST Is Long Then
                T = "I"c
            ElseIf TypeOf FIRST Is Double Then
                T = "F"c
            ElseIf TypeOf FIRST Is Byte() Then
                T = "B"c
            Else
                T = "S"c
            End If
            If T = "I"c AndAlso ROWS.Any(Function(X) TypeOf X(I) Is Long AndAlso (CLng(X(I)) > Integer.MaxValue OrElse CLng(X(I)) < Integer.MinValue)) Then T = "L"c
            TYPES.Add(T)
        Next
        ' Browse mode (SqlCommandBuilder's key information): the one table and its key columns.
        Dim TABLE As String = Nothing
        Dim KEYCOLS As New List(Of String)
        If Browse Then
            Dim F = ST.FindIndex(Function(X) X.Up() = "FROM")
            ' Key information is found only for a plain single-table FROM followed by nothing,
            ' WHERE or ORDER; joins, aliases or other clauses yield no TABNAME/COLINFO, unlike SQL
            ' Server.
            If F > 0 AndAlso F + 1 < ST.Count AndAlso (F + 2 >= ST.Count OrElse {"WHERE", "ORDER"}.Contains(Word(ST, F + 2))) Then
                TABLE = ST(F + 1).Text
                Using C = Conn.CreateCommand()
                    C.CommandText = "SELECT name FROM pragma_table_info($t) WHERE pk > 0"
                    C.Parameters.AddWithValue("$t", TABLE)
                    Using R = C.ExecuteReader()
                        While R.Read() : KEYCOLS.Add(R.GetString(0)) : End While
                    End Using
                End Using
            End If
        End If
        W.U8(&H81) : W.U16(NAMES.Count)
        For I = 0 To NAMES.Count - 1
            Dim ISKEY = KEYCOLS.Contains(NAMES(I))
            W.I32(0)
            W.U16(If(ISKEY, If(TYPES(I) = "I"c OrElse TYPES(I) = "L"c, &H10, &H8), &H9))
            Select Case TYPES(I)
                Case "I"c : W.U8(&H26) : W.U8(4)
                Case "L"c : W.U8(&H26) : W.U8(8)
                Case "F"c : W.U8(&H6D) : W.U8(8)
                Case "B"c : W.U8(&HA5) : W.U16(8000)
                ' Every text column is described as nvarchar of 8000 bytes (4000 characters),
                ' whatever length the table declares.
                Case Else : W.U8(&HE7) : W.U16(8000) : W.Bytes(TokenWriter.Collation)
            End Select
            W.BVarChar(NAMES(I))
        Next
        If TABLE IsNot Nothing Then
            W.Sized(&HA4, Sub(T)
                              T.U8(1) : T.UsVarChar(TABLE)
                          End Sub)
            W.Sized(&HA5, Sub(T)
                              For I = 0 To NAMES.Count - 1
                                  T.U8(I + 1) : T.U8(1) : T.U8(If(KEYCOLS.Contains(NAMES(I)), &H8, 0))
                              Next
                          End Sub)
        End If
        If FmtOnly Then ROWS.Clear()
        For Each ROW In ROWS
            W.U8(&HD1)
            For I = 0 To NAMES.Count - 1
                Dim V = ROW(I)
                Dim NUL = V Is Nothing OrElse TypeOf V Is DBNull
                Select Case TYPES(I)
                    Case "I"c : If NUL Then W.U8(0) Else W.U8(4) : W.I32(CInt(Convert.ToInt64(V)))
                    Case "L"c : If NUL Then W.U8(0) Else W.U8(8) : W.I64(Convert.ToInt64(V))
                    Case "F"c : If NUL Then W.U8(0) Else W.U8(8) : W.Bytes(BitConverter.GetBytes(Convert.ToDouble(V)))
                    Case "B"c
                        Dim BV = If(NUL, Nothing, If(TypeOf V Is Byte(), CType(V, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(V))))
                        If NUL Then W.U16(&HFFFF) Else W.U16(BV.Length) : W.Bytes(BV)
                    Case Else
                        Dim SV = If(NUL, Nothing, If(TypeOf V Is Byte(), Encoding.Unicode.GetString(CType(V, Byte())), Convert.ToString(V, Globalization.CultureInfo.InvariantCulture)))
                        If NUL Then W.U16(&HFFFF) Else W.U16(SV.Length * 2) : W.Bytes(Encoding.Unicode.GetBytes(SV))
                End Select
            Next
        Next
        W.Done(DONE, &H11, &HC1, ROWS.Count)
    End Sub
End Class
