' Stand-in for SQL Server (not the real one): TDS packet framing and the tokens this stand-in sends.

''' <summary>Reads whole TDS messages (packets up to the end-of-message bit) and writes packets.</summary>
Public Class TdsStream
    Private ReadOnly S As Stream
    Public PacketSize As Integer = 4096

    Public Sub New(ByVal STREAM As Stream)
        S = STREAM
    End Sub

    Private Function ReadExact(ByVal N As Integer) As Byte()
        Dim B(N - 1) As Byte
        Dim P As Integer = 0
        While P < N
            Dim R = S.Read(B, P, N - P)
            If R <= 0 Then Return Nothing
            P += R
        End While
        Return B
    End Function

    ''' <summary>The next message's type and payload, or Nothing when the client has gone.</summary>
    Public Function ReadMessage(ByRef TYPE As Byte) As Byte()
        Dim ALL As New MemoryStream()
        Do
            Dim H = ReadExact(8)
            If H Is Nothing Then Return Nothing
            TYPE = H(0)
            Dim LEN As Integer = H(2) * 256 + H(3)
            Dim BODY = ReadExact(LEN - 8)
            If BODY Is Nothing Then Return Nothing
            ALL.Write(BODY, 0, BODY.Length)
            If (H(1) And 1) = 1 Then Return ALL.ToArray()
        Loop
    End Function

    Public Sub WriteMessage(ByVal TYPE As Byte, ByVal DATA As Byte())
        Dim MAXBODY = PacketSize - 8
        Dim P As Integer = 0
        Dim ID As Byte = 1
        Do
            Dim N = Math.Min(MAXBODY, DATA.Length - P)
            Dim LAST = P + N >= DATA.Length
            Dim H As Byte() = {TYPE, CByte(If(LAST, 1, 0)), CByte((N + 8) >> 8), CByte((N + 8) And 255), 0, 0, ID, 0}
            S.Write(H, 0, 8)
            S.Write(DATA, P, N)
            P += N
            ID = CByte((ID + 1) And 255)
            If LAST Then Exit Do
        Loop
        S.Flush()
    End Sub
End Class

''' <summary>Builds a response: tokens appended in order.</summary>
Public Class TokenWriter
    Public ReadOnly B As New MemoryStream()
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub U8(ByVal V As Integer)
        B.WriteByte(CByte(V And 255))
    End Sub
    Public Sub U16(ByVal V As Integer)
        U8(V) : U8(V >> 8)
    End Sub
    Public Sub I32(ByVal V As Integer)
        B.Write(BitConverter.GetBytes(V), 0, 4)
    End Sub
    Public Sub I64(ByVal V As Long)
        B.Write(BitConverter.GetBytes(V), 0, 8)
    End Sub
    Public Sub Bytes(ByVal V As Byte())
        B.Write(V, 0, V.Length)
    End Sub
    ''' <summary>A string with a one-byte character count.</summary>
    Public Sub BVarChar(ByVal V As String)
        U8(V.Length) : Bytes(Encoding.Unicode.GetBytes(V))
    End Sub
    ''' <summary>A string with a two-byte character count.</summary>
    Public Sub UsVarChar(ByVal V As String)
        U16(V.Length) : Bytes(Encoding.Unicode.GetBytes(V))
    End Sub

    ''' <summary>A token whose two-byte length is written after its body is built.</summary>
    Public Sub Sized(ByVal TOKEN As Byte, ByVal BODY As Action(Of TokenWriter))
        Dim T As New TokenWriter()
        BODY(T)
        U8(TOKEN) : U16(CInt(T.B.Length)) : Bytes(T.B.ToArray())
    End Sub

    Public Sub EnvChange(ByVal KIND As Integer, ByVal NEWV As String, ByVal OLDV As String)
        Sized(&HE3, Sub(T)
                        T.U8(KIND) : T.BVarChar(NEWV) : T.BVarChar(OLDV)
                    End Sub)
    End Sub

    Public Sub EnvChangeBytes(ByVal KIND As Integer, ByVal NEWV As Byte(), ByVal OLDV As Byte())
        Sized(&HE3, Sub(T)
                        T.U8(KIND) : T.U8(NEWV.Length) : T.Bytes(NEWV) : T.U8(OLDV.Length) : T.Bytes(OLDV)
                    End Sub)
    End Sub

    Public Sub [Error](ByVal NUMBER As Integer, ByVal MESSAGE As String, Optional ByVal CLASS_ As Integer = 16)
        Sized(&HAA, Sub(T)
                        T.I32(NUMBER) : T.U8(1) : T.U8(CLASS_) : T.UsVarChar(MESSAGE) : T.BVarChar("stub") : T.BVarChar("") : T.I32(1)
                    End Sub)
    End Sub

    Private LastDone As Long = -1

    Public Sub Done(ByVal TOKEN As Byte, ByVal STATUS As Integer, ByVal CMD As Integer, ByVal COUNT As Long)
        LastDone = B.Position + 1
        U8(TOKEN) : U16(STATUS) : U16(CMD) : I64(COUNT)
    End Sub

    ''' <summary>Clears DONE_MORE on the last DONE written: nothing follows it.</summary>
    Public Sub EndOfBatch()
        If LastDone < 0 Then Return
        Dim BUF = B.GetBuffer()
        BUF(CInt(LastDone)) = CByte(BUF(CInt(LastDone)) And &HFE)
    End Sub
End Class
