''' <summary>
''' Shared set-up for the tests: work folders and the settings START would read from the INI, the host
''' program's stand-in, and a watcher that handles each modal window the program opens.
''' </summary>
Friend Module TestSupport

    Public ReadOnly AppDir As String = Path.GetDirectoryName(GetType(TOPFM).Assembly.Location)
    Public ReadOnly RepoDir As String = Path.GetFullPath(Path.Combine(AppDir, "..", "..", ".."))

    ''' <summary>New REQ/RES/FACE/DAT folders (no "_" in the path) set as START sets them from the INI.</summary>
    Public Function NewWork(Optional ByVal FLG As Integer = 3) As String
        Dim W As String = Path.Combine(Path.GetTempPath(), "oqs" & Guid.NewGuid().ToString("N"))
        For Each D As String In {"REQ", "RES", "FACE", "DAT"}
            Directory.CreateDirectory(Path.Combine(W, D))
        Next
        START.OQS_LUT_REQ = W & "/REQ\"
        START.OQS_LUT_RES = W & "/RES\"
        START.OQS_LUT_KAO = W & "/FACE\"
        START.OQS_LUT_DAT = W & "/DAT\"
        START.OQSFLG = FLG
        START.LUT_PATH = AppDir & "\"
        START.INI_FREE_LAN = "OQS_Shikaku_TEST.INI"
        START.COM_LINE = ""
        START.PCNAME = Environment.MachineName
        START.PC_KATA = "子"
        SV_WEBAPI.TOPFM.XML_NAME = ""
        Return W
    End Function

    '''<summary>The program's default form instances (TOPFM, ACFM, …) on this thread.</summary>
    Public Function Forms() As SV_WEBAPI.My.MyProject.MyForms
        Return SV_WEBAPI.My.MyProject.Forms
    End Function

    Private HOST As Process

    ''' <summary>Starts stubs/host/host.sh under NAME once; the toolbar ends without such a process.</summary>
    Public Sub StartHost(Optional ByVal NAME As String = "MEDServer")
        If HOST IsNot Nothing AndAlso Not HOST.HasExited Then Return
        HOST = Process.Start(New ProcessStartInfo("bash", Path.Combine(RepoDir, "stubs", "host", "host.sh") & " " & NAME) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() StopHost()
        Dim T As Date = Now.AddSeconds(10)
        While Process.GetProcessesByName(NAME).Length = 0 AndAlso Now < T
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Public Sub StopHost()
        If HOST Is Nothing Then Return
        If Not HOST.HasExited Then Process.Start("kill", "-TERM " & HOST.Id).WaitForExit() : HOST.WaitForExit()
        HOST = Nothing
    End Sub

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in a private field).</summary>
    Public Function BoxText(ByVal F As Form) As String
        Dim FI = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(FI Is Nothing, "", CStr(FI.GetValue(F)))
    End Function

    ''' <summary>
    ''' Runs ACT while a timer on this thread hands each modal window that opens to HANDLE, which reads
    ''' it and closes it (by a button or by DialogResult). Returns the windows seen, in order.
    ''' </summary>
    Public Function Answer(ByVal ACT As Action, ByVal HANDLE As Action(Of Form)) As List(Of Form)
        Dim SEEN As New List(Of Form)
        Dim TM As New Timer With {.Interval = 100}
        AddHandler TM.Tick, Sub()
                                For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If F.Modal AndAlso F.Visible AndAlso Not SEEN.Contains(F) Then
                                        SEEN.Add(F)
                                        HANDLE(F)
                                        Exit For
                                    End If
                                Next
                            End Sub
        TM.Start()
        Try
            ACT()
        Finally
            TM.Stop()
            TM.Dispose()
        End Try
        Return SEEN
    End Function

    ''' <summary>Closes a window as its 閉じる/キャンセル button or a message box's answer would.</summary>
    Public Sub CloseIt(ByVal F As Form, Optional ByVal RESULT As DialogResult = DialogResult.Cancel)
        F.DialogResult = RESULT
    End Sub

    Private SQLSTUB As Process

    ''' <summary>
    ''' Starts stubs/sqlserver (a fresh copy of its seed database) on a free port and points the program's
    ''' connections at it, as START.Main does with a SQL= argument. Returns the port.
    ''' </summary>
    Public Function StartSql() As Integer
        If SQLSTUB IsNot Nothing AndAlso Not SQLSTUB.HasExited Then SQLSTUB.Kill() : SQLSTUB.WaitForExit()
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start()
        Dim PORT = CType(L.LocalEndpoint, Net.IPEndPoint).Port
        L.Stop()
        Dim DLL = Path.Combine(RepoDir, "stubs", "sqlserver", "bin", "Debug", "net10.0", "SqlServerStub.dll")
        SQLSTUB = Process.Start(New ProcessStartInfo("dotnet", DLL & " --port " & PORT & " --data " & Path.Combine(Path.GetTempPath(), "oqssql" & PORT)) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not SQLSTUB.HasExited Then SQLSTUB.Kill()
        Dim T As Date = Now.AddSeconds(30)
        Do
            Try
                Using C As New Net.Sockets.TcpClient("127.0.0.1", PORT)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
                If Now > T Then Throw
                Threading.Thread.Sleep(100)
            End Try
        Loop
        START.SQL_Server = "Data Source=localhost," & PORT & ";User ID=sa;Password=sa;Encrypt=False;Pooling=False;AttachDbFilename="
        START.MOTOAC.ConnectionString = START.SQL_Server & START.SERVER_DB_PATH & START.FIL_MAIN
        START.UBINAC.ConnectionString = START.SQL_Server & START.SERVER_DB_PATH & START.FIL_UBIN
        Return PORT
    End Function

    ''' <summary>The first column of each row a query on the host's main database gives, as text.</summary>
    Public Function Sql(ByVal QUERY As String) As List(Of String)
        Dim L As New List(Of String)
        Using C As New Data.SqlClient.SqlConnection(START.SQL_Server & START.SERVER_DB_PATH & START.FIL_MAIN)
            C.Open()
            Using R = New Data.SqlClient.SqlCommand(QUERY, C).ExecuteReader()
                While R.Read()
                    L.Add(If(TypeOf R(0) Is Byte(), BitConverter.ToString(CType(R(0), Byte())), R(0).ToString()))
                End While
            End Using
        End Using
        Return L
    End Function

    ''' <summary>Copies examples/NAME into RES as the terminal's result file with the given 20-character ID.</summary>
    Public Function PutResult(ByVal W As String, ByVal NAME As String, ByVal ID As String, Optional ByVal FROMTEXT As String = Nothing, Optional ByVal TOTEXT As String = Nothing) As String
        Dim F = Path.Combine(W, "RES", "OQSsiquc01res_" & ID & ".XML")
        Dim X = File.ReadAllText(Path.Combine(RepoDir, "examples", NAME))
        If FROMTEXT IsNot Nothing Then X = X.Replace(FROMTEXT, TOTEXT)
        File.WriteAllText(F, X)
        Return F
    End Function

    ''' <summary>Polls once through the toolbar's 更新 and hands each window that opens to HANDLE.</summary>
    Public Function Poll(ByVal HANDLE As Action(Of Form)) As List(Of Form)
        Return Answer(Sub() Forms.TOPFM.KEY_UPDATE.PerformClick(), HANDLE)
    End Function

    ''' <summary>A copy of the built program in a new folder, with OQS_Shikaku.INI for this PC when INI.</summary>
    Public Function NewApp(ByVal W As String, ByVal INI As Boolean) As String
        Dim D As String = Path.Combine(Path.GetTempPath(), "oqsapp" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(D)
        For Each F As String In Directory.GetFiles(AppDir)
            If Not Path.GetFileName(F).StartsWith("xunit") Then File.Copy(F, Path.Combine(D, Path.GetFileName(F)))
        Next
        File.Delete(Path.Combine(D, "OQS_Shikaku.INI"))
        If INI Then
            File.WriteAllLines(Path.Combine(D, "OQS_Shikaku.INI"), {"PCHOK=" & Environment.MachineName, "PCTOK=" & Environment.MachineName,
                "OQSLST=" & W & "/DAT", "INPUT=" & W & "/REQ", "OUTPUT=" & W & "/RES", "OUTKAO=" & W & "/FACE"})
        End If
        Return D
    End Function

    ''' <summary>Starts the program in APP as the start command does (LANG and MONO_IOMAP come from the test run).</summary>
    Public Function RunApp(ByVal APP As String, ParamArray ARGS() As String) As Process
        Dim LINE As String = String.Join(" ", {Path.Combine(APP, "SVWEBAPI.exe")}.Concat(ARGS).Select(Function(A) ChrW(34) & A & ChrW(34)))
        Return Process.Start(New ProcessStartInfo("mono", LINE) With {.UseShellExecute = False})
    End Function

    Private Function XDO(ByVal ARGS As String) As String
        Dim P = Process.Start(New ProcessStartInfo("xdotool", ARGS) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim OUT As String = P.StandardOutput.ReadToEnd()
        P.WaitForExit()
        Return OUT
    End Function

    ''' <summary>The X window whose title is like NAME (a form, or a button by its caption), or "".</summary>
    Public Function XWindow(ByVal NAME As String, Optional ByVal SECONDS As Integer = 20) As String
        Dim T As Date = Now.AddSeconds(SECONDS)
        Do
            For Each WID As String In XDO("search --onlyvisible --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If XDO("getwindowname " & WID).TrimEnd(vbLf) Like NAME Then Return WID
            Next
            Threading.Thread.Sleep(200)
        Loop While Now < T
        Return ""
    End Function

    Public Sub XClick(ByVal WID As String)
        XDO("mousemove --window " & WID & " 8 8 click 1")
    End Sub

    ''' <summary>The window's place as "x,y", or "" once it is gone.</summary>
    Public Function XPosition(ByVal WID As String) As String
        Dim L = XDO("getwindowgeometry " & WID).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        If L.Length < 2 Then Return ""
        Return L(1).Split(":"c)(1).Split("("c)(0).Trim()
    End Function

    ''' <summary>Pumps messages until COND holds or SECONDS pass.</summary>
    Public Function WaitFor(ByVal COND As Func(Of Boolean), Optional ByVal SECONDS As Integer = 10) As Boolean
        Dim T As Date = Now.AddSeconds(SECONDS)
        While Not COND() AndAlso Now < T
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return COND()
    End Function

End Module
