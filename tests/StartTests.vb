''' <summary>Start-up and the toolbar through the built exe, as the start command runs it.</summary>
Public Class StartTests

    Private Const SQL As String = "SQL=Data Source=localhost,1|User ID=sa|Password=sa|Encrypt=False|Pooling=False|AttachDbFilename=;"

    <Fact>
    Public Sub WithoutTheIniTheProgramEndsAtOnce()
        Dim APP = NewApp(NewWork(), False)
        Dim P = RunApp(APP, SQL)
        Assert.True(P.WaitForExit(20000))
    End Sub

    <Fact>
    Public Sub AnIniThatCannotBeOpenedGivesItsMessage()
        Dim APP = NewApp(NewWork(), True)
        Process.Start("chmod", "000 " & Path.Combine(APP, "OQS_Shikaku.INI")).WaitForExit()
        ' Without the capabilities that let root pass file modes, the INI cannot be opened.
        Dim P = Process.Start(New ProcessStartInfo("setpriv", "--bounding-set=-dac_override,-dac_read_search mono " & Path.Combine(APP, "SVWEBAPI.exe") & " """ & SQL & """") With {.UseShellExecute = False})
        Try
            ' The broken-file message, then the wrong-PC one; each is answered and the program ends.
            Assert.NotEqual("", XWindow("OK"))
            Dim T As Date = Now.AddSeconds(20)
            While Not P.HasExited AndAlso Now < T
                XClick(XWindow("OK", 1))
            End While
            Assert.True(P.HasExited)
            Assert.Equal(0, P.ExitCode)
        Finally
            If Not P.HasExited Then P.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub StartsToTheToolbarAndKeepsItsPlaceAcrossEndAndRestart()
        Dim W = NewWork()
        Dim APP = NewApp(W, True)
        StartHost()
        Dim P = RunApp(APP, SQL)
        Try
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(W, "REQ", "OQSsiquc01req_20000000000000000000.XML")), 30))
            ' 終了 saves the position and settings in the per-PC INI and ends.
            XClick(XWindow("終了"))
            Assert.True(P.WaitForExit(20000))
            Dim INI = Path.Combine(APP, "OQS_Shikaku_" & Environment.MachineName & ".INI")
            Dim LINES = File.ReadAllLines(INI)
            Assert.Equal("SVWEBAPI Version 2.00", LINES(0).Trim(ChrW(&HFEFF)))
            Assert.Equal("3", LINES(2))
            ' The next start reads the position back.
            LINES(5) = "100" : LINES(6) = "200"
            File.WriteAllLines(INI, LINES)
            P = RunApp(APP, SQL)
            ' The toolbar's own title ("ＳＨＩＫＡＫＵ ：" while it waits), not IPFM2's, which shows during START.
            Dim WID = XWindow("ＳＨＩＫＡＫＵ [:：]*")
            Assert.NotEqual("", WID)
            WaitFor(Function() XPosition(WID) = "100,200", 20)
            Assert.Equal("100,200", XPosition(WID))
        Finally
            If Not P.HasExited Then P.Kill()
        End Try
    End Sub

End Class
