Imports System.IO
Imports Microsoft.Win32
Imports System.Data.SqlClient

''' <summary>
''' A dialog for choosing the SQL Server connection. On load it reads the saved server, login,
''' password and save-password flag from a current-user registry key into the shared START fields
''' and the text boxes. OK builds START.SQL_Server from the typed values and checks the expected
''' databases with SQL_Server_MDF_FIL_CHK. It then sets START.SERVER_GO_TYPE to "OK" or "アタッチ不良" for
''' whoever opened the form, and writes changed settings back to the same key. Closing with KEY_END
''' leaves SERVER_GO_TYPE empty.
''' </summary>
Public Class PASSWORD
    Dim RET As String
    Dim OPENAC As New SqlConnection
    Dim PMCMND As New SqlCommand
    ''' <summary>
    ''' Load swaps this for the NextDrCloud key when START.NEXTPC is set. Load and save both append
    ''' "CL" when PC_KATA is "子", so they read and write the same key.
    ''' </summary>
    Dim KEYNAME As String = "Software\MEDServer\Open"

    Private Sub PASSWORD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim KEYTAIL As String
        Me.Text = Me.Text & " [ " & START.PROGRAM_GRA & " ]"
        START.SERVER_GO_TYPE = ""

        KEYTAIL = ""
        If START.PC_KATA = "子" Then KEYTAIL = "CL"

        If START.NEXTPC Then
            KEYNAME = "Software\NextDrCloud\Open"
            Me.SVERTX01.Visible = False
            Me.SVERTX02.Visible = False
            Me.PASCHK.Visible = False
            Me.LOGLB1.Visible = False
            Me.LOGLB2.Visible = False
            FRAM.Height = 60
            Me.Height = 160
        End If

        ' The key is opened read-only. When it is missing, the defaults point to the SQLEXPRESS
        ' instance on this PC, with Windows authentication and the save-password box unchecked.
        Dim REG = Registry.CurrentUser.OpenSubKey(KEYNAME & KEYTAIL, False)
        If REG Is Nothing Then
            START.SERVER_NAME = START.PCNAME & "\SQLEXPRESS"
            START.SERVER_LOGU = ""
            START.SERVER_PASS = ""
            START.SERVER_PUSH = False
        Else
            START.SERVER_NAME = REG.GetValue("Server")
            START.SERVER_LOGU = REG.GetValue("LogIn")
            Dim PAS As Object = REG.GetValue("Pass")
            ' Saved encrypted for this Windows user (DPAPI); an older plain value is read as it is.
            If TypeOf PAS Is Byte() Then PAS = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(PAS, Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
            START.SERVER_PASS = PAS
            ' Save writes a Boolean, which the registry holds as the text "True" or "False", so
            ' CStr then CBool turns it back into a Boolean.
            START.SERVER_PUSH = CBool(CStr(REG.GetValue("Push")))
            REG.Close()
        End If
        SVERTX00.Text = START.SERVER_NAME
        SVERTX01.Text = START.SERVER_LOGU
        SVERTX02.Text = START.SERVER_PASS
        PASCHK.Checked = START.SERVER_PUSH

    End Sub
    Private Sub KEY_END_Click(sender As Object, e As EventArgs) Handles KEY_END.Click

        Me.Close()

    End Sub
    Private Sub KEY_OK_Click(sender As Object, e As EventArgs) Handles KEY_OK.Click
        Dim USP As String
        ' The builder quotes a typed value that holds ";" or "=", so it stays one value.
        Dim CSB As New SqlConnectionStringBuilder With {.DataSource = Trim(SVERTX00.Text)}
        ' An empty login means Windows authentication, and Server_ATATI_WIN is appended as it
        ' stands. Otherwise the user and password go through the builder, and Server_ATATI_SQL
        ' gets a trailing ";".
        If Trim(SVERTX01.Text) = "" Then
            USP = START.Server_ATATI_WIN
        Else
            CSB.UserID = Trim(SVERTX01.Text)
            CSB.Password = Trim(SVERTX02.Text)
            USP = START.Server_ATATI_SQL & ";"
        End If
        ' With server "PC1\SQLEXPRESS" and no login, the result is "Data Source=PC1\SQLEXPRESS;"
        ' then USP then "Pooling=False;AttachDbFilename=". The empty AttachDbFilename is removed
        ' again before SQL_Server_MDF_FIL_CHK opens the connection.
        START.SQL_Server = CSB.ConnectionString & ";" & USP & "Pooling=False;AttachDbFilename="

        If InStr(SVERTX00.Text, ".") Then
            START.PC_INTNET = True
            MsgBox("ネットワーク接続では、起動しません。", vbCritical, START.PROGRAM_GRA)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        RET = SQL_Server_MDF_FIL_CHK()
        Me.Cursor = Cursors.Default
        ' RET is "0 成功", "1 失敗", or the error text from a failed connection. Only "1 失敗" closes
        ' the form, marked as an attach failure; any other text keeps the dialog open after the
        ' message.
        If RET <> "0 成功" Then
            If RET = "1 失敗" Then
                START.SERVER_GO_TYPE = "アタッチ不良"
                Me.Close()
            Else
                MsgBox("サーバーの接続ができません。", vbCritical, START.PROGRAM_GRA)
            End If
            Exit Sub
        End If

        ' Nothing is saved when the save-password box is unchecked now and was unchecked before,
        ' and the server and login are unchanged. Otherwise the joined
        ' "server:login:password:flag" strings are compared, and the registry is written only on a
        ' difference.
        If Not ((PASCHK.Checked = False And SVERTX00.Text = START.SERVER_NAME And SVERTX01.Text = START.SERVER_LOGU And PASCHK.Checked = START.SERVER_PUSH)) Then
            If SVERTX00.Text & ":" & SVERTX01.Text & ":" & SVERTX02.Text & ":" & PASCHK.Checked <> START.SERVER_NAME & ":" & START.SERVER_LOGU & ":" & START.SERVER_PASS & ":" & START.SERVER_PUSH Then
                Dim KEYTAIL As String
                KEYTAIL = ""
                If START.PC_KATA = "子" Then KEYTAIL = "CL"
                Dim REG = Registry.CurrentUser.CreateSubKey(KEYNAME & KEYTAIL)
                START.SERVER_NAME = SVERTX00.Text
                START.SERVER_LOGU = SVERTX01.Text
                START.SERVER_PASS = SVERTX02.Text
                START.SERVER_PUSH = PASCHK.Checked
                ' A password is kept only with a SQL login and the save box checked; otherwise an
                ' empty string is encrypted and stored.
                If START.SERVER_LOGU = "" Then START.SERVER_PASS = ""
                If PASCHK.Checked = False Then START.SERVER_PASS = ""
                REG.SetValue("Server", START.SERVER_NAME)
                REG.SetValue("LogIn", START.SERVER_LOGU)
                ' The value is stored as a byte array, which is the case load detects with TypeOf
                ' Byte() before decrypting.
                REG.SetValue("Pass", System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(START.SERVER_PASS), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
                REG.SetValue("Push", START.SERVER_PUSH)
                REG.Close()
            End If
        End If
        START.SERVER_GO_TYPE = "OK"

        Me.Close()

    End Sub

    Private Sub SVERTX01_TextChanged(sender As Object, e As EventArgs) Handles SVERTX01.TextChanged
        ' An empty login switches the caption to Windows authentication and colours both
        ' credential boxes like KEY_OK.
        If SVERTX01.Text = "" Then
            SVERTX01.BackColor = KEY_OK.BackColor
            SVERTX02.BackColor = KEY_OK.BackColor
            Me.FRAM.Text = "サーバーへの接続 ( Windows 認証 )"
        Else
            SVERTX01.BackColor = SVERTX00.BackColor
            SVERTX02.BackColor = SVERTX00.BackColor
            Me.FRAM.Text = "サーバーへの接続 ( SQL Server 認証 )"
        End If
    End Sub

    Private Sub SVERTX00_Enter(sender As Object, e As EventArgs) Handles SVERTX00.Enter, SVERTX01.Enter, SVERTX02.Enter
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub SVERTX00_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SVERTX00.KeyPress, SVERTX01.KeyPress, SVERTX02.KeyPress
        ' Enter moves focus from server to login to password to OK; any other key is replaced by
        ' what VBASIC.TEXT_KeyPress returns for it.
        If e.KeyChar = ControlChars.Cr Then
            If CType(sender, TextBox).Name = "SVERTX00" Then SVERTX01.Focus()
            If CType(sender, TextBox).Name = "SVERTX01" Then SVERTX02.Focus()
            If CType(sender, TextBox).Name = "SVERTX02" Then KEY_OK.Focus()
        Else
            e.KeyChar = VBASIC.TEXT_KeyPress(e.KeyChar, "MOJ", 0, CType(sender, TextBox).Text)
        End If
    End Sub

    Private Sub SVERTX00_MouseDown(sender As Object, e As MouseEventArgs) Handles SVERTX00.MouseDown, SVERTX01.MouseDown, SVERTX02.MouseDown
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Returns "0 成功" when all four databases are registered, with DBSET true. It also returns "0
    ''' 成功" on a first start, when none is registered, DBSET is false and MEDINST.LOG exists.
    ''' Otherwise it returns "1 失敗", or the error text if the connection or query fails.
    ''' </summary>
    Public Function SQL_Server_MDF_FIL_CHK() As String

        Dim MDFCHK(3) As Boolean
        Dim SQLDB As String() = {"MEDServerMain.mdf", "POSTID.mdf", "MEDServerDB$$$$.mdf", "MEDServerLstH*.mdf"}

        Dim ADDB As New SqlConnection
        Dim MAXTBL As New DataTable
        ADDB.ConnectionString = Replace(START.SQL_Server, "AttachDbFilename=", "")
        On Error GoTo ERRSYORI
        ADDB.Open()
        Dim SDBG As New SqlDataAdapter("SELECT NAME,DATABASE_ID,CREATE_DATE,delayed_durability_desc FROM SYS.DATABASES;", ADDB)
        SDBG.Fill(MAXTBL)

        ' With NEXTPC set, "MEDServerMain.mdf" becomes "NextDrCloudMain.mdf". The case-insensitive
        ' Like against SERVER_DB_PATH plus the name lets "*" match any LstH suffix.
        For I = 0 To 3
            If START.NEXTPC Then
                SQLDB(I) = Replace(SQLDB(I), "MEDServer", "NextDrCloud")
            End If
            For J = 0 To MAXTBL.Rows.Count - 1
                If UCase(MAXTBL(J)(0).ToString) Like UCase(START.SERVER_DB_PATH & SQLDB(I)) Then
                    MDFCHK(I) = True
                End If
            Next
        Next
        Dim DBSET As Boolean = False
        Dim SVMEI(10) As String
        ' On "親戚", "子" or network PCs the folder scan is skipped and DBSET counts as true.
        If START.PC_KATA = "親戚" Or START.PC_KATA = "子" Or START.PC_INTNET = True Then
            DBSET = True
        Else
            Dim FLS As String
            Dim CNT As Integer
            If IO.Directory.Exists(START.INTEQ_DB_PATH) Then
                For Each FRM As String In System.IO.Directory.GetFiles(START.INTEQ_DB_PATH, "*.MDF", IO.SearchOption.TopDirectoryOnly)
                    ' Right drops the leading INTEQ_DB_PATH, leaving the name that is matched and
                    ' stored.
                    FLS = Microsoft.VisualBasic.Right(FRM, Len(FRM) - Len(START.INTEQ_DB_PATH))
                    If UCase(FLS) Like UCase("MEDServerLstH*.mdf") Or UCase(FLS) Like UCase("NextDrCloudLstH*.mdf") Then
                        ' SVMEI starts with 11 slots and grows by one each time CNT passes its
                        ' upper bound.
                        If CNT > UBound(SVMEI) Then ReDim Preserve SVMEI(CNT)
                        SVMEI(CNT) = FLS
                        CNT = CNT + 1
                    End If
                Next
            End If
            '新しい施設を探す
            For I = 0 To CNT - 1
                ' The loop stops at the first LstH file not registered on the server, leaving
                ' DBSET false. With no such files, CNT is 0 and DBSET stays false.
                DBSET = False
                For J = 0 To MAXTBL.Rows.Count - 1
                    If UCase(MAXTBL(J)(0).ToString) Like UCase(START.SERVER_DB_PATH & SVMEI(I)) Then
                        DBSET = True
                    End If
                Next
                If DBSET = False Then Exit For
            Next
        End If

        ADDB.Close()
        ADDB.Dispose()

        ' Once a first start has been accepted, every later check succeeds.
        If START.COM_TAGFM = "START" Then
            Return "0 成功"
        End If

        If MDFCHK(0) = False And MDFCHK(1) = False And MDFCHK(2) = False And MDFCHK(3) = False And DBSET = False And FILEARU(START.LUT_PATH & "MEDINST.LOG") = True Then
            SQL_Server_MDF_FIL_CHK = "0 成功"
            START.COM_TAGFM = "START"
        ElseIf MDFCHK(0) = True And MDFCHK(1) = True And MDFCHK(2) = True And MDFCHK(3) = True And DBSET = True Then
            Return "0 成功"
        Else
            Return "1 失敗"
        End If

        Exit Function
' Any error after On Error lands here, and the text goes back to KEY_OK_Click as a connection
' failure.
ERRSYORI:
        ADDB.Dispose()
        Return ErrorToString()

    End Function

End Class
