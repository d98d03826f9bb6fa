' Stand-in for SQL Server (not the real one): symmetric keys protected by passwords, and the
' EncryptByKey/DecryptByKey/Key_GUID functions over them (AES-256-CBC with the key's secret).
Imports System.Security.Cryptography

Public Class Keys
    Private ReadOnly DB As SqliteConnection
    ''' <summary>Keys opened in this session: GUID (hex) to secret.</summary>
    Private ReadOnly OPENED As New Dictionary(Of String, Byte())

    Public Sub New(ByVal CONN As SqliteConnection)
        DB = CONN
        Exec("CREATE TABLE IF NOT EXISTS tds_symmetric_keys (name TEXT PRIMARY KEY, guid BLOB)")
        Exec("CREATE TABLE IF NOT EXISTS tds_key_passwords (name TEXT, salt BLOB, wrapped BLOB, checksum BLOB)")
        DB.CreateFunction(Of Object, Object, Object)("EncryptByKey", Function(G, V) Encrypt(G, V))
        DB.CreateFunction(Of Object, Object)("DecryptByKey", Function(V) Decrypt(V))
        DB.CreateFunction(Of Object, Object)("Key_GUID", Function(N) If(Guid(CStr(N)), CObj(DBNull.Value)))
    End Sub

    Private Sub Exec(ByVal SQL As String, ParamArray ARGS() As Object)
        Using C = DB.CreateCommand()
            C.CommandText = SQL
            For I = 0 To ARGS.Length - 1
                C.Parameters.AddWithValue("$" & I, ARGS(I))
            Next
            C.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Guid(ByVal NAME As String) As Byte()
        Using C = DB.CreateCommand()
            C.CommandText = "SELECT guid FROM tds_symmetric_keys WHERE name = $0 COLLATE NOCASE"
            C.Parameters.AddWithValue("$0", NAME)
            Return TryCast(C.ExecuteScalar(), Byte())
        End Using
    End Function

    Private Shared Function Kek(ByVal PASSWORD As String, ByVal SALT As Byte()) As Byte()
        Return Rfc2898DeriveBytes.Pbkdf2(PASSWORD, SALT, 10000, HashAlgorithmName.SHA256, 32)
    End Function

    Private Shared Function Aes(ByVal KEY As Byte(), ByVal IV As Byte(), ByVal DATA As Byte(), ByVal ENC As Boolean) As Byte()
        Using A = System.Security.Cryptography.Aes.Create()
            A.Key = KEY
            Return If(ENC, A.EncryptCbc(DATA, IV), A.DecryptCbc(DATA, IV))
        End Using
    End Function

    Private Sub AddPassword(ByVal NAME As String, ByVal SECRET As Byte(), ByVal PASSWORD As String)
        Dim SALT = RandomNumberGenerator.GetBytes(16)
        Dim IV = RandomNumberGenerator.GetBytes(16)
        Exec("INSERT INTO tds_key_passwords VALUES ($0, $1, $2, $3)", NAME, SALT, IV.Concat(Aes(Kek(PASSWORD, SALT), IV, SECRET, True)).ToArray(), SHA256.HashData(SECRET))
    End Sub

    ''' <summary>CREATE SYMMETRIC KEY name … ENCRYPTION BY PASSWORD = 'pw'.</summary>
    Public Sub Create(ByVal NAME As String, ByVal PASSWORD As String)
        If Guid(NAME) IsNot Nothing Then Throw New SqlError(15282, "A key with name '" & NAME & "' or user defined unique identifier already exists.")
        Dim G = System.Guid.NewGuid().ToByteArray()
        Exec("INSERT INTO tds_symmetric_keys VALUES ($0, $1)", NAME, G)
        ' Any ALGORITHM, KEY_SOURCE or IDENTITY_VALUE clause is never passed here. The key is
        ' always a random 32-byte secret used with AES-256-CBC, so the same clauses on SQL Server
        ' would not give an equal key.
        AddPassword(NAME, RandomNumberGenerator.GetBytes(32), PASSWORD)
    End Sub

    ''' <summary>ALTER SYMMETRIC KEY name ADD ENCRYPTION BY PASSWORD = 'pw': the key must be open.</summary>
    Public Sub AddEncryption(ByVal NAME As String, ByVal PASSWORD As String)
        Dim G = Guid(NAME)
        If G Is Nothing OrElse Not OPENED.ContainsKey(Convert.ToHexString(G)) Then Throw New SqlError(15315, "The key '" & NAME & "' is not open. Please open the key before using it.")
        AddPassword(NAME, OPENED(Convert.ToHexString(G)), PASSWORD)
    End Sub

    ''' <summary>OPEN SYMMETRIC KEY name DECRYPTION BY PASSWORD = 'pw'.</summary>
    Public Sub Open(ByVal NAME As String, ByVal PASSWORD As String)
        Dim G = Guid(NAME)
        If G Is Nothing Then Throw New SqlError(15151, "Cannot find the symmetric key '" & NAME & "', because it does not exist or you do not have permission.")
        Using C = DB.CreateCommand()
            C.CommandText = "SELECT salt, wrapped, checksum FROM tds_key_passwords WHERE name = $0 COLLATE NOCASE"
            C.Parameters.AddWithValue("$0", NAME)
            Using R = C.ExecuteReader()
                While R.Read()
                    Dim WRAPPED = CType(R(1), Byte())
                    Try
                        Dim SECRET = Aes(Kek(PASSWORD, CType(R(0), Byte())), WRAPPED.Take(16).ToArray(), WRAPPED.Skip(16).ToArray(), False)
                        If SHA256.HashData(SECRET).SequenceEqual(CType(R(2), Byte())) Then
                            OPENED(Convert.ToHexString(G)) = SECRET
                            Return
                        End If
                    Catch ex As CryptographicException
                    End Try
                End While
            End Using
        End Using
        Throw New SqlError(15313, "The key is not encrypted using the specified decryptor.")
    End Sub

    Public Sub Close(ByVal NAME As String)
        Dim G = Guid(NAME)
        If G IsNot Nothing Then OPENED.Remove(Convert.ToHexString(G))
    End Sub

    ''' <summary>GUID (16) + IV (16) + ciphertext; NULL while the key is not open. Text is taken as nvarchar (UTF-16).</summary>
    Private Function Encrypt(ByVal G As Object, ByVal V As Object) As Object
        Dim GB = TryCast(G, Byte())
        If GB Is Nothing OrElse V Is Nothing OrElse TypeOf V Is DBNull OrElse Not OPENED.ContainsKey(Convert.ToHexString(GB)) Then Return DBNull.Value
        Dim PLAIN = If(TypeOf V Is Byte(), CType(V, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(V)))
        Dim IV = RandomNumberGenerator.GetBytes(16)
        ' The blob is key GUID, IV and ciphertext only, without the version and header bytes SQL
        ' Server's EncryptByKey writes. Values encrypted by a real server therefore do not decrypt
        ' here, nor these there.
        Return GB.Concat(IV).Concat(Aes(OPENED(Convert.ToHexString(GB)), IV, PLAIN, True)).ToArray()
    End Function

    Private Function Decrypt(ByVal V As Object) As Object
        Dim CB = TryCast(V, Byte())
        If CB Is Nothing OrElse CB.Length < 48 Then Return DBNull.Value
        Dim G = Convert.ToHexString(CB, 0, 16)
        If Not OPENED.ContainsKey(G) Then Return DBNull.Value
        Try
            Return Aes(OPENED(G), CB.Skip(16).Take(16).ToArray(), CB.Skip(32).ToArray(), False)
        Catch ex As CryptographicException
            Return DBNull.Value
        End Try
    End Function
End Class

''' <summary>An error that goes back to the client as an ERROR token.</summary>
Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(ByVal NUMBER As Integer, ByVal MESSAGE As String)
        MyBase.New(MESSAGE)
        Me.Number = NUMBER
    End Sub
End Class
