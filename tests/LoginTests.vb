Imports Microsoft.Win32

''' <summary>The server login dialog (PASSWORD) against the SQL Server stand-in.</summary>
Public Class LoginTests

    ''' <summary>
    ''' The dialog keeps its server, login and password under this key in HKCU; the key is removed
    ''' before and after the test so the dialog starts from its defaults.
    ''' </summary>
    Private Const KEY As String = "Software\MEDServer\OpenCL"

    <Fact>
    Public Sub GoodSettingsGoOnAndAreStoredAWrongServerGivesTheConnectionMessage()
        NewWork()
        Dim PORT = StartSql()
        ' With False, DeleteSubKeyTree does not throw when the key is missing.
        Registry.CurrentUser.DeleteSubKeyTree(KEY, False)
        Try
            ' A server that does not answer: the message, and the dialog stays.
            Dim MESSAGE As String = "", FIRST As String = "", STAYS As Boolean
            Answer(Sub() Forms.PASSWORD.ShowDialog(), Sub(F)
                                                          If TypeOf F Is PASSWORD Then
                                                              Dim P = CType(F, PASSWORD)
                                                              FIRST = P.SVERTX00.Text
                                                              ' Port 1 on localhost has no server listening, so
                                                              ' connecting fails.
                                                              P.SVERTX00.Text = "localhost,1" : P.SVERTX01.Text = "sa" : P.SVERTX02.Text = "sa"
                                                              ' Clicked after this tick, so the message box it opens is seen too.
                                                              P.BeginInvoke(Sub()
                                                                                P.KEY_OK.PerformClick()
                                                                                ' Read right after the click: a failed login leaves
                                                                                ' the dialog open, and KEY_END then closes it so
                                                                                ' ShowDialog returns.
                                                                                STAYS = P.Visible
                                                                                P.KEY_END.PerformClick()
                                                                            End Sub)
                                                          Else
                                                              MESSAGE = BoxText(F)
                                                              CloseIt(F, DialogResult.OK)
                                                          End If
                                                      End Sub)
            Forms.PASSWORD.Dispose()
            ' With no stored settings, the server box defaults to this machine's SQLEXPRESS
            ' instance.
            Assert.Equal(Environment.MachineName & "\SQLEXPRESS", FIRST)
            Assert.True(STAYS)
            Assert.Equal("サーバーの接続ができません。", MESSAGE)
            ' After a failed login closed with KEY_END, SERVER_GO_TYPE stays empty; it becomes
            ' "OK" only after a good login.
            Assert.Equal("", START.SERVER_GO_TYPE)
            ' Good settings: the four databases are attached, the program goes on and they are stored.
            Answer(Sub() Forms.PASSWORD.ShowDialog(), Sub(F)
                                                          Dim P = CType(F, PASSWORD)
                                                          ' PASCHK is checked here, and the password is
                                                          ' stored, as the Pass value checked below shows.
                                                          P.SVERTX00.Text = "localhost," & PORT : P.SVERTX01.Text = "sa" : P.SVERTX02.Text = "sa" : P.PASCHK.Checked = True
                                                          P.KEY_OK.PerformClick()
                                                      End Sub)
            Forms.PASSWORD.Dispose()
            Assert.Equal("OK", START.SERVER_GO_TYPE)
            Assert.EndsWith("Pooling=False;AttachDbFilename=", START.SQL_Server)
            Dim REG = Registry.CurrentUser.OpenSubKey(KEY)
            Assert.Equal("localhost," & PORT, REG.GetValue("Server"))
            Assert.Equal("sa", REG.GetValue("LogIn"))
            ' The password is kept encrypted, and the dialog shows it again at the next start.
            Assert.IsType(Of Byte())(REG.GetValue("Pass"))
            ' Binary registry values come back from GetValue as Byte(), so the password is not
            ' kept as a string value.
            Dim SHOWN As String = ""
            Answer(Sub() Forms.PASSWORD.ShowDialog(), Sub(F)
                                                          ' The third showing reads the restored password box,
                                                          ' then closes with KEY_END.
                                                          SHOWN = CType(F, PASSWORD).SVERTX02.Text
                                                          CType(F, PASSWORD).KEY_END.PerformClick()
                                                      End Sub)
            Forms.PASSWORD.Dispose()
            Assert.Equal("sa", SHOWN)
        Finally
            ' Runs even when an assert fails, so no stored settings leak into other tests.
            Registry.CurrentUser.DeleteSubKeyTree(KEY, False)
        End Try
    End Sub

End Class
